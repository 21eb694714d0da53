Imports System.Threading

''' <summary>
''' Worker for the salary summary of one division for one month and year. The result goes to its
''' uiRptRekapGajiDiv.
''' </summary>
Public Class clsThreadRekapDiv

    ''' <summary>
    ''' The screen whose ReceiveThread gets the result. RetrieveReport calls it from whatever thread
    ''' runs the pass.
    ''' </summary>
    Private m_MainWindow As uiRptRekapGajiDiv

    'set proxy
    Friend proxyObject As System.Net.WebProxy

    ''' <summary>
    ''' Created with the settings address, which the constructor replaces with the url argument
    ''' before any call.
    ''' </summary>
    Private wsDataset As wsRekapSal.wsRekapSal = New wsRekapSal.wsRekapSal

    Private ds As DataSet
    Private limit As Integer
    Private channel_id, musername, mpassword As String
    Private division_id As String, iMonth, iYear As Integer

    Public Sub New(ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As uiRptRekapGajiDiv, ByVal division As String, ByVal month As Integer, ByVal year As Integer, _
       ByVal mchannel_id As String, ByVal mlimit As Integer, _
       ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, ByVal username As String, ByVal password As String)

        m_MainWindow = mainwindow

        wsDataset.Url = url

        ' Any mproxy value other than exactly "noproxy" builds a proxy, so mproxyport must then
        ' convert with CInt or the constructor throws.
        If Not mproxy = "noproxy" Then
            proxyObject = New System.Net.WebProxy(mproxyip, CInt(mproxyport))
            proxyObject.BypassProxyOnLocal = True
            wsDataset.Proxy = proxyObject
        End If

        ' A process-wide ServicePointManager switch, not one limited to this proxy.
        Net.ServicePointManager.Expect100Continue = False

        channel_id = mchannel_id : ds = mds : limit = mlimit
        musername = username : mpassword = password
        iMonth = month : iYear = year
        division_id = division

    End Sub

    Public Sub RetrieveReport()
        Try
            ' Year goes in before month here, the reverse of the constructor's order. The same
            ' username is sent twice, as both username and usernameweb.
            wsDataset.RetrieveReportRekapDiv(ds, division_id, iYear, iMonth, musername, musername, mpassword)
            ' Both this path and the Catch report True, True. On failure ds is left as it was
            ' before the call.
            m_MainWindow.ReceiveThread(ds, True, True)
        Catch ex As System.Exception
            ' The box shows on the thread running RetrieveReport and blocks it until dismissed.
            MessageBox.Show(ex.Message)
            m_MainWindow.ReceiveThread(ds, True, True)
        End Try
    End Sub

End Class
