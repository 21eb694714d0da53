' Fetches one header row for the given ID from the wspasal service and delivers it to a uiRenroVex
' window. The constructor stores the service URL, the proxy choice, the target DataSet, the
' channel and the credentials. StartThreadOpenRowMaster performs a single uiPasal_OpenRowHeader
' call and then passes the DataSet to receiveThread.
Imports Microsoft.VisualBasic
Imports System.Threading
Imports System.Net

''' <summary>
''' Class to fill data grid on thread
''' </summary>
Public Class clsThread_Openpasal

    Private m_MainWindow As uiRenroVex
    Private m_Args(1) As Object
    Private m_NotifyMainWindow As NotifyMainWindow
    Private wsDataset As New wspasal.wspasal
    Private channel_id As String
    Private musername As String
    Private mpassword As String
    Private ID As String
    Private limit As Integer
    Private ds As DataSet
    Friend proxyObject As WebProxy
    Private page As Integer
    Private Currpage As Integer
    Public Sub New(ByVal mID As String, ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As uiRenroVex, ByVal mchannel_id As String, ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, ByVal username As String, ByVal password As String)

        m_MainWindow = mainwindow
        wsDataset.Url = url

        ' Any value other than "noproxy" routes requests through a WebProxy, and a port string
        ' that cannot convert to Integer makes the constructor throw.
        If mproxy <> "noproxy" Then
            proxyObject = New WebProxy(mproxyip, CType(mproxyport, Integer))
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
        While True
            Try

                ' Success and failure both end with receiveThread(ds, True, True). After that,
                ' Finally aborts the current thread, so the While True loop does not run a second
                ' pass.
                wsDataset.uiPasal_OpenRowHeader(ds, ID, musername, musername, mpassword)

                m_MainWindow.receiveThread(ds, True, True)
                Thread.Sleep(1000)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                m_MainWindow.receiveThread(ds, True, True)
            Finally
                If Thread.CurrentThread.IsAlive Then
                    Thread.CurrentThread.Abort()
                End If
            End Try
        End While
    End Sub


    Private Delegate Sub NotifyMainWindow(ByVal ds As DataSet, ByVal finish As Boolean, ByVal worker As Boolean)
End Class
