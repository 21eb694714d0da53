Imports System.IO
Imports Xunit

''' <summary>033_HRDSALRPT: uiRptRekapGajiAll and uiRptRekapGajiDiv, the salary recaps.</summary>
Public Class HRDSALRPT
    ''' <summary>
    ''' WithEvents lets SaveTimer_Tick handle this timer. Because it is an instance field, Export is
    ''' an instance method.
    ''' </summary>
    Private WithEvents SaveTimer As Timer
    ''' <summary>
    ''' This is the path the tick handler types into the save dialog.
    ''' </summary>
    Private SavePath As String

    ''' <summary>Opens the recap (answering any box) and picks the month and year.</summary>
    Private Shared Function OpenFor(ByVal program As String, ByVal month As String) As Form
        Answer()
        Dim screen As Form = Open(program)
        ' The month combo is set by value. The year combo is set only by Text.
        CType(Member(screen, "obj_Month"), ComboBox).SelectedValue = month
        CType(Member(screen, "obj_Year"), ComboBox).Text = "2024"
        Return screen
    End Function

    ''' <summary>Clicks Load with value chosen in the department (or division) combo; the rows the viewer was given.</summary>
    Private Shared Function Load(ByVal screen As Form, ByVal combo As String, ByVal value As String) As ArrayList
        CType(Member(screen, combo), ComboBox).SelectedValue = value
        Click(screen, "tbtnLoad")
        ' The rows are returned and not kept, so each test holds its own list.
        Return CType(Member(screen, "ReportViewer1").LocalReport.DataSources(0).Value, ArrayList)
    End Function

    ''' <summary>Clicks Export, answering the save dialog with path; the message boxes shown.</summary>
    Private Function Export(ByVal screen As Form, ByVal path As String) As List(Of String)
        ' Deleting first means a file from an earlier run can't satisfy File.Exists or
        ' ReadAllLines below.
        File.Delete(path)
        SavePath = path
        ' The save dialog is modal, so PerformClick doesn't return while it is open. The timer
        ' ticks inside the dialog's message loop, which lets the handler fill in the path and
        ' press Save.
        SaveTimer = New Timer With {.Interval = 100}
        SaveTimer.Start()
        Answer()
        CType(Member(screen, "Button1"), Button).PerformClick()
        ' DoEvents handles messages still pending after the click before the timer is stopped.
        Application.DoEvents()
        ' Stopping the timer keeps later ticks from answering dialogs that belong to other steps.
        SaveTimer.Stop()
        Return Messages
    End Function

    Private Sub SaveTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles SaveTimer.Tick
        ' ToList takes a snapshot, because pressing Save can close forms while OpenForms is being
        ' walked.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            Dim save As Button = Controls(f).OfType(Of Button).FirstOrDefault(Function(b) b.Text = "Save")
            If f.Visible AndAlso save IsNot Nothing Then
                ' The first DropDown-style combo in the dialog is taken as its file name box.
                ' First throws if none exists.
                Controls(f).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = SavePath
                save.PerformClick()
            End If
        Next
    End Sub

    Private Shared Function Controls(ByVal parent As Control) As IEnumerable(Of Control)
        ' Controls are flattened depth-first, each control followed by all its descendants, so
        ' controls nested in panels are found too.
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(Controls(c)))
    End Function

    <Fact>
    Public Sub AllLoadsTheMonthsRowsFilteredByDepartment()
        Dim screen As Form = OpenFor("uiRptRekapGajiAll", "2")
        ' Department "0" gives both of February's rows, and DEP2 on the next line narrows them to
        ' one.
        Assert.Equal(2, Load(screen, "obj_department", "0").Count)
        Dim rows As ArrayList = Load(screen, "obj_department", "DEP2")
        Assert.Equal("Siti Rahayu", CStr(rows(0).employee_name))
        Assert.Equal(9000000D, CDec(rows(0).Gaji_pokok))
        Assert.Equal(440000D, CDec(rows(0).Uang_makan))
        ' bulan holds the month's name, here February for month "2".
        Assert.Equal("Februari", CStr(rows(0).bulan))
        Assert.Equal(1, rows.Count)
        screen.Close()
    End Sub

    <Fact>
    Public Sub AllUnitListHoldsTheChosenDepartmentsUnits()
        Dim screen As Form = OpenFor("uiRptRekapGajiAll", "1")
        CType(Member(screen, "obj_department"), ComboBox).SelectedValue = "DEP1"
        ' The drop-down handler is called directly to fill the unit list for the chosen DEP1.
        Invoke(screen, "obj_unit_id_DropDown", Nothing, EventArgs.Empty)
        Dim units As DataTable = CType(CType(Member(screen, "obj_unit_id"), ComboBox).DataSource, DataTable)
        ' The list is expected to start with "0" and then hold only DEP1's unit.
        Assert.Equal({"0", "UNT1"}, From r As DataRow In units.Rows Select CStr(r("unit_id")))
        screen.Close()
    End Sub

    <Fact>
    Public Sub AllPagesThroughTheLoadedReport()
        Dim screen As Form = OpenFor("uiRptRekapGajiAll", "1")
        Load(screen, "obj_department", "0")
        ' Right after a Load the viewer is on the first page, so First is disabled. Next becoming
        ' disabled after Last and enabled after First shows the report has more than one page.
        Assert.False(CType(Member(screen, "tbtnFirst"), ToolStripItem).Enabled)
        Click(screen, "tbtnLast")
        Assert.False(CType(Member(screen, "tbtnNext"), ToolStripItem).Enabled)
        Click(screen, "tbtnFirst")
        Assert.True(CType(Member(screen, "tbtnNext"), ToolStripItem).Enabled)
        Assert.Equal(1, CInt(Member(screen, "ReportViewer1").CurrentPage))
        screen.Close()
    End Sub

    <Fact>
    Public Sub AllExportsTheLoadedTableAndNothingBeforeALoad()
        Dim screen As Form = OpenFor("uiRptRekapGajiAll", "1")
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "rekapall.csv")
        ' Without a Load, Export is expected to show no message and write no file.
        Assert.Empty(Export(screen, path))
        Assert.False(File.Exists(path))
        Load(screen, "obj_department", "DEP1")
        Assert.Equal("Data Has Been Exported.", Export(screen, path).Single)
        Dim lines() As String = File.ReadAllLines(path)
        Assert.StartsWith("employee_personalid,employee_name,", lines(0))
        ' A header line plus the one DEP1 row.
        Assert.Equal(2, lines.Length)
        Assert.StartsWith("2015.001,Budi Santoso,", lines(1))
        screen.Close()
    End Sub

    <Fact>
    Public Sub DivLoadsTheMonthsRowsOfTheDivisionAndExportsThem()
        Dim screen As Form = OpenFor("uiRptRekapGajiDiv", "1")
        ' Opening the screen must not show any message box.
        Assert.Empty(Messages)
        Dim rows As ArrayList = Load(screen, "obj_division", "DIV1")
        Assert.Equal(1, rows.Count)
        Assert.Equal("Budi Santoso", CStr(rows(0).employee_name))
        Assert.Equal(6000000D, CDec(rows(0).Gaji_pokok))
        Assert.Equal(21D, CDec(rows(0).hdr))
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "rekapdiv.csv")
        Assert.Equal("Data Has Been Exported.", Export(screen, path).Single)
        ' The header of this export holds an upah column.
        Assert.Contains(",upah,", File.ReadAllLines(path)(0))
        Assert.Equal(2, File.ReadAllLines(path).Length)
        screen.Close()
    End Sub

    <Fact>
    Public Sub DivLoadedWithNoYearSaysWhyItFailed()
        Dim screen As Form = OpenFor("uiRptRekapGajiDiv", "1")
        ' The year is cleared after OpenFor set it, so Load runs with no year.
        CType(Member(screen, "obj_Year"), ComboBox).Text = ""
        Assert.Empty(Load(screen, "obj_division", "DIV1"))
        ' The expected message starts with a space.
        Assert.StartsWith(" Failed to Load Report ", Messages.Single)
        screen.Close()
    End Sub
End Class
