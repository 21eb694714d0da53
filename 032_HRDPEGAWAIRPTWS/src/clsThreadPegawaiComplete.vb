''' <summary>
''' Retrieves the complete employee report from the wsPegawai web service on a worker thread for a
''' uiRptEmployeeComplete window. The constructor records the endpoint, optional proxy, month, year,
''' a criteria string and the credentials. RetrieveReport uses those fields without arguments,
''' issues one call and passes the DataSet to ReceiveThread with finish and worker True. It does
''' that after a normal return and again after an exception is shown.
''' </summary>
Public Class clsThreadPegawaiComplete
    Private m_MainWindow As uiRptEmployeeComplete
    Private m_NotifyMainWindow As NotifyMainWindow
    Private m_Args() As Object = New Object(1) {}

    Private wsDataset As New wsReport.wsPegawai
    Private ds As DataSet
    Private limit As Integer
    Private procedure As String
    Private criteria As String
    Private channel_id As String
    Private musername As String
    Private mpassword As String
    Private ID As String
    Private startdate As Date
    Private enddate As Date

    Friend proxyObject As System.Net.WebProxy

    Private bulan As Integer
    Private tahun As Integer

    Public Sub New(ByVal mds As DataSet, ByVal url As String, ByVal month As Integer, ByVal year As Integer, ByVal crit As String, ByRef mainwindow As uiRptEmployeeComplete, ByVal mprocedure As String, ByVal mchannel_id As String, ByVal mlimit As Integer, ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, _
                  ByVal username As String, ByVal password As String)

        m_MainWindow = mainwindow
        ' Replaces the service client's default address with the URL given by the caller.
        wsDataset.Url = url
        ' Only the literal "noproxy" skips the proxy. Otherwise host and port come from mproxyip
        ' and mproxyport, and CInt fails on a non-numeric port.
        If mproxy <> "noproxy" Then
            proxyObject = New System.Net.WebProxy(mproxyip, CInt(mproxyport))
            proxyObject.BypassProxyOnLocal = True
            wsDataset.Proxy = proxyObject
        End If

        ' Affects every HTTP request in the process, disabling the wait for a 100-Continue reply
        ' before sending a request body.
        Net.ServicePointManager.Expect100Continue = False

        procedure = mprocedure

        channel_id = mchannel_id
        ds = mds
        limit = mlimit
        musername = username
        mpassword = password
        bulan = month
        tahun = year
        criteria = crit
    End Sub

    Private Delegate Sub NotifyMainWindow(ByVal ds As DataSet, ByVal finish As Boolean, ByVal worker As Boolean)
    Public Sub RetrieveReport()
        While (True)
            Try
                ' Sends month (bulan) before year (tahun), followed by the criteria text exactly
                ' as supplied to the constructor.
                wsDataset.RetrieveReportPegawaiComplete(ds, bulan, tahun, criteria, musername, Me.musername, Me.mpassword)
                ' The notification happens on the worker thread, with the same ds instance used
                ' again on the error path.
                m_MainWindow.ReceiveThread(ds, True, True)

                Threading.Thread.Sleep(1000)
                Exit Try

            Catch ex As Exception
                ' After the message is shown, the window is still told the work is finished.
                MessageBox.Show(ex.Message)
                m_MainWindow.ReceiveThread(ds, True, True)
            Finally
                ' Aborts the thread once the single attempt is over, so the While never loops.
                If Threading.Thread.CurrentThread.IsAlive Then
                    Threading.Thread.CurrentThread.Abort()
                End If
            End Try
            Exit While
        End While
    End Sub

End Class
