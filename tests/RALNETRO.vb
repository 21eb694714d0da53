Imports Xunit

''' <summary>002_RALNETRO: uiMstEmployeeabsen (attendance) and uiMstEmployeeinsentif (incentive) month rows.</summary>
Public Class RALNETRO
    Private Shared Function OpenList(ByVal program As String) As Form
        Dim screen As Form = Open(program)
        Click(screen, "tbtnLoad")
        Return screen
    End Function

    Private Shared Function Grid(ByVal screen As Form, ByVal name As String) As DataGridView
        Return CType(Member(screen, name), DataGridView)
    End Function

    ''' <summary>Opens employee row i on the data tab, as a double-click does.</summary>
    Private Shared Sub OpenRecord(ByVal screen As Form, ByVal i As Integer)
        Grid(screen, "DgvMstEmployee").CurrentCell = Grid(screen, "DgvMstEmployee").Item(1, i)
        Invoke(screen, "DgvMstEmployee_CellDoubleClick", Nothing, New DataGridViewCellEventArgs(1, i))
        Application.DoEvents()
    End Sub

    ''' <summary>Adds a month row (Add Row) with these values and makes it the current row.</summary>
    Private Shared Sub AddMonth(ByVal screen As Form, ByVal table As String, ByVal tahun As String, ByVal bulan As String, ByVal column As String, ByVal value As Decimal)
        Click(screen, "tbtnRowAdd")
        Dim rows As DataTable = CType(Member(screen, table), DataTable)
        Dim row As DataRowView = CType(screen.BindingContext(rows).Current, DataRowView)
        row("tahun") = tahun
        row("bulan") = bulan
        row(column) = value
        screen.BindingContext(rows).EndCurrentEdit()
        Dim dgv As DataGridView = Grid(screen, "DgvMstabsen")
        dgv.CurrentCell = dgv.Rows(rows.Rows.Count - 1).Cells("tahun")
    End Sub

    <Fact>
    Public Sub AbsenListsEmployeesAndOpensOneWithItsMonths()
        Dim screen As Form = OpenList("uiMstEmployeeabsen")
        Dim employees As Integer = CInt(Query("SELECT count(*) AS n FROM master_employee").Rows(0)("n"))
        Assert.Equal(Math.Min(20, employees), Grid(screen, "DgvMstEmployee").Rows.Count)
        OpenRecord(screen, 0)
        Assert.Equal("Budi Santoso", CType(Member(screen, "obj_Employee_name"), TextBox).Text)
        Assert.Equal("Personalia", CType(Member(screen, "obj_Department_name"), TextBox).Text)
        Dim months As DataGridView = Grid(screen, "DgvMstabsen")
        Assert.Equal(21D, CDec(months.Rows(0).Cells("hdr").Value))
        screen.Close()
    End Sub

    <Fact>
    Public Sub AbsenMonthIsSavedForAnOpenPayrollMonth()
        Dim screen As Form = OpenList("uiMstEmployeeabsen")
        OpenRecord(screen, 0)
        AddMonth(screen, "tbl_MstAbsen", "2024", "2", "sakit", 2)
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", String.Join("|", Messages))
        Dim saved As DataTable = Query("SELECT sakit, absen_createby FROM master_absen WHERE employee_personalid = ? AND tahun = '2024' AND bulan = '2'", "E0001")
        Assert.Equal(2D, CDec(saved.Rows(0)("sakit")))
        Assert.Equal("admin", saved.Rows(0)("absen_createby").ToString)
        screen.Close()
    End Sub

    <Fact>
    Public Sub AbsenSaveIsRefusedForPostedOrMissingPayroll()
        Dim screen As Form = OpenList("uiMstEmployeeabsen")
        OpenRecord(screen, 0)
        AddMonth(screen, "tbl_MstAbsen", "2024", "1", "sakit", 3)
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data sudah Posting", Messages.Single.Trim)
        With CType(Member(screen, "tbl_MstAbsen"), DataTable) : .Rows(.Rows.Count - 1)("bulan") = "5" : End With
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data payroll tidak ada !!", Messages.Single.Trim)
        Assert.Equal(0, Query("SELECT * FROM master_absen WHERE tahun = '2024' AND bulan IN ('1', '5') AND sakit = 3").Rows.Count)
        screen.Close()
    End Sub

    <Fact>
    Public Sub InsentifMonthIsSavedForTheOpenedEmployee()
        Dim screen As Form = OpenList("uiMstEmployeeinsentif")
        OpenRecord(screen, 1)
        Assert.Equal("Siti Rahayu", CType(Member(screen, "obj_Employee_name"), TextBox).Text)
        AddMonth(screen, "tbl_Insentif", "2024", "2", "insentif", 75000)
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", String.Join("|", Messages))
        Assert.Equal(75000D, CDec(Query("SELECT insentif FROM master_insentif WHERE employee_id = ? AND tahun = '2024' AND bulan = '2'", "E0002").Rows(0)(0)))
        screen.Close()
    End Sub
End Class
