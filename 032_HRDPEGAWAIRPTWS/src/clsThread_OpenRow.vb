' Fetches the wsPegawai RetrieveReport result for a tahun and bulan value on a worker thread and
' returns the DataSet to a window object. The constructor parses bulan from text and stores it
' with tahun, the address, an optional proxy and the credentials. RetrieveReport makes one call,
' hands ds to ReceiveThread whether or not it threw, then aborts its own thread.
' GetSoapExceptionMessage pulls a one-line message out of SOAP error text.
Imports System.Threading
Imports System.Net
Imports System.Web.Services.Protocols
Imports Microsoft.VisualBasic
Imports System.Data
Imports System.Data.SqlClient
Imports System.io
Imports System.text
Imports System.Text.RegularExpressions
Public Class clsThread_OpenRow
    'Variables used by this class
    Private m_MainWindow As Object
    Private m_Args(1) As Object
    Private m_NotifyMainWindow As NotifyMainWindow
    Private wsDataset As New HRDPEGAWAIRPTWS.wsReport.wsPegawai
    Private channel_id As String
    Private musername As String
    Private mpassword As String
    Private ID As String
    Private limit As Int32
    Private ds As DataSet
    Friend proxyObject As WebProxy
    Private page As Integer
    Private Currpage As Integer
    Private procedure As String
    Private criteria As String
    Private bulan As Date
    Private tahun As Integer

    ''' <summary>
    ''' Returns the first run of text that has no colons or angle brackets and ends in a newline,
    ''' with line breaks removed and the result trimmed. For "SoapException: Server was unable to
    ''' process request.\n---&gt;", the first match is " Server was unable to process request.\n",
    ''' which gives "Server was unable to process request.". If nothing matches, Matches(0) throws,
    ''' a message box is shown and "" is returned.
    ''' </summary>
    Private Function GetSoapExceptionMessage(ByVal SoapEx As String) As String

        Dim RtnMessage As String
        Dim RgexPattern As String = "[^:<>]+\n"

        Dim Matches As MatchCollection
        Dim RgexMatch As String = ""
        Const Replacement As String = ""
        Dim Rgx As Regex
        Dim result As String = ""

        Try
            Matches = Regex.Matches(SoapEx, RgexPattern)
            result = Trim(Regex.Replace(Matches(0).Value, "\r|\n", ""))

        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

        Return result

    End Function

    Public Sub New(ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As Object, ByVal mprocedure As String, _
                   ByVal bulan As String, ByVal tahun As Integer, ByVal mlimit As Int32, ByVal mproxy As String, ByVal mproxyip As String, _
                   ByVal mproxyport As String, ByVal username As String, ByVal password As String)

        m_MainWindow = mainwindow
        wsDataset.Url = url
        If mproxy <> "noproxy" Then
            proxyObject = New WebProxy(mproxyip, CInt(mproxyport))
            proxyObject.BypassProxyOnLocal = True
            wsDataset.Proxy = proxyObject
        End If
        System.Net.ServicePointManager.Expect100Continue = False
        procedure = mprocedure
        ' CDate parses bulan with the current culture. Text that is not a date throws an
        ' InvalidCastException before tahun and the later fields are set.
        Me.bulan = CDate(bulan)
        Me.tahun = tahun
        ds = mds
        limit = mlimit
        musername = username
        mpassword = password
    End Sub

    Public Sub RetrieveReport()
        Do
            Try
                wsDataset.RetrieveReport(ds, tahun, bulan, musername, musername, mpassword)

                m_MainWindow.ReceiveThread(ds, True, True)
                Thread.Sleep(1000)

            Catch ex As Exception
                MessageBox.Show(ex.Message)
                m_MainWindow.ReceiveThread(ds, True, True)
            Finally
                If Thread.CurrentThread.IsAlive Then
                    ' Aborting here ends the thread after one pass, so the loop never comes round
                    ' again.
                    Thread.CurrentThread.Abort()
                End If
            End Try
        Loop While True
    End Sub

    Private Delegate Sub NotifyMainWindow(ByVal ds As DataSet, ByVal finish As Boolean, ByVal worker As Boolean)

End Class
