' Fetches a RetrieveReportRekapGaji result for one department, month and year from the
' wsSalsummary service on a worker thread, and passes the DataSet to a uiRptRekapGaji window
' through ReceiveThread. The constructor configures the client's URL and an optional proxy and
' stores the department, period and credentials. RetrieveReport makes one call, notifies the
' window after either outcome, and then requests an abort of the running thread.
Imports System.Threading
Imports Microsoft.ReportingServices.RdlExpressions.ExpressionHostObjectModel

Public Class clsThreadRekapGaji

#Region "to notify a class"

    Private m_MainWindow As uiRptRekapGaji
    Private m_Args() As Object = New Object(1) {}

#End Region

#Region "send some notification to the main window"

    Private Delegate Sub NotifyMainWindow(ByVal ds As DataSet, ByVal finish As Boolean, ByVal worker As Boolean)
    Private m_NotifyMainWindow As NotifyMainWindow

#End Region

    'set proxy
    Friend proxyObject As System.Net.WebProxy
    ''' <summary>
    ''' Each object has its own client, configured by the constructor before RetrieveReport runs.
    ''' </summary>
    Private wsDataset As HRDSALRPTWS.wsSalsummary.wsSalsummary = New HRDSALRPTWS.wsSalsummary.wsSalsummary
    Private ds As DataSet
    Private limit As Integer
    Private procedure, criteria, channel_id, musername, mpassword As String
    Private ID As String
    Private date_from, date_to As Date
    Private department_id As String, iMonth, iYear As Integer

    Public Sub New(ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As uiRptRekapGaji, ByVal department As String, ByVal month As Integer, ByVal year As Integer, _
       ByVal mchannel_id As String, ByVal mlimit As Integer, _
       ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, ByVal username As String, ByVal password As String)

        m_MainWindow = mainwindow

        wsDataset.Url = url

        ' Anything but "noproxy" builds a proxy; a port such as "80a" makes CInt throw from the
        ' constructor.
        If Not mproxy = "noproxy" Then
            proxyObject = New System.Net.WebProxy(mproxyip, CInt(mproxyport))
            proxyObject.BypassProxyOnLocal = True
            wsDataset.Proxy = proxyObject
        End If

        ' Global to the process: later requests from any client skip the 100-continue handshake.
        Net.ServicePointManager.Expect100Continue = False

        date_from = date_from : date_to = date_to : channel_id = mchannel_id : ds = mds : limit = mlimit

        musername = username : mpassword = password
        iMonth = month : iYear = year
        department_id = department

    End Sub

    Public Sub RetrieveReport()

        Do
            Try
                ' Department first, then year before month, the reverse of the constructor's
                ' month, year order.
                wsDataset.RetrieveReportRekapGaji(ds, department_id, iYear, iMonth, musername, musername, mpassword)
                m_MainWindow.ReceiveThread(ds, True, True)
                Thread.Sleep(1000)
            Catch ex As System.Exception
                ' The worker blocks here until the box is closed, then passes the window ds as it
                ' stands after the failed call.
                MessageBox.Show(ex.Message)
                m_MainWindow.ReceiveThread(ds, True, True)
            Finally
                ' The current thread is alive while running this, so the abort request is made on
                ' every pass.
                If Thread.CurrentThread.IsAlive = True Then
                    Thread.CurrentThread.Abort()
                End If
            End Try
            ' Mono delivers the abort above only after the next pass has begun; one pass is all the
            ' window waits for.
            Exit Do
        Loop
    End Sub

End Class
