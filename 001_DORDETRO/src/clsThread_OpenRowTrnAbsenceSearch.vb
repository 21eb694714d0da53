' Fills a DataSet with the rows for one record ID from a web service on a worker thread, then
' hands that DataSet back to the search window. The constructor stores the ID, DataSet and
' credentials, points the service client at the URL, and adds an optional proxy.
' StartThreadOpenRowMaster, the thread entry point, then makes the call. Both the success and the
' failure path call receiveThread with finish and worker set to True.
Option Strict Off
Option Explicit On

Public Class clsThread_OpenRowTrnAbsenceSearch


    Private m_MainWindow As uiTrnAbsenceSearch


    Private m_Args(1) As Object
    Private m_NotifyMainWindow As NotifyMainWindow

    Private wsDataset As New wsHRMS.wsHRMS02
  
    Private channel_id As String

    Private musername As String
    Private mpassword As String

    Private ID As String
    Private limit As Integer
    Private ds As DataSet

    Friend proxyObject As System.Net.WebProxy

    Private page As Integer
    Private Currpage As Integer


    'just a delegate - a convenient means to make the method called
    Private Delegate Sub NotifyMainWindow(ByVal ds As DataSet, ByVal finish As Boolean, ByVal worker As Boolean)

    Public Sub New(ByVal mID As String, ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As uiTrnAbsenceSearch, ByVal mchannel_id As String, ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, ByVal username As String, ByVal password As String)

        MyBase.New()
        m_MainWindow = mainwindow
        wsDataset.Url = url
        ' Any value other than "noproxy" sends calls through mproxyip:mproxyport; mproxyport must
        ' parse as an integer, or CInt throws in the constructor.
        If mproxy <> "noproxy" Then
            proxyObject = New System.Net.WebProxy(mproxyip, CInt(mproxyport))
            proxyObject.BypassProxyOnLocal = True
            wsDataset.Proxy = proxyObject

        End If
        channel_id = mchannel_id
        ' The same DataSet object is filled by the service and then passed back to the window.
        ds = mds
        musername = username
        mpassword = password
        ID = mID
    End Sub
    'The entry point method for the thread.
    Public Sub StartThreadOpenRowMaster()
        ' The loop runs only one pass, because both branches exit it.
        While True
            Try


                wsDataset.uiTrnOvertime_OpenRowHeader(ds, ID, musername, musername, mpassword)
                Call Me.m_MainWindow.receiveThread(ds, True, True)
                Threading.Thread.Sleep(1000)
                Exit While
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                ' On failure the window still receives ds, in whatever state the failed call left
                ' it.
                Me.m_MainWindow.receiveThread(ds, True, True)
                Exit While

            Finally
                ' This runs after either branch, so the worker thread aborts itself once the
                ' window has been notified.
                If Threading.Thread.CurrentThread.IsAlive = True Then
                    Threading.Thread.CurrentThread.Abort()
                End If

            End Try

        End While
    End Sub

End Class
