''' <summary>
''' Requests the new-employee report from the wsPegawai web service on a worker thread and returns
''' the DataSet to a uiRptPegawaiMasuk window. Here bulan is held as a Date, not a month number, and
''' it is stored together with tahun, the credentials, the endpoint and the optional proxy.
''' RetrieveReport makes one call with these values and notifies the window through ReceiveThread on
''' success or failure. GetSoapExceptionMessage is a separate helper that pulls a short readable
''' line out of a SOAP fault text.
''' </summary>
Public Class clsThreadPegawaiMasuk
    Private m_MainWindow As uiRptPegawaiMasuk
    Private m_NotifyMainWindow As NotifyMainWindow
    Private m_Args() As Object = New Object(1) {}

    Private wsDataset As New wsReport.wsPegawai

    Private channel_id As String
    Private musername As String
    Private mpassword As String
    Private ID As String
    Private limit As Integer

    Private ds As DataSet
    Friend proxyObject As System.Net.WebProxy

    Private page As Integer
    Private Currpage As Integer
    Private procedure As String
    Private criteria As String
    Private bulan As Date
    Private tahun As Integer

    Public Sub New(ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As uiRptPegawaiMasuk, _
                   ByVal mprocedure As String, ByVal bulan As Date, ByVal tahun As Integer, ByVal mlimit As Integer, ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, _
                   ByVal username As String, ByVal password As String)

        m_MainWindow = mainwindow
        ' Overrides the service client's default address with the supplied URL.
        wsDataset.Url = url

        ' The proxy is skipped only for the exact text "noproxy". CInt throws on a non-numeric
        ' port, and local addresses bypass the proxy.
        If mproxy <> "noproxy" Then
            proxyObject = New System.Net.WebProxy(mproxyip, CInt(mproxyport))
            proxyObject.BypassProxyOnLocal = True
            wsDataset.Proxy = proxyObject
        End If

        ' Process-wide: stops HTTP requests from waiting for a 100-Continue reply before sending
        ' the body.
        Net.ServicePointManager.Expect100Continue = False

        procedure = mprocedure

        ' Me. is needed because the parameters share the fields' names and would otherwise shadow
        ' them.
        Me.bulan = bulan
        Me.tahun = tahun

        ds = mds
        limit = mlimit
        musername = username
        mpassword = password

    End Sub

    Private Function GetSoapExceptionMessage(ByVal SoapEx As String) As String

        ' Matches a run of characters containing no colon or angle bracket that ends in a newline.
        ' For "SoapException: Server error ---> Login failed" followed by a newline, the colon and
        ' the > rule out the earlier text, and the first match is " Login failed" plus its
        ' newline.
        Dim ErrRegEx As String = "[^:<>]+\n"
        Dim ErrMatches As Text.RegularExpressions.MatchCollection
        Dim ErrMessage As String = ""

        Try
            ErrMatches = Text.RegularExpressions.Regex.Matches(SoapEx, ErrRegEx)
            ' Takes only the first match, strips CR and LF and trims it, giving "Login failed" in
            ' that example. If nothing matches, ErrMatches(0) throws, the Catch shows that error,
            ' and "" is returned.
            ErrMessage = Trim(Text.RegularExpressions.Regex.Replace(ErrMatches(0).Value, "\r|\n", ""))
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return ErrMessage

    End Function


    Private Delegate Sub NotifyMainWindow(ByVal ds As DataSet, ByVal finish As Boolean, ByVal worker As Boolean)
    Public Sub RetrieveReport()
        While (True)
            Try
                ' Passes tahun before bulan, the reverse of the constructor's order, and bulan
                ' goes out as a Date value.
                wsDataset.RetrieveReportPegawaiMasuk(ds, tahun, bulan, musername, Me.musername, Me.mpassword)
                ' Runs on the worker thread; the same ds is handed over on the error path as well.
                m_MainWindow.ReceiveThread(ds, True, True)

                Threading.Thread.Sleep(1000)
                Exit Try

            Catch ex As Exception
                ' The raw exception text is shown here rather than the GetSoapExceptionMessage
                ' form, and the window is then still notified.
                MessageBox.Show(ex.Message)
                m_MainWindow.ReceiveThread(ds, True, True)
            Finally
                ' Aborts the current thread once the attempt ends, so the loop does not repeat.
                If Threading.Thread.CurrentThread.IsAlive Then
                    Threading.Thread.CurrentThread.Abort()
                End If
            End Try
            Exit While
        End While
    End Sub

End Class
