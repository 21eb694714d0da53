' Fetches one report from the web service on a worker thread and hands the DataSet to a
' uiRptnonAbsen through ReceiveThread. The constructor sets the client's URL and optional proxy
' and stores the department, month, year and unit. RetrieveReport sends department, month and year
' in one call, notifies the form after success or failure, and then aborts its own thread so its
' loop runs once.
Imports System.Threading

Public Class clsThreadnonAbsen
    Private m_MainWindow As uiRptnonAbsen
    Private m_NotifyMainWindow As NotifyMainWindow
    Private m_Args() As Object = New Object(1) {}
    Private wsDataset As New wsDalvoRio.wsDalvoRio
    Private ds As DataSet
    Private limit As Integer
    Private procedure As String
    Private criteria As String
    Private channel_id As String
    Private musername As String
    Private mpassword As String
    Private ID As String
    Private date_from As DateTime
    Private date_to As DateTime
    Private department_id As String
    Private iMonth As String
    Private iYear As String
    Private inik As String
    Private unit_id As String
    Friend proxyObject As System.Net.WebProxy
    Public Sub New(ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As uiRptnonAbsen, ByVal department As String, ByVal month As String, ByVal year As String, ByVal unitid As String, ByVal mchannel_id As String, ByVal mlimit As Integer, ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, ByVal username As String, ByVal password As String)
        m_MainWindow = mainwindow
        wsDataset.Url = url
        If mproxy <> "noproxy" Then
            proxyObject = New System.Net.WebProxy(mproxyip, CInt(mproxyport))
            proxyObject.BypassProxyOnLocal = True
            wsDataset.Proxy = proxyObject
        End If
        ' This is a process-wide ServicePointManager setting: every later HTTP request in the
        ' application skips waiting for a 100-Continue reply.
        System.Net.ServicePointManager.Expect100Continue = False
        ' Self-assignment: date_from and date_to keep their default value.
        date_from = date_from
        date_to = date_to
        channel_id = mchannel_id
        ds = mds
        limit = mlimit
        musername = username
        mpassword = password
        iMonth = month
        iYear = year
        department_id = department
        unit_id = unitid
    End Sub
    Private Delegate Sub NotifyMainWindow(ByVal ds As DataSet, ByVal finish As Boolean, ByVal worker As Boolean)

    Public Sub RetrieveReport()
        While True
            Try
                ' Month comes before year here, the reverse of the absen and insentif calls.
                ' unit_id is stored by the constructor but not sent.
                wsDataset.RetrieveReportnonAbsen(ds, department_id, iMonth, iYear, musername, musername, mpassword)
                m_MainWindow.ReceiveThread(ds, True, True)
                Thread.Sleep(1000)
            Catch ex As Exception
                ' Blocks the worker thread until dismissed; the form is then notified with the
                ' same flags as on success.
                MessageBox.Show(ex.Message)
                m_MainWindow.ReceiveThread(ds, True, True)
            Finally
                If (Thread.CurrentThread.IsAlive) Then
                    Thread.CurrentThread.Abort()
                End If
            End Try
        End While
    End Sub
End Class
