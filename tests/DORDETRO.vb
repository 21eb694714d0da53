Imports Xunit

''' <summary>001_DORDETRO: attendance and overtime by finger id, attendance uploads.</summary>
Public Class DORDETRO
    Private Shared Function Grid(ByVal screen As Form, ByVal name As String) As DataGridView
        Return CType(Member(screen, name), DataGridView)
    End Function

    ''' <summary>Makes the list row of the employee current and opens it on the data tab.</summary>
    Private Shared Sub OpenEmployee(ByVal screen As Form, ByVal id As String)
        Dim list As DataGridView = Grid(screen, "DgvMstEmployee")
        Dim row As DataGridViewRow = list.Rows.Cast(Of DataGridViewRow).First(Function(r) Trim(CStr(r.Cells("employee_id").Value)) = id)
        list.CurrentCell = list.Item(1, row.Index)
        CType(Member(screen, "ftabMain"), TabControl).SelectedIndex = 1
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub AbsenceListShowsEmployeesWithAttendanceInTheMonth()
        Dim screen As Form = Open("uiTrnAbsence")
        Click(screen, "tbtnLoad")
        Dim ids = Grid(screen, "DgvMstEmployee").Rows.Cast(Of DataGridViewRow).Select(Function(r) Trim(CStr(r.Cells("employee_id").Value))).ToList()
        Assert.Contains("E0001", ids)
        Assert.Contains("E0002", ids)
        screen.Close()
    End Sub

    <Fact>
    Public Sub AbsenceRowAddedToAnEmployeeIsSavedUnderHisFingerId()
        Dim screen As Form = Open("uiTrnAbsence")
        Click(screen, "tbtnLoad")
        OpenEmployee(screen, "E0002")
        Assert.Equal("Siti Rahayu", CType(Member(screen, "obj_Employee_name"), TextBox).Text)
        Assert.Equal("Finance", CType(Member(screen, "obj_division_name"), TextBox).Text)
        Dim before As Integer = Grid(screen, "DgvAbsence").Rows.Count
        Assert.True(before >= 3)
        Click(screen, "tbtnRowAdd")
        Dim added As DataRow = CType(Member(screen, "tbl_Absence"), DataTable).Select("", "", DataViewRowState.Added).Single
        added("absence_date") = New Date(Now.Year, Now.Month, 10)
        added("absence_code") = "S"
        added("absence_reason") = "flu"
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Single)
        Dim saved As DataTable = Query("SELECT * FROM transaction_absence WHERE absence_reason = 'flu'")
        Assert.Equal("1002", saved.Rows(0)("employee_fingerid").ToString)
        Assert.Equal(before + 1, Grid(screen, "DgvAbsence").Rows.Count)
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("All changes has been saved", Messages.Single)
        screen.Close()
    End Sub

    <Fact>
    Public Sub UploadStoresEachAttendanceLineOfTheFile()
        Dim file As String = IO.Path.GetTempFileName()
        IO.File.WriteAllLines(file, {"finger,name,date,in,out", "3001,Upload One,2024-02-01,08:00,17:00", "3001,Upload One,2024-02-02,08:05,17:00"})
        Dim screen As Form = Open("uiTrnAbsenceUpload")
        CType(Member(screen, "txtexcelPath"), TextBox).Text = file
        Answer()
        Invoke(screen, "btnUpload_Click", Nothing, EventArgs.Empty)
        Assert.Equal("2 data uploaded", Messages.Single)
        Assert.Equal(2L, CLng(Query("SELECT count(*) AS n FROM transaction_absence WHERE employee_fingerid = '3001'").Rows(0)("n")))
        screen.Close()
    End Sub
End Class
