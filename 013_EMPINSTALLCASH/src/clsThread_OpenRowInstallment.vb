' Loads the record selected by ID into a caller's DataSet on a worker thread, through
' uiMstInstallment_OpenRowHeader, and returns it to a uiEmpInstallment. The constructor stores the
' service URL, an optional proxy, the ID and the credentials. StartThreadOpenRowMaster then makes
' one service call, reports to receiveThread whether or not the call failed, and aborts its own
' thread.
Imports System.IO.Compression

Public Class clsThread_OpenRowInstallment
    Private m_MainWindow As uiEmpInstallment
    Private m_Args(1) As Object
    Private m_NotifyMainWindow As NotifyMainWindow
    Private Delegate Sub NotifyMainWindow(ByVal ds As DataSet, ByVal finish As Boolean, ByVal worker As Boolean)

    Private wsDataset As New wsINSTALLMENT.wsINSTALLMENT
    Private channel_id As String
    Private musername As String
    Private mpassword As String
    Private ID As String
    Private limit As Integer
    Private ds As DataSet
    Friend proxyObject As System.Net.WebProxy
    Private page As Integer
    Private Currpage As Integer

    Public Sub New(ByVal mID As String, _
                        ByVal mds As Dataset, _
                        ByVal url As String, _
                        ByRef mainwindow As uiEmpInstallment, _
                        ByVal mchannel_id As String, _
                        ByVal mproxy As String, _
                        ByVal mproxyip As String, _
                        ByVal mproxyport As String, _
                        ByVal username As String, _
                        ByVal password As String)

        m_MainWindow = mainwindow
        wsDataset.Url = url

        ' Any mproxy value except noproxy builds a proxy from mproxyip and mproxyport, and a
        ' non-numeric port makes CInt throw.
        If mproxy <> "noproxy" Then
            proxyObject = New System.Net.WebProxy(mproxyip, CInt(mproxyport))
            proxyObject.BypassProxyOnLocal = True
            wsDataset.Proxy = proxyObject
        End If
        channel_id = mchannel_id
        ds = mds
        musername = username
        mpassword = password
        ID = mID

    End Sub

    Public Sub StartThreadOpenRowMaster()

        ' Runs once, because the Finally block aborts the current thread and so the loop never
        ' repeats.
        Do While True
            Try
                wsDataset.uiMstInstallment_OpenRowHeader(ds, ID, musername, musername, mpassword)
                m_MainWindow.receiveThread(ds, True, True)
                Threading.Thread.Sleep(1000)
            Catch ex As Exception
                ' receiveThread gets the same True flags after an error, so the window treats a
                ' failure as completion with whatever ds holds.
                MessageBox.Show(ex.Message)
                m_MainWindow.receiveThread(ds, True, True)
            Finally
                If Threading.Thread.CurrentThread.IsAlive Then
                    Threading.Thread.CurrentThread.Abort()
                End If
            End Try
        Loop
    End Sub

End Class
