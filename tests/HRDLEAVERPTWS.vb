Imports Xunit

''' <summary>030_HRDLEAVERPTWS: the leave reports (summary and per leave type).</summary>
Public Class HRDLEAVERPTWS
    Private Shared Function Rows(ByVal program As String, ByVal nik As String) As ArrayList
        Dim screen As Form = Open(program)
        ' The year is set through Text rather than SelectedItem.
        CType(Member(screen, "obj_tahun"), ComboBox).Text = "2024"
        ' Ticking the category box and choosing NIK with the given value narrows the report to
        ' that one employee.
        CType(Member(screen, "chk_category"), CheckBox).Checked = True
        CType(Member(screen, "obj_category"), ComboBox).SelectedItem = "NIK"
        CType(Member(screen, "txt_category"), TextBox).Text = nik
        ' RetrieveReport is invoked directly, so no viewer is involved, and the rows stay in use
        ' after the screen is closed.
        Dim result As ArrayList = CType(Invoke(screen, "RetrieveReport"), ArrayList)
        screen.Close()
        Return result
    End Function

    <Fact>
    Public Sub SummaryShowsTheEmployeesRemainingLeaveOfTheYear()
        Dim result As ArrayList = Rows("uiRptEmployeeLeave", "2015.001")
        Assert.Equal(1, result.Count)
        Assert.Equal(12, CInt(CallByName(result(0), "total_leave", CallType.Get)))
        ' Remaining leave must equal total minus used, so with 12 total and 4 used, sisa_cuti must
        ' be 8.
        Assert.Equal(CInt(CallByName(result(0), "total_leave", CallType.Get)) - CInt(CallByName(result(0), "cuti_pakai", CallType.Get)),
                     CInt(CallByName(result(0), "sisa_cuti", CallType.Get)))
    End Sub

    <Fact>
    Public Sub DetailShowsTheAnnualLeaveOfTheEmployee()
        Dim result As ArrayList = Rows("uiRptEmpLeavedetil", "2018.002")
        Assert.NotEmpty(result)
        ' Only the first row's leave name is checked.
        Assert.Equal("Cuti Tahunan", CStr(CallByName(result(0), "cuti_name", CallType.Get)))
    End Sub
End Class
