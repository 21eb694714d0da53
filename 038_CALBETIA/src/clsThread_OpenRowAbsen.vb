Imports System.Threading
''' <summary>
''' Fetches the employee header for one ID through uiMstPremi_OpenRowHeader in the background and
''' hands the DataSet back to the uiMstEmployeepremi screen.
''' </summary>
Public Class clsThread_OpenRowAbsen
    ''' <summary>
    ''' The screen whose receiveThread is called when the fetch ends; its wait loop in
    ''' uiMstPremi_OpenRowMaster polls the flag that call sets.
    ''' </summary>
    Private m_MainWindow As uiMstEmployeepremi
    ''' <summary>
    ''' This object has its own proxy instance, apart from the screen's wsDataset, so the background
    ''' call does not share the screen's client.
    ''' </summary>
    Private wsDataset As New wsHRMS.wsDalvoRio
    Private musername As String
    Private mpassword As String
    Private ID As String
    Private ds As DataSet

    Public Sub New(ByVal mID As String, ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As uiMstEmployeepremi, _
                   ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, _
                   ByVal username As String, ByVal password As String)
        m_MainWindow = mainwindow
        wsDataset.Url = url
        ' Any value other than "noproxy" routes through mproxyip and mproxyport. CInt throws when
        ' the port text is not numeric, which fails construction.
        If Not (mproxy = "noproxy") Then
            Dim proxyObject As New System.Net.WebProxy(mproxyip, CInt(mproxyport))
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
            wsDataset.uiMstPremi_OpenRowHeader(ds, ID, musername, musername, mpassword)
        Catch ex As Exception
            MessageBox.Show(ex.Message())
        End Try
        ' Called after the Catch as well, so finish always becomes True and the screen's loop ends
        ' even when the call failed.
        m_MainWindow.receiveThread(ds, True, True)
    End Sub
End Class
