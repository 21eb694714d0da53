Imports System.Windows.Forms
Imports System.Threading

''' <summary>
''' Worker that fetches the leave summary of a year and returns the filled DataSet to its
''' uiRptEmployeeLeave window.
''' </summary>
Public Class clsThreadPegawaiComplete
    ''' <summary>
    ''' The worker reports back only through this window's ReceiveThread.
    ''' </summary>
    Private m_MainWindow As uiRptEmployeeLeave
    ''' <summary>
    ''' Each worker owns its own proxy, so the Url and Proxy set here affect no other instance.
    ''' </summary>
    Private wsDataset As New wsreport.wsCuti
    Private ds As DataSet
    Private year As Integer
    Private criteria As String
    Private musername As String
    Private mpassword As String
    Friend proxyObject As System.Net.WebProxy

    Public Sub New(ByVal mds As DataSet, ByVal url As String, ByVal myear As String, ByVal mcriteria As String, ByRef mainwindow As uiRptEmployeeLeave, ByVal mprocedure As String, ByVal mchannel_id As String, ByVal mlimit As Integer, ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, ByVal username As String, ByVal password As String)
        m_MainWindow = mainwindow
        wsDataset.Url = url
        ' Any value other than exactly "noproxy" builds a proxy, and mproxyport must then parse as
        ' an integer or the constructor throws.
        If mproxy <> "noproxy" Then
            proxyObject = New System.Net.WebProxy(mproxyip, CInt(mproxyport))
            proxyObject.BypassProxyOnLocal = True
            wsDataset.Proxy = proxyObject
        End If
        ' This setting is process-wide, so it also changes every later HTTP request the
        ' application makes.
        System.Net.ServicePointManager.Expect100Continue = False
        ds = mds
        ' CInt runs here, so a non-numeric year fails at construction, before any request is sent.
        year = CInt(myear)
        criteria = mcriteria
        musername = username
        mpassword = password
    End Sub

    Public Sub RetrieveReport()
        Try
            ' username is passed twice, filling two separate parameters of the service call.
            wsDataset.RetrieveRptPegawaiCuti(ds, year, criteria, musername, musername, mpassword)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        ' Runs whether or not the call threw, so the window always gets a callback; after a
        ' failure, ds holds whatever it had before.
        m_MainWindow.ReceiveThread(ds, True, True)
    End Sub
End Class
