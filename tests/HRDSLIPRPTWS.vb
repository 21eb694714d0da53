Imports System.IO
Imports System.Reflection
Imports Xunit

''' <summary>020_HRDSLIPRPTWS (+ 022's proxy): salary recaps of the posted January.</summary>
Public Class HRDSLIPRPTWS
    Private Shared Sub Pick(ByVal screen As Form, ByVal name As String, ByVal value As Object)
        Dim c As ComboBox = CType(Member(screen, name), ComboBox)
        ' Bound combos are set by value and unbound ones by item.
        If c.DataSource Is Nothing Then c.SelectedItem = value Else c.SelectedValue = value
    End Sub

    ''' <summary>Opens the report, picks January of this year and the filters, shows it; the report's rows.</summary>
    Private Shared Function Report(ByVal program As String, ByRef screen As Form, ParamArray filters() As Object) As IList
        screen = Open(program)
        ' Find searches nested controls too. Whether obj_Month exists decides which pair of month
        ' and year names the screen uses.
        Dim monthly As Boolean = screen.Controls.Find("obj_Month", True).Length > 0
        Pick(screen, If(monthly, "obj_Month", "obj_bulan"), "1")
        Pick(screen, If(monthly, "obj_Year", "obj_tahun"), Now.Year)
        ' Filters come as combo name/value pairs, so the array must hold an even count.
        For i As Integer = 0 To filters.Length - 1 Step 2
            Pick(screen, CStr(filters(i)), filters(i + 1))
        Next
        Click(screen, "tbtnLoad")
        Dim viewer As Object = Member(screen, "ReportViewer1")
        ' Only the first data source is read, and its Value is returned as the report's rows.
        Return CType(Member(viewer, "LocalReport"), Microsoft.Reporting.WinForms.LocalReport).DataSources(0).Value
    End Function

    Private Shared Function Values(ByVal rows As IList, ByVal name As String) As String()
        ' CallByName reads the named property of each row as it runs, giving one string per row in
        ' row order.
        Return (From r In rows.Cast(Of Object) Select CStr(CallByName(r, name, CallType.Get))).ToArray
    End Function

    ''' <summary>Clicks Export and saves as a new file in the dialog; the file's lines (none when no dialog came).</summary>
    Private Shared Function Export(ByVal screen As Form) As String()
        ' A new GUID name makes sure no file exists before the dialog writes one.
        Dim file As String = Path.Combine(Path.GetTempPath, Guid.NewGuid.ToString & ".csv")
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   ' Each tick looks for visible forms whose type is named
                                   ' DialogForm. Their private "owner" field is read by reflection
                                   ' to reach the FileDialog behind them.
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.GetType.Name = "DialogForm" AndAlso x.Visible).ToList
                                       Dim dlg As Object = f.GetType.GetField("owner", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f)
                                       ' This reads a non-public instance field of FileDialog by
                                       ' name from that dialog.
                                       Dim field = Function(n As String) GetType(FileDialog).GetField(n, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(dlg)
                                       CType(field("fileNameComboBox"), ComboBox).Text = file
                                       CType(field("openSaveButton"), Button).PerformClick()
                                   Next
                               End Sub
        timer.Start()
        Answer()
        ' The click blocks while the modal dialog is open. The timer, started just before, answers
        ' it from inside that loop.
        CType(Member(screen, "Button1"), Button).PerformClick()
        ' Disposing the timer stops further ticks once the click returns.
        timer.Dispose()
        ' An empty array means no file was written, as expected before any Load.
        Return If(IO.File.Exists(file), IO.File.ReadAllLines(file), New String() {})
    End Function

    <Fact>
    Public Sub RekapGajiListsTheDepartmentsEmployeesAndExportsThem()
        Dim screen As Form = Open("uiRptRekapGaji")
        ' Exporting before any Load should write nothing. This screen is then closed, and Report
        ' opens a new one into the same variable.
        Assert.Empty(Export(screen))
        screen.Close()
        Dim rows As IList = Report("uiRptRekapGaji", screen, "obj_department", "DEP1")
        Assert.Equal({"2015.001"}, Values(rows, "employee_personalid"))
        Assert.Equal(5000000D, CDec(Values(rows, "Gaji_Pokok")(0)))
        Dim lines As String() = Export(screen)
        ' A header plus one line for the single DEP1 employee.
        Assert.Equal(2, lines.Length)
        Assert.Contains("2015.001", lines(1))
        screen.Close()
    End Sub

    <Theory>
    <InlineData("uiRptRekapDeptHO", "department_name", "Akuntansi|Personalia")>
    <InlineData("uiRptRekapOffice", "office_name", "Head Office")>
    <InlineData("uiRptRekapOutlet", "unit_name", "Pajak|Payroll")>
    Public Sub JanuaryTotalsArePerGroupAndExported(ByVal program As String, ByVal name As String, ByVal groups As String)
        Dim screen As Form = Nothing
        Dim rows As IList = Report(program, screen)
        ' Group names must come back in exactly this order. The InlineData lists are split on "|".
        Assert.Equal(groups.Split("|"c), Values(rows, name))
        ' The distinct January employees in payroll history must equal the sum of jumlah_karyawan
        ' over all groups. Both sides are compared as strings.
        Assert.Equal(Query("SELECT count(DISTINCT employee_id) AS n FROM transaksi_payrollhistory WHERE payroll_month = 1").Rows(0)("n").ToString,
                     Values(rows, "jumlah_karyawan").Sum(Function(v) CInt(v)).ToString)
        ' One exported line per group plus the header line.
        Assert.Equal(rows.Count + 1, Export(screen).Length)
        screen.Close()
    End Sub

    <Theory>
    <InlineData("uiRptRekapComplete")>
    <InlineData("uiRptRekapHOComplete")>
    <InlineData("uiRptRekapOfficeComplete")>
    <InlineData("uiRptRekapOutletComplete")>
    Public Sub CompleteRecapsShowEveryPostedLine(ByVal program As String)
        Dim screen As Form = Nothing
        Dim rows As IList = Report(program, screen)
        ' Each posted January line of this year must appear as one report row.
        Assert.Equal(CInt(Query("SELECT count(*) AS n FROM transaksi_payrollhistory WHERE payroll_month = 1 AND payroll_year = ?", Today.Year).Rows(0)("n")), rows.Count)
        screen.Close()
    End Sub

    <Fact>
    Public Sub RekapCompleteFiltersByDepartmentOrNik()
        Dim screen As Form = Nothing
        Dim rows As IList = Report("uiRptRekapComplete", screen, "obj_department", "DEP1")
        ' Distinct is needed because one NIK repeats across its posted lines.
        Assert.Equal({"2015.001"}, Values(rows, "nik").Distinct)
        ' The category is set on the open screen and loaded again, without reopening through
        ' Report, so department DEP1 stays chosen.
        CType(Member(screen, "chk_category"), CheckBox).Checked = True
        Pick(screen, "obj_category", "NIK")
        CType(Member(screen, "txt_category"), TextBox).Text = "2018.002"
        Click(screen, "tbtnLoad")
        ' The rows are reached by late binding through the viewer, its LocalReport and its
        ' DataSources, and the first source's Value is taken.
        rows = CType(Member(Member(Member(screen, "ReportViewer1"), "LocalReport"), "DataSources"), IList)(0).Value
        Assert.Equal({"2018.002"}, Values(rows, "nik").Distinct)
        ' A ticked category with no category chosen filters by nothing, not by the last run's NIK.
        CType(Member(screen, "obj_category"), ComboBox).SelectedIndex = -1
        Click(screen, "tbtnLoad")
        rows = CType(Member(Member(Member(screen, "ReportViewer1"), "LocalReport"), "DataSources"), IList)(0).Value
        ' The expected count is every January line of this year, the same figure the
        ' complete-recap theory checks.
        Assert.Equal(CInt(Query("SELECT count(*) AS n FROM transaksi_payrollhistory WHERE payroll_month = 1 AND payroll_year = ?", Today.Year).Rows(0)("n")), rows.Count)
        screen.Close()
    End Sub
End Class
