' Fetches the gender-by-department report from wsPegawai on a worker thread and hands the DataSet
' to a uiRptGenderByDept window. The constructor stores the service address, an optional proxy and
' the credentials. RetrieveReport sends ds and the start and end dates as text in one call, then
' passes ds to ReceiveThread on success or failure and aborts its own thread.
Imports System.Threading
Imports System.Net
Imports System.Web.Services.Protocols
Imports Microsoft.VisualBasic
Imports System.Data
Imports System.Data.SqlClient
Imports System.io
Imports System.text
Public Class clsThreadGender
    ''' <summary>
    ''' Typed as the report window, so the ReceiveThread call below is checked at compile time.
    ''' </summary>
    Private m_MainWindow As uiRptGenderByDept
    Private m_NotifyMainWindow As NotifyMainWindow
    Private m_Args(1) As Object
    Private wsDataset As New HRDPEGAWAIRPTWS.wsReport.wsPegawai
    Private ds As DataSet
    Private limit As Int32
    Private procedure As String
    Private criteria As String
    Private channel_id As String
    Private musername As String
    Private mpassword As String
    Private ID As String
    Private startdate As Date
    Private enddate As Date
    Friend proxyObject As WebProxy

    Public Sub New(ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As uiRptGenderByDept, ByVal mprocedure As String, ByVal mcriteria As String, _
       ByVal mchannel_id As String, ByVal mlimit As Int32, ByVal mproxy As String, _
                                     ByVal mproxyip As String, ByVal mproxyport As String, ByVal username As String, ByVal password As String)
        m_MainWindow = mainwindow
        wsDataset.Url = url
        ' Any mproxy value other than "noproxy" enables the proxy, and a non-numeric port makes
        ' CInt throw.
        If mproxy <> "noproxy" Then
            proxyObject = New WebProxy(mproxyip, CInt(mproxyport))
            proxyObject.BypassProxyOnLocal = True
            wsDataset.Proxy = proxyObject
        End If
        System.Net.ServicePointManager.Expect100Continue = False
        procedure = mprocedure
        criteria = mcriteria
        channel_id = mchannel_id
        ds = mds
        limit = mlimit
        musername = username
        mpassword = password
    End Sub
    Public Sub RetrieveReport()
        Do
            Try
                ' CStr formats the two Date fields with the current culture's date settings before
                ' they are sent.
                wsDataset.RetrieveReportGenderByDept(ds, CStr(startdate), CStr(enddate), musername, musername, mpassword)

                m_MainWindow.ReceiveThread(ds, True, True)
                Thread.Sleep(1000)

            Catch ex As Exception
                MessageBox.Show(ex.Message)
                m_MainWindow.ReceiveThread(ds, True, True)
            Finally
                ' The abort ends the thread after this one pass, so Exit Do below is never what
                ' stops the loop.
                If Thread.CurrentThread.IsAlive Then
                    Thread.CurrentThread.Abort()
                End If
            End Try
            Exit Do
        Loop While True
    End Sub

    Private Delegate Sub NotifyMainWindow(ByVal ds As DataSet, ByVal finish As Boolean, ByVal worker As Boolean)

End Class
