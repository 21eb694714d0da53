Imports System.Threading
''' <summary>
''' Fetches one applicant through uiMstRecruitment_OpenRowHeader in the background and hands the
''' DataSet back to the uiMstRecruitment screen.
''' </summary>
Public Class clsThread_OpenRowRecruitment
    Private m_MainWindow As uiMstRecruitment
    Private wsDataset As New wsHRMS.wsHRMS
    Private musername As String
    Private mpassword As String
    Private ID As String
    Private ds As DataSet

    Friend proxyObject As System.Net.WebProxy

    Public Sub New(ByVal mID As String, _
                   ByVal mds As DataSet, ByVal url As String, _
                   ByRef mainwindow As uiMstRecruitment, _
                   ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, _
                   ByVal username As String, ByVal password As String)
        m_MainWindow = mainwindow
        wsDataset.Url = url
        If Not (mproxy = "noproxy") Then
            proxyObject = New System.Net.WebProxy(mproxyip, CInt(mproxyport))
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
            wsDataset.uiMstRecruitment_OpenRowHeader(ds, ID, musername, musername, mpassword)
            m_MainWindow.receiveThread(ds, True, True)
        Catch ex As Exception
            ' The screen is called back without a DataSet on failure, and shows the error.
            m_MainWindow.receiveThread(Nothing, True, False)
        End Try
    End Sub
End Class
