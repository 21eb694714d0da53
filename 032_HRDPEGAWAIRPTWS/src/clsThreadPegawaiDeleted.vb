''' <summary>
''' Retrieves the deleted-employee report from the wsPegawai web service on a worker thread for a
''' uiRptEmployeeDeleted window. Unlike the other report threads, the query here is driven only by a
''' criteria string and the credentials, with no period values. The constructor stores these with
''' the endpoint and optional proxy. RetrieveReport calls the service once and reports the DataSet
''' through ReceiveThread with finish and worker True after success or failure.
''' </summary>
Public Class clsThreadPegawaiDeleted
    Private m_MainWindow As uiRptEmployeeDeleted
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

    Public Sub New(ByVal mds As DataSet, ByVal url As String, ByVal crit As String, ByRef mainwindow As uiRptEmployeeDeleted, ByVal mprocedure As String, ByVal mchannel_id As String, ByVal mlimit As Integer, ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, _
                  ByVal username As String, ByVal password As String)

        m_MainWindow = mainwindow
        ' Sends requests to the caller's URL instead of the client's built-in address.
        wsDataset.Url = url
        ' Every mproxy value other than "noproxy" enables the proxy, and a non-numeric mproxyport
        ' makes CInt throw during construction.
        If mproxy <> "noproxy" Then
            proxyObject = New System.Net.WebProxy(mproxyip, CInt(mproxyport))
            proxyObject.BypassProxyOnLocal = True
            wsDataset.Proxy = proxyObject
        End If

        ' A process-wide switch: request bodies are sent without waiting for a 100-Continue
        ' response.
        Net.ServicePointManager.Expect100Continue = False

        procedure = mprocedure

        channel_id = mchannel_id
        ds = mds
        limit = mlimit
        musername = username
        mpassword = password
        criteria = crit
    End Sub

    Private Delegate Sub NotifyMainWindow(ByVal ds As DataSet, ByVal finish As Boolean, ByVal worker As Boolean)
    Public Sub RetrieveReport()
        While (True)
            Try
                ' Only the criteria string and the login values reach the service.
                wsDataset.RetrieveReportPegawaideleted(ds, criteria, musername, Me.musername, Me.mpassword)
                ' The same ds object goes to the window here and in the Catch, from the worker
                ' thread.
                m_MainWindow.ReceiveThread(ds, True, True)

                Threading.Thread.Sleep(1000)
                Exit Try

            Catch ex As Exception
                ' Displays the error, then still signals completion to the window.
                MessageBox.Show(ex.Message)
                m_MainWindow.ReceiveThread(ds, True, True)
            Finally
                ' Ends the worker thread after one attempt, so the While body runs at most once.
                If Threading.Thread.CurrentThread.IsAlive Then
                    Threading.Thread.CurrentThread.Abort()
                End If
            End Try
            Exit While
        End While
    End Sub

End Class
