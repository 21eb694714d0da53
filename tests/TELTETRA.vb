Imports Xunit

''' <summary>040_TELTETRA: uiRptAbsen (attendance recap) and uiRptInsentif (task incentives).</summary>
Public Class TELTETRA
    ''' <summary>Opens the report on March 2024.</summary>
    Private Shared Function OpenMarch(ByVal program As String) As Form
        ' The month is chosen by its value "3" through SelectedValue, while the year combo takes
        ' the text "2024", so the two combos are set in different ways.
        Dim screen As Form = Open(program)
        Choose(screen, "obj_Month", "3")
        CType(Member(screen, "obj_Year"), ComboBox).Text = "2024"
        Return screen
    End Function

    Private Shared Function Load(ByVal screen As Form) As ArrayList
        Click(screen, "tbtnLoad")
        ' Each Load clicks the load button and then reads the first data source of the report
        ' viewer's local report as an ArrayList. The rows are read late-bound (r.no, row.nik), so
        ' their fields are only checked when a test runs.
        Return CType(Member(screen, "ReportViewer1").LocalReport.DataSources(0).Value, ArrayList)
    End Function

    Private Shared Sub Choose(ByVal screen As Form, ByVal combo As String, ByVal value As String)
        ' SelectedValue must match the combo's value member, such as "DEP2" or "C01", not its
        ' display text.
        CType(Member(screen, combo), ComboBox).SelectedValue = value
    End Sub

    Private Shared Function Listed(ByVal screen As Form, ByVal combo As String, ByVal column As String) As IEnumerable(Of String)
        ' The combo's DataSource is read as a DataTable and each value is trimmed. The assertions
        ' compare the values in order, so row order matters.
        Return From r As DataRow In CType(CType(Member(screen, combo), ComboBox).DataSource, DataTable).Rows Select CStr(r(column)).Trim
    End Function

    <Fact>
    Public Sub AbsenShowsTheMonthsRecapFilteredByDepartment()
        Dim screen As Form = OpenMarch("uiRptAbsen")
        ' With no department chosen, March 2024 gives two rows, numbered 1 and 2.
        Assert.Equal({1, 2}, From r In Load(screen).Cast(Of Object) Select CInt(r.no))
        Choose(screen, "obj_department", "DEP2")
        ' Single fails if the DEP2 filter leaves no row or more than one.
        Dim row = Load(screen).Cast(Of Object).Single
        ' The nik is trimmed before comparing, because the stored value may carry padding.
        Assert.Equal("2018.002", CStr(row.nik).Trim)
        Assert.Equal("Siti Rahayu", CStr(row.employee_name))
        Assert.Equal(19D, CDec(row.hdr))
        screen.Close()
    End Sub

    <Fact>
    Public Sub AbsenUnitListHoldsTheChosenDepartmentsUnits()
        Dim screen As Form = OpenMarch("uiRptAbsen")
        Choose(screen, "obj_department", "DEP1")
        ' The drop-down handler is invoked by name so the unit list is rebuilt for DEP1. It holds
        ' a "0" entry ahead of the department's own unit.
        Invoke(screen, "obj_unit_id_DropDown", Nothing, EventArgs.Empty)
        Assert.Equal({"0", "UNT1"}, Listed(screen, "obj_Unit_id", "unit_id"))
        screen.Close()
    End Sub

    <Fact>
    Public Sub InsentifShowsTheMonthsRowsFilteredByOrganisation()
        Dim screen As Form = OpenMarch("uiRptInsentif")
        ' With no organisation level chosen, both March rows come back.
        Assert.Equal(2, Load(screen).Count)
        Choose(screen, "cboCompany", "C01")
        Choose(screen, "cboOffice", "HO")
        Choose(screen, "cboDivision", "DIV1")
        Dim row = Load(screen).Cast(Of Object).Single
        Assert.Equal("Budi Santoso", CStr(row.employee_name))
        Assert.Equal(200000D, CDec(row.insentif))
        screen.Close()
    End Sub

    <Fact>
    Public Sub InsentifFiltersTheChosenLevelsWhenOfficeIsLeftOut()
        Dim screen As Form = OpenMarch("uiRptInsentif")
        ' cboOffice is never set, so only the company and division choices narrow the rows.
        Choose(screen, "cboCompany", "C01")
        Choose(screen, "cboDivision", "DIV2")
        Assert.Equal("Siti Rahayu", CStr(Load(screen).Cast(Of Object).Single.employee_name))
        screen.Close()
    End Sub

    <Fact>
    Public Sub InsentifListsNarrowDownTheChosenOrganisation()
        Dim screen As Form = OpenMarch("uiRptInsentif")
        Choose(screen, "cboCompany", "C01")
        Choose(screen, "cboOffice", "HO")
        ' OnDropDown is run on each combo in turn after its parent level is chosen. Each list then
        ' holds "0" followed only by the children of that choice, for example DIV2 leaves DEP2
        ' alone.
        Invoke(Member(screen, "cboDivision"), "OnDropDown", EventArgs.Empty)
        Assert.Equal({"0", "DIV1", "DIV2"}, Listed(screen, "cboDivision", "division_id"))
        Choose(screen, "cboDivision", "DIV2")
        Invoke(Member(screen, "obj_department"), "OnDropDown", EventArgs.Empty)
        Assert.Equal({"0", "DEP2"}, Listed(screen, "obj_department", "department_id"))
        Choose(screen, "obj_department", "DEP2")
        Invoke(Member(screen, "cboUnit"), "OnDropDown", EventArgs.Empty)
        Assert.Equal({"0", "UNT2"}, Listed(screen, "cboUnit", "unit_id"))
        screen.Close()
    End Sub
End Class
