' Fetches a RetrieveReportRekapComplete result for one month, year and criteria string from the
' wsSalsummary service on a worker thread, and passes the DataSet to a uiRptRekapOfficeComplete
' window through ReceiveThread. The constructor points the client at the URL, adds a proxy unless
' told "noproxy", and stores the period, criteria and credentials. RetrieveReport then makes one
' call, notifies the window on either outcome, and requests an abort of its own thread.
Imports System.Threading
Imports Microsoft.ReportingServices.RdlExpressions.ExpressionHostObjectModel

Public Class clsThreadRekapOfficeComplete

#Region "to notify a class"

    Private m_MainWindow As uiRptRekapOfficeComplete
    Private m_Args() As Object = New Object(1) {}

#End Region

#Region "send some notification to the main window"

    Private Delegate Sub NotifyMainWindow(ByVal ds As DataSet, ByVal finish As Boolean, ByVal worker As Boolean)
    Private m_NotifyMainWindow As NotifyMainWindow

#End Region

    'set proxy
    Friend proxyObject As System.Net.WebProxy

    ''' <summary>
    ''' Each instance owns this client, so the Url and Proxy set in the constructor affect no other
    ''' object.
    ''' </summary>
    Private wsDataset As HRDSALRPTWS.wsSalsummary.wsSalsummary = New HRDSALRPTWS.wsSalsummary.wsSalsummary

    Private ds As DataSet
    Private limit As Integer
    Private procedure, criteria, channel_id, musername, mpassword As String
    Private ID As String
    Private startdate, enddate As Date
    Private bulan, tahun As Integer
    Public Sub New(ByVal mds As DataSet, ByVal url As String, ByVal month As Integer, ByVal year As Integer,
    ByVal crit As String, ByRef mainwindow As uiRptRekapOfficeComplete, ByVal mprocedure As String,
    ByVal mchannel_id As String, ByVal mlimit As Integer,
       ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, ByVal username As String, ByVal password As String)
        m_MainWindow = mainwindow
        wsDataset.Url = url

        ' Only "noproxy" skips the proxy; otherwise a port that CInt cannot convert, such as
        ' "80a", throws here.
        If Not mproxy = "noproxy" Then
            proxyObject = New System.Net.WebProxy(mproxyip, CInt(mproxyport))
            proxyObject.BypassProxyOnLocal = True
            wsDataset.Proxy = proxyObject
        End If

        ' A process-wide switch; every later request skips the 100-continue handshake.
        Net.ServicePointManager.Expect100Continue = False

        procedure = mprocedure
        channel_id = mchannel_id
        ds = mds
        limit = mlimit
        musername = username
        mpassword = password
        bulan = month
        tahun = year
        ' The constructor's crit argument becomes the criteria sent by RetrieveReport.
        criteria = crit
    End Sub

    Public Sub RetrieveReport()

        Do
            Try
                ' Month goes before year, matching the constructor's parameter order.
                wsDataset.RetrieveReportRekapComplete(ds, bulan, tahun, criteria, musername, musername, mpassword)
                m_MainWindow.ReceiveThread(ds, True, True)
                Thread.Sleep(1000)
            Catch ex As System.Exception
                ' Shown on the worker thread, which waits until the box is closed; ds is then
                ' passed to the window anyway.
                MessageBox.Show(ex.Message)
                m_MainWindow.ReceiveThread(ds, True, True)
            Finally
                ' The current thread is alive while this runs, so the abort is requested on every
                ' pass.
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
