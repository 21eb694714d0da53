Option Explicit Off
Imports System.Threading
''' <summary>
''' Fetches the data for one ID through uiMstinsentif_OpenRowHeader in the background and hands the
''' DataSet back to the uiMstEmployeeinsentif screen.
''' </summary>
Public Class clsThread_OpenRowinsentif
    Private Delegate Sub NotifyMainWindow(ByVal ds As System.Data.DataSet, ByVal finish As Boolean, ByVal worker As Boolean)
    Private m_MainWindow As uiMstEmployeeinsentif
    Private m_Args() As Object = New Object(1) {}
    Private m_NotifyMainWindow As NotifyMainWindow
    Private wsDataset As New wsHRMS.wsDalvoRio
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
                   ByVal mds As DataSet, ByVal url As String, _
                    ByRef mainwindow As uiMstEmployeeinsentif, _
                                   ByVal mchannel_id As String, _
                    ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, _
                    ByVal username As String, ByVal password As String)

        m_MainWindow = mainwindow
        wsDataset.Url = url
        ' Same proxy rule as clsThread: any value other than "noproxy" needs a numeric mproxyport,
        ' or CInt throws.
        If Not (mproxy = "noproxy") Then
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

        ' Runs once. (A loop ended by Thread.CurrentThread.Abort() in its Finally ran forever under
        ' Mono, which defers an abort raised inside a Finally block.)
        Try
            wsDataset.uiMstinsentif_OpenRowHeader(ds, ID, musername, musername, mpassword)
            m_MainWindow.receiveThread(ds, True, True)
        Catch ex As Exception
            MessageBox.Show(ex.Message())
            ' The screen is called back the same way on failure as on success.
            m_MainWindow.receiveThread(ds, True, True)
        End Try
    End Sub


End Class
