Imports System.IO
Imports System.Net.Sockets
Imports PdfSharp.Pdf
Imports PdfSharp.Pdf.Content
Imports PdfSharp.Pdf.Content.Objects
Imports PdfSharp.Pdf.IO
Imports Xunit

''' <summary>025_HRDEMAILRPTWS: uiRptSlipGajiJt, the payslip report, a PDF per employee and its e-mail.</summary>
Public Class HRDEMAILRPTWS
    ''' <summary>
    ''' These are the two NIKs expected in January 2025, in report order. The PDF and mail loops
    ''' walk this array, and the all-employee preview is compared to it.
    ''' </summary>
    Private Shared ReadOnly Niks As String() = {"2015.001", "2018.002"}

    ''' <summary>Opens the screen with January 2025, the division (or "0") and the NIK chosen.</summary>
    Private Shared Function OpenFor(ByVal division As String, ByVal nik As String) As Form
        ' The program id is looked up in master_program by namespace and instance, and Rows(0)
        ' throws if no row matches.
        Dim screen As Form = Open(Query("SELECT program_id FROM master_program WHERE program_ns = ? AND program_instance = ?", "HRDEMAILRPTWS", "uiRptSlipGajiJt").Rows(0)(0).ToString)
        CType(Member(screen, "obj_Month"), ComboBox).SelectedValue = "1"
        ' SelectedItem is given the Integer 2025, so it only selects if the year combo holds that
        ' integer as an item.
        CType(Member(screen, "obj_Year"), ComboBox).SelectedItem = 2025
        Choose(screen, division, nik)
        Return screen
    End Function

    Private Shared Sub Choose(ByVal screen As Form, ByVal division As String, ByVal nik As String)
        CType(Member(screen, "obj_division_id"), ComboBox).SelectedValue = division
        CType(Member(screen, "txt_NIK"), TextBox).Text = nik
    End Sub

    ''' <summary>Previews (toolbar Load) and gives the report's rows.</summary>
    Private Shared Function Preview(ByVal screen As Form) As List(Of Object)
        Click(screen, "tbtnLoad")
        Dim viewer As Object = Member(screen, "ReportViewer1")
        ' Every call clicks Load again, so the rows always follow whatever Choose set just before.
        Return CType(viewer.LocalReport.DataSources(0).Value, ArrayList).Cast(Of Object).ToList()
    End Function

    Private Shared Function PdfPath(ByVal nik As String) As String
        ' The path is fixed per NIK, which is why each test that creates PDFs deletes them, so the
        ' next test starts without leftovers.
        Return "D:\temp\" & nik & ".pdf"
    End Function

    Private Shared Sub CreatePdfs(ByVal screen As Form)
        Answer()
        CType(Member(screen, "obj_pdf"), Button).PerformClick()
        ' Messages.Single fails unless the click left exactly one message, and that message must
        ' be the success text.
        Assert.Equal("PDF Success Create", Messages.Single)
    End Sub

    <Fact>
    Public Sub PreviewShowsTheMonthsLinesForADivisionANikOrAll()
        Dim screen As Form = OpenFor("DIV1", "")
        Dim rows As List(Of Object) = Preview(screen)
        ' In January, DIV1 holds only 2015.001, with two lines whose amounts come in the order
        ' 5000000 then 500000.
        Assert.Equal({"2015.001", "2015.001"}, rows.Select(Function(r) CStr(r.employee_personalid)))
        Assert.Equal({5000000D, 500000D}, rows.Select(Function(r) CDec(r.component_amount)))
        Assert.Equal({"Gaji Pokok", "Januari"}, {rows(0).component_name, rows(0).bulan})
        Choose(screen, "0", "2018.002")
        ' With division "0", the NIK alone filters, and 2018.002 has three lines.
        Assert.Equal(3, Preview(screen).Where(Function(r) r.employee_personalid = "2018.002").Count)
        Choose(screen, "0", "")
        ' Distinct keeps the order of first appearance, so this also checks that 2015.001 comes
        ' before 2018.002.
        Assert.Equal(Niks, Preview(screen).Select(Function(r) CStr(r.employee_personalid)).Distinct())
        Choose(screen, "0", "9999.999")
        ' An unknown NIK gives an empty row list rather than an error.
        Assert.Empty(Preview(screen))
        screen.Close()
    End Sub

    <Fact>
    Public Sub PreviewByADepartmentAloneAfterADivisionShowsThatDepartment()
        Dim screen As Form = OpenFor("DIV1", "")
        ' A first preview with DIV1 runs before the reset, so the department-only preview follows
        ' an earlier division filter on the same screen.
        Preview(screen)
        Choose(screen, "0", "")
        CType(Member(screen, "obj_department"), ComboBox).SelectedValue = "DEP2"
        ' With the division back at "0" and no NIK, department DEP2 alone must select only
        ' 2018.002.
        Assert.Equal({"2018.002"}, Preview(screen).Select(Function(r) CStr(r.employee_personalid)).Distinct())
        screen.Close()
    End Sub

    <Fact>
    Public Sub DepartmentAndUnitListsFollowTheChoiceAbove()
        Dim screen As Form = OpenFor("DIV2", "")
        ' The handler refills the department list for DIV2, giving the "0" entry and DEP2.
        Invoke(screen, "obj_department_DropDown", Nothing, EventArgs.Empty)
        Dim department As ComboBox = CType(Member(screen, "obj_department"), ComboBox)
        Assert.Equal({"0", "DEP2"}, CType(department.DataSource, DataTable).AsEnumerable.Select(Function(r) r("department_id").ToString))
        department.SelectedValue = "DEP2"
        Invoke(screen, "obj_Unit_id_DropDown", Nothing, EventArgs.Empty)
        Dim unit As ComboBox = CType(Member(screen, "obj_Unit_id"), ComboBox)
        Assert.Equal({"0", "UNT2"}, CType(unit.DataSource, DataTable).AsEnumerable.Select(Function(r) r("unit_id").ToString))
        screen.Close()
    End Sub

    <Fact>
    Public Sub CreatePdfWritesOneStampedPdfPerEmployee()
        Dim screen As Form = OpenFor("0", "")
        CreatePdfs(screen)
        For Each nik As String In Niks
            Using pdf As PdfDocument = PdfReader.Open(PdfPath(nik), PdfDocumentOpenMode.Import)
                ' The first page of each file must carry exactly two content streams, which is
                ' what the test name calls stamped.
                Assert.Equal(2, pdf.Pages(0).Contents.Elements.Count)
                ' The payslip's lines, wrapped at the page width, hold each component's name and amount.
                Dim text As String = String.Join("", From page As PdfPage In pdf.Pages, op In ContentReader.ReadContent(page).OfType(Of COperator)()
                                                     Where op.OpCode.Name = "Tj" Select CType(op.Operands(0), CString).Value)
                ' Each component name and amount from the slip view must appear in the joined Tj
                ' strings. The amount is written with Decimal.ToString under the current culture,
                ' so a value of 5000000 must appear in that form.
                For Each r As DataRow In Query("SELECT component_name, payrollhistory_amount FROM hrdSlipGaji_Select WHERE payroll_year = 2025 AND payroll_month = 1 AND employee_personalid = ?", nik).Rows
                    Assert.Contains(CStr(r(0)), text)
                    Assert.Contains(CDec(r(1)).ToString, text)
                Next
            End Using
            ' The file is deleted after Using has closed the reader, so it is no longer held open.
            File.Delete(PdfPath(nik))
        Next
        screen.Close()
    End Sub

    <Fact>
    Public Sub LastEmployeeWithASingleLineGetsAPdfToo()
        Dim screen As Form = OpenFor("0", "")
        ' February replaces January after opening. Both NIKs must still get a file even where the
        ' last employee has only one line.
        CType(Member(screen, "obj_Month"), ComboBox).SelectedValue = "2"
        CreatePdfs(screen)
        For Each nik As String In Niks
            Assert.True(File.Exists(PdfPath(nik)), nik)
            File.Delete(PdfPath(nik))
        Next
        screen.Close()
    End Sub

    <Fact>
    Public Sub SendMailUnderTheTrialLicenceSendsNothingAndDeletesThePdfs()
        ' A new GUID-named directory per run keeps the certificate and mailbox apart from other
        ' runs.
        Dim dir As String = Path.Combine(Path.GetTempPath(), "hrsuite-smtp-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(dir)
        Run("openssl", "req -x509 -newkey rsa:2048 -nodes -days 1 -subj /CN=127.0.0.1 -keyout key.pem -out cert.pem", dir)
        ' The Mailbox handler stores any received mail under dir/mail, where new messages land in
        ' mail/new.
        Dim catcher As Process = Process.Start(New ProcessStartInfo("/usr/bin/python3",
            "-m aiosmtpd -n -l 127.0.0.1:465 --smtpscert cert.pem --smtpskey key.pem -c aiosmtpd.handlers.Mailbox mail") With {
            .WorkingDirectory = dir, .UseShellExecute = False})
        Try
            ' The screen is opened only once the catcher accepts connections.
            WaitForPort(465)
            Dim screen As Form = OpenFor("0", "")
            CreatePdfs(screen)
            Answer()
            CType(Member(screen, "obj_mail"), Button).PerformClick()
            Assert.Equal("Send Email Success", Messages.Single)
            ' The screen's mail component runs on its trial licence code, which stays in force: no mail leaves.
            Assert.Empty(If(Directory.Exists(Path.Combine(dir, "mail", "new")), Directory.GetFiles(Path.Combine(dir, "mail", "new")), New String() {}))
            For Each nik As String In Niks
                ' The send leaves none of the PDFs it was given, so nothing is left for this test
                ' to delete.
                Assert.False(File.Exists(PdfPath(nik)))
            Next
            screen.Close()
        Finally
            ' The catcher is killed in Finally, so it stops even when an assertion fails.
            catcher.Kill()
        End Try
    End Sub

    Private Shared Sub Run(ByVal program As String, ByVal args As String, ByVal dir As String)
        Using p As Process = Process.Start(New ProcessStartInfo(program, args) With {.WorkingDirectory = dir, .UseShellExecute = False, .RedirectStandardError = True})
            ' Standard error is read to its end before waiting, so a full redirected pipe cannot
            ' block the child while the test waits for it.
            p.StandardError.ReadToEnd()
            p.WaitForExit()
        End Using
    End Sub

    Private Shared Sub WaitForPort(ByVal port As Integer)
        ' There are up to 100 attempts, 100 ms apart, about ten seconds in all. On timeout the
        ' loop just returns, and the later send is left to fail.
        For i As Integer = 1 To 100
            Try
                Using client As New TcpClient("127.0.0.1", port)
                    ' One successful connect is enough, and the client is closed on the way out.
                    Return
                End Using
            Catch ex As SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
    End Sub
End Class
