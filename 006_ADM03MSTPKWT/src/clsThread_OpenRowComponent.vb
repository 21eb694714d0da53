' Fetches one component record for ID on a background thread. The constructor points the service
' proxy at url and, unless it is told "noproxy", at the given proxy host and port.
' StartThreadOpenRowMaster then fills the caller's DataSet through uiMstComponent_OpenRowHeader
' and hands it to the uiMstComponent screen's receiveThread. The screen is called back with that
' same DataSet whether the call succeeded or failed.
Imports System.Threading
Public Class clsThread_OpenRowComponent
    Dim m_MainWindow As uiMstComponent
    Dim m_Args(1) As Object
    Private Delegate Sub NotifyMainWindow(ByVal ds As DataSet, ByVal finish As Boolean, ByVal worker As Boolean)
    Private m_NotifyMainWindow As NotifyMainWindow
    Private wsDataset As New wsHRMSdtl.wsHRMSdtl
    Dim channel_id As String
    Dim musername As String
    Dim mpassword As String
    Dim ID As String
    Dim limit As Integer
    Dim ds As DataSet
    Friend proxyObject As System.Net.WebProxy
    Dim page As Integer
    Dim Currpage As Integer

    Public Sub New(ByVal mID As String, ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As uiMstComponent, ByVal mchannel_id As String, ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, ByVal username As String, ByVal password As String)
        m_MainWindow = mainwindow
        wsDataset.Url = url
        If mproxy <> "noproxy" Then
            ' CInt throws on a port that is not a whole number, so the proxy ip and port must both
            ' be valid whenever a proxy is used.
            proxyObject = New System.Net.WebProxy(mproxyip, CInt(mproxyport)) 'new proxy and port
            proxyObject.BypassProxyOnLocal = True 'proxy bypass
            wsDataset.Proxy = proxyObject 'calling proxy in proxy class
        End If
        channel_id = mchannel_id
        ds = mds
        musername = username
        mpassword = password
        ID = mID
    End Sub

    Public Sub StartThreadOpenRowMaster()
        Do
            Try
                wsDataset.uiMstComponent_OpenRowHeader(ds, ID, musername, musername, mpassword) 'load datasource
                ' The DataSet the service filled in place goes back with both flags True.
                m_MainWindow.receiveThread(ds, True, True) 'Kembalikan Hasil
                System.Threading.Thread.Sleep(1000)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                m_MainWindow.receiveThread(ds, True, True)
            Finally
                ' Abort is raised on the thread running this method, after receiveThread has
                ' already been called on both paths.
                If System.Threading.Thread.CurrentThread.IsAlive() = True Then System.Threading.Thread.CurrentThread.Abort()
            End Try
        Loop
    End Sub
End Class
