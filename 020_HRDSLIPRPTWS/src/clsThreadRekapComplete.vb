' Fetches a RetrieveReportRekapComplete result for one month, year and criteria string from the
' wsSalsummary service on a worker thread, and passes the DataSet to a uiRptRekapComplete window
' through ReceiveThread. The constructor points the client at the given URL, adds a proxy unless
' told "noproxy", and stores the arguments and credentials. RetrieveReport then makes a single
' call, notifies the window on success and on failure, and requests an abort of the thread it is
' running on.
Imports System.Threading
Imports Microsoft.ReportingServices.RdlExpressions.ExpressionHostObjectModel

Public Class clsThreadRekapComplete

#Region "to notify a class"

    Private m_MainWindow As uiRptRekapComplete
    Private m_Args() As Object = New Object(1) {}

#End Region

#Region "send some notification to the main window"

    Private Delegate Sub NotifyMainWindow(ByVal ds As DataSet, ByVal finish As Boolean, ByVal worker As Boolean)
    Private m_NotifyMainWindow As NotifyMainWindow

#End Region

    'set proxy
    Friend proxyObject As System.Net.WebProxy

    ''' <summary>
    ''' Each instance builds its own client, so the Url and Proxy set below affect only this object.
    ''' </summary>
    Private wsDataset As HRDSALRPTWS.wsSalsummary.wsSalsummary = New HRDSALRPTWS.wsSalsummary.wsSalsummary

    Private ds As DataSet
    Private limit As Integer
    Private procedure, criteria, channel_id, musername, mpassword As String
    Private ID As String
    Private startdate, enddate As Date
    Private bulan, tahun As Integer

    Public Sub New(ByVal mds As DataSet, ByVal url As String, ByVal month As Integer, ByVal year As Integer, _
    ByVal crit As String, ByRef mainwindow As uiRptRekapComplete, ByVal mprocedure As String, _
    ByVal mchannel_id As String, ByVal mlimit As Integer, _
       ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, ByVal username As String, ByVal password As String)
        m_MainWindow = mainwindow
        wsDataset.Url = url

        ' A port that CInt cannot convert, such as "80a", throws before procedure, ds and the rest
        ' are stored.
        If Not mproxy = "noproxy" Then
            proxyObject = New System.Net.WebProxy(mproxyip, CInt(mproxyport))
            proxyObject.BypassProxyOnLocal = True
            wsDataset.Proxy = proxyObject
        End If

        ' Shared ServicePointManager setting; it changes every later request in the process, not
        ' only this client's.
        Net.ServicePointManager.Expect100Continue = False

        procedure = mprocedure
        channel_id = mchannel_id
        ds = mds
        limit = mlimit
        musername = username
        mpassword = password
        bulan = month
        tahun = year
        ' crit becomes criteria, the only filter text RetrieveReport sends.
        criteria = crit
    End Sub


    Public Sub RetrieveReport()

        Do
            Try
                ' Month goes before year here, the same order the constructor takes them in.
                wsDataset.RetrieveReportRekapComplete(ds, bulan, tahun, criteria, musername, musername, mpassword)
                m_MainWindow.ReceiveThread(ds, True, True)
                Thread.Sleep(1000)
            Catch ex As System.Exception
                ' Runs on the worker thread and blocks it until closed; ds is then sent as it
                ' stands after the failed call.
                MessageBox.Show(ex.Message)
                m_MainWindow.ReceiveThread(ds, True, True)
            Finally
                ' The running thread is alive, so this abort is requested on every pass.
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
