Imports System.Threading
Imports System.Net
''' <summary>
''' Loads the installment record for ID through uiMstinstallment_OpenRowHeader in the background
''' and hands ds to the uiMstInstallment form.
''' </summary>
Public Class clsThread_OpenRowinstallment

    Private m_MainWindow As uiMstInstallment
    Private wsDataset As New wsUmr.wsUmr
    Private musername, mpassword, ID As String
    Private ds As DataSet
    Friend proxyObject As WebProxy

    Public Sub New(ByVal mID As String, ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As uiMstInstallment, ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, ByVal username As String, ByVal password As String)
        m_MainWindow = mainwindow
        wsDataset.Url = url
        If mproxy <> "noproxy" Then
            proxyObject = New WebProxy(mproxyip, CInt(mproxyport))
            proxyObject.BypassProxyOnLocal = True
            wsDataset.Proxy = proxyObject
        End If
        ds = mds
        musername = username
        mpassword = password
        ID = mID
    End Sub

    Public Sub StartThreadOpenRowMaster()
        Try
            wsDataset.uiMstinstallment_OpenRowHeader(ds, CInt(ID), musername, musername, mpassword)
            m_MainWindow.receiveThread(ds, True, True)
        Catch ex As Exception
            ' The screen is called back without a DataSet on failure, and shows the error.
            m_MainWindow.receiveThread(Nothing, True, False)
        End Try
    End Sub

End Class
