''' <summary>
''' Fetches the employee contract report from the wsPegawai web service on a worker thread and hands
''' the resulting DataSet back to a uiRptEmployeeContract window. The constructor fixes the
''' endpoint, the optional proxy and every query value (employee detail id, month, year,
''' credentials) up front. That lets RetrieveReport take no arguments and serve as a thread start
''' routine. RetrieveReport makes one service call, then calls the window's ReceiveThread with
''' finish and worker both True, whether the call returned or threw.
''' </summary>
Public Class clsThreadEmployeeContract
    Private m_MainWindow As uiRptEmployeeContract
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
    Private date_from As Date
    Private date_to As Date
    Private iemployeedetail_id As String
    Private iMonth As Integer
    Private iYear As Integer

    Friend proxyObject As System.Net.WebProxy


    Public Sub New(ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As uiRptEmployeeContract, _
                  ByVal employeedetail_id As String, ByVal month As Integer, ByVal year As Integer, ByVal mchannel_id As String, ByVal mlimit As Integer, ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, _
                  ByVal username As String, ByVal password As String)

        m_MainWindow = mainwindow
        ' Points the generated service client at the address chosen by the caller instead of the
        ' one built into the client.
        wsDataset.Url = url
        ' Any value other than the exact, case-sensitive text "noproxy" routes calls through
        ' mproxyip:mproxyport. CInt throws if the port text is not numeric, so construction fails
        ' before any request is made.
        If mproxy <> "noproxy" Then
            proxyObject = New System.Net.WebProxy(mproxyip, CInt(mproxyport))
            proxyObject.BypassProxyOnLocal = True
            wsDataset.Proxy = proxyObject
        End If

        ' This is a process-wide ServicePointManager setting. It makes request bodies go out at
        ' once instead of first waiting for a 100-Continue reply, and it affects every HTTP call
        ' in the application, not only this client.
        Net.ServicePointManager.Expect100Continue = False

        date_from = date_from
        date_to = date_to

        channel_id = mchannel_id
        ds = mds
        limit = mlimit
        musername = username
        mpassword = password
        iMonth = month
        iYear = year
        iemployeedetail_id = employeedetail_id

    End Sub

    Private Delegate Sub NotifyMainWindow(ByVal ds As DataSet, ByVal finish As Boolean, ByVal worker As Boolean)
    Public Sub RetrieveReport()
        While (True)
            Try
                ' Passes year ahead of month, the reverse of the constructor's month, year order.
                wsDataset.RetrieveReportEmployeeContract(ds, iemployeedetail_id, iYear, iMonth, musername, Me.musername, Me.mpassword)
                ' Runs on the worker thread; the same ds object is handed over on success here and
                ' on failure in the Catch.
                m_MainWindow.ReceiveThread(ds, True, True)

                Threading.Thread.Sleep(1000)
                Exit Try

            Catch ex As Exception
                MessageBox.Show(ex.Message)
                ' Still notifies the window with finish True so it is not left waiting after an
                ' error has been shown.
                m_MainWindow.ReceiveThread(ds, True, True)
            Finally
                ' Asks the running thread to abort once the attempt is over, so the While body
                ' completes at most one pass.
                If Threading.Thread.CurrentThread.IsAlive Then
                    Threading.Thread.CurrentThread.Abort()
                End If
            End Try
            Exit While
        End While
    End Sub


End Class
