''' <summary>
''' Loads an absence record's header from the HRMS web service into a DataSet and returns it to a
''' uiTrnAbsence screen. The constructor stores the record ID, URL, optional proxy, channel and
''' credentials. StartThreadOpenRowMaster then makes one uiTrnAbsence_OpenRowHeader call, calls
''' receiveThread on the screen and aborts the current thread in its Finally block.
''' </summary>
Public Class clsThread_OpenRowAbsence
    Private m_MainWindow As uiTrnAbsence
    Private m_Args As Object() = New Object(1) {}
    Private m_NotifyMainWindow As NotifyMainWindow
    Private wsDataset As New wsHRMS.wsHRMS02

    Private channel_id As String
    Private musername As String
    Private mpassword As String
    Private ID As String

    Private limit As Integer
    Private ds As DataSet

    Friend proxyObject As Net.WebProxy

    Private page, Currpage As Integer

    ''' <summary>
    ''' Any mproxy other than "noproxy" builds a proxy, and then mproxyport must be numeric for
    ''' CInt. mID is stored for the uiTrnAbsence_OpenRowHeader call.
    ''' </summary>
    Public Sub New(ByVal mID As String, ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As uiTrnAbsence, ByVal mchannel_id As String, ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, ByVal username As String, ByVal password As String)
        m_MainWindow = mainwindow
        wsDataset.Url = url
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

    Private Delegate Sub NotifyMainWindow(ByVal ds As DataSet, ByVal finish As Boolean, ByVal worker As Boolean)

    Public Sub StartThreadOpenRowMaster()
        While True
            Try
                wsDataset.uiTrnAbsence_OpenRowHeader(ds, ID, musername, musername, mpassword)
                m_MainWindow.receiveThread(ds, True, True)
                ' Pauses one second after notifying the screen, before the thread is aborted.
                System.Threading.Thread.Sleep(1000)
            Catch ex As Exception
                ' On failure the message is shown and receiveThread is called, so the screen
                ' gets its finish signal for this request.
                MessageBox.Show(ex.Message)
                m_MainWindow.receiveThread(ds, True, True)
            Finally
                ' Aborting here ends the While loop after its first pass, whether the service call
                ' succeeded or failed.
                If Threading.Thread.CurrentThread.IsAlive = True Then
                    Threading.Thread.CurrentThread.Abort()
                End If
            End Try
        End While
    End Sub


End Class
