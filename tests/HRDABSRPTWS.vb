Imports Xunit

''' <summary>029_HRDABSRPTWS: uiRptAbsensi and uiRptAbsensiByCriteria, the attendance reports.</summary>
Public Class HRDABSRPTWS
    ''' <summary>Picks the date range, clicks Load; the rows the viewer was given.</summary>
    Private Shared Function Load(ByVal screen As Form, ByVal day_from As Integer, ByVal day_to As Integer) As ArrayList
        ' Both pickers get dates in March 2024, so day_from and day_to are days of that month. For
        ' example, Load(screen, 4, 5) picks 2024-03-04 to 2024-03-05, and a day the month lacks
        ' makes the Date constructor throw.
        CType(Member(screen, "obj_datefrom"), DateTimePicker).Value = New Date(2024, 3, day_from)
        CType(Member(screen, "obj_dateto"), DateTimePicker).Value = New Date(2024, 3, day_to)
        ' Load is clicked only after both dates are set, so the report is built from the range
        ' just picked.
        Click(screen, "tbtnLoad")
        ' The first data source's value is cast to ArrayList, so the test checks exactly the rows
        ' the viewer was given, and any other collection type fails the cast.
        Return CType(Member(screen, "ReportViewer1").LocalReport.DataSources(0).Value, ArrayList)
    End Function

    Private Shared Function Parameter(ByVal screen As Form, ByVal name As String) As String
        Dim parameters As IEnumerable(Of Object) = Member(Member(screen, "ReportViewer1").LocalReport, "Parameters")
        ' Last picks the final parameter with that name, so a later duplicate wins over an earlier
        ' one, and a name with no match throws InvalidOperationException.
        Return CStr(Member(parameters.Last(Function(p) CStr(Member(p, "Name")) = name), "Value"))
    End Function

    Private Shared Sub Choose(ByVal screen As Form, ByVal combo As String, ByVal value As String)
        CType(Member(screen, combo), ComboBox).SelectedValue = value
    End Sub

    Private Shared Function Listed(ByVal screen As Form, ByVal combo As String, ByVal column As String) As IEnumerable(Of String)
        ' Values are trimmed, so padded ids in the table compare equal to the plain ids in the
        ' assertions.
        Return From r As DataRow In CType(CType(Member(screen, combo), ComboBox).DataSource, DataTable).Rows Select CStr(r(column)).Trim
    End Function

    <Fact>
    Public Sub AbsensiShowsTheRangesAbsencesWithShiftAndLateness()
        Dim screen As Form = Open("uiRptAbsensi")
        Dim rows As ArrayList = Load(screen, 4, 5)
        Assert.Equal(4, rows.Count)
        ' The one row whose shift start equals its shift end is taken as the day off. Single fails
        ' on zero or several such rows.
        Dim day_off = rows.Cast(Of Object).Single(Function(r) CStr(r.shift_in) = CStr(r.shift_out))
        Assert.Equal({"0", "Hadir"}, {CStr(day_off.terlambat), CStr(day_off.status_absen)})
        ' Exactly one row in the two days may have a positive terlambat, and it must be the 5th,
        ' with 25 and a 07:00:00 shift start.
        Dim late = rows.Cast(Of Object).Single(Function(r) r.terlambat > 0)
        Assert.Equal(New Date(2024, 3, 5), CDate(late.tgl_absen))
        Assert.Equal(25, CInt(late.terlambat))
        Assert.Equal("07:00:00", CStr(late.shift_in))
        ' The period text shows both picker dates as dd-MM-yyyy, so day 4 of the range reads
        ' 04-03-2024.
        Assert.Equal("Periode : 04-03-2024 s/d 05-03-2024", Parameter(screen, "periode"))
        screen.Close()
    End Sub

    <Fact>
    Public Sub ByCriteriaFiltersByDepartmentOrNikOverDaysPastTheTwelfth()
        Dim screen As Form = Open("uiRptAbsensiByCriteria")
        ' With no division, department or NIK chosen, days 1 to 13 give six rows and the
        ' department parameter reads All Employee.
        Assert.Equal(6, Load(screen, 1, 13).Count)
        Assert.Equal("All Employee", Parameter(screen, "department"))
        Choose(screen, "obj_division", "DIV2")
        Choose(screen, "obj_department", "DEP2")
        Dim rows As ArrayList = Load(screen, 1, 13)
        Assert.Equal(3, rows.Count)
        Assert.All(rows.Cast(Of Object), Sub(r) Assert.Equal("Pajak", CStr(r.unit_name)))
        ' Department goes back to "0" while DIV2 stays, and the count stays 3, so the division
        ' alone limits the rows as much as DIV2 with DEP2 did.
        Choose(screen, "obj_department", "0")
        Assert.Equal(3, Load(screen, 1, 13).Count)
        Choose(screen, "obj_division", "0")
        Choose(screen, "obj_department", "0")
        ' With both combos reset, only the NIK text filters, and two days give two rows for the
        ' same employee.
        CType(Member(screen, "obj_nik"), TextBox).Text = "2015.001"
        rows = Load(screen, 5, 6)
        Assert.Equal({"Budi Santoso", "Budi Santoso"}, From r In rows.Cast(Of Object) Select CStr(r.employee_name))
        screen.Close()
    End Sub

    <Fact>
    Public Sub ByCriteriaListsNarrowDownTheChosenDivisionAndDepartment()
        Dim screen As Form = Open("uiRptAbsensiByCriteria")
        Choose(screen, "obj_division", "DIV1")
        ' The DropDown handler is called directly with a null sender to refill the department list
        ' for DIV1, which must then hold only the "0" entry and DEP1.
        Invoke(screen, "cboDepartment_DropDown", Nothing, EventArgs.Empty)
        Assert.Equal({"0", "DEP1"}, Listed(screen, "obj_department", "department_id"))
        Choose(screen, "obj_department", "DEP1")
        ' The unit list is refilled the same way, narrowed to the chosen DEP1.
        Invoke(screen, "cboUnit_DropDown", Nothing, EventArgs.Empty)
        Assert.Equal({"0", "UNT1"}, Listed(screen, "obj_unit", "unit_id"))
        screen.Close()
    End Sub
End Class
