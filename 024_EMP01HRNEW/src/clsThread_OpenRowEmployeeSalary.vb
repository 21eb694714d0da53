Imports System.Net
Imports System.Threading

Public Class clsThread_OpenRowEmployeeSalary
    Private m_MainWindow As uiMstEmployeeSalaryNew
    Private m_Args(1) As Object
    Private m_NotifyMainWindow As NotifyMainWindow
    Private wsDataset As New wsHRMS.wsHRMS02
    Private channel_id As String
    Private musername As String
    Private mpassword As String
    Private ID As String

    Private limit As Integer
    Private ds As DataSet

    Friend proxyObject As WebProxy

    Private page As Integer
    Private Currpage As Integer

    ''' <summary>
    ''' When mproxy is anything but "noproxy", mproxyport must parse as an integer. Otherwise CInt
    ''' throws and the object is never built.
    ''' </summary>
    Public Sub New(ByVal mID As String, ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As uiMstEmployeeSalaryNew, ByVal mchannel_id As String, ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, ByVal username As String, ByVal password As String)

        m_MainWindow = mainwindow
        wsDataset.Url = url

        If mproxy <> "noproxy" Then
            proxyObject = New WebProxy(mproxyip, CInt(mproxyport))
            ' Local addresses skip the proxy and go straight to the service.
            proxyObject.BypassProxyOnLocal = True
            wsDataset.Proxy = proxyObject
        End If

        channel_id = mchannel_id
        ' The same DataSet object is passed to the service call and later handed to the screen
        ' through receiveThread.
        ds = mds
        musername = username
        mpassword = password
        ID = mID
    End Sub

    Private Delegate Sub NotifyMainWindow(ByVal ds As DataSet, ByVal finish As Boolean, ByVal worker As Boolean)

    ''' <summary>
    ''' Same single-pass pattern. The screen is notified whether or not the call succeeds.
    ''' </summary>
    Public Sub StartThreadOpenRowMaster()
        While(True)
            Try
                wsDataset.uiMstEmployeeSalary_OpenRowHeader(ds, ID, musername, musername, mpassword)
                ' receiveThread only stores ds and the finish and worker flags on the screen.
                ' Passing True, True marks the fetch as done.
                m_MainWindow.receiveThread(ds, True, True)

                System.Threading.Thread.Sleep(1000)
            Catch e As Exception
                MessageBox.Show(e.Message)
                ' The screen gets the same arguments as on success.
                m_MainWindow.receiveThread(ds, True, True)
            Finally
                ' Finally runs on both paths, so the thread running this method is aborted after
                ' the screen has been called.
                If Thread.CurrentThread.IsAlive = True Then Thread.CurrentThread.Abort()
            End Try
            Exit While
        End While
    End Sub
End Class
