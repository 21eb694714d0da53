Imports Xunit

''' <summary>038_CALBETIA: uiMstEmployeepremi, the premium lines of an employee.</summary>
Public Class CALBETIA
    ''' <summary>
    ''' CType throws InvalidCastException when the named member is not a DataGridView, so a wrong
    ''' grid name fails here rather than later in the test.
    ''' </summary>
    Private Shared Function Grid(ByVal screen As Form, ByVal name As String) As DataGridView
        Return CType(Member(screen, name), DataGridView)
    End Function

    ''' <summary>Lists the employees and opens employee row i on the data tab, as a double-click does.</summary>
    Private Shared Function OpenRecord(ByVal i As Integer) As Form
        Dim screen As Form = Open("uiMstEmployeepremi")
        Click(screen, "tbtnLoad")
        ' The current cell is moved to column 1 of row i first, so the screen's current employee
        ' matches the row that the directly invoked double-click handler receives.
        Grid(screen, "DgvMstEmployee").CurrentCell = Grid(screen, "DgvMstEmployee").Item(1, i)
        Invoke(screen, "DgvMstEmployee_CellDoubleClick", Nothing, New DataGridViewCellEventArgs(1, i))
        ' Processing pending window messages lets the data tab finish filling before the caller
        ' reads its controls.
        Application.DoEvents()
        Return screen
    End Function

    ''' <summary>Adds a line (Add Row) with these values and makes it the current row.</summary>
    Private Shared Sub AddLine(ByVal screen As Form, ByVal tahun As String, ByVal bulan As String, ByVal item As String, ByVal amount As Decimal)
        Click(screen, "tbtnRowAdd")
        ' Add Row is expected to have made its new row the binding manager's current row, so the
        ' values below land on that row and not on an existing line.
        Dim rows As DataTable = CType(Member(screen, "tbl_MstItempajak"), DataTable)
        Dim row As DataRowView = CType(screen.BindingContext(rows).Current, DataRowView)
        row("tahun") = tahun
        row("bulan") = bulan
        row("item") = item
        row("amount") = amount
        ' EndCurrentEdit commits the edits made through the DataRowView into the table; without it
        ' the save could still see the row mid-edit.
        screen.BindingContext(rows).EndCurrentEdit()
        Dim dgv As DataGridView = Grid(screen, "DgvMstItemPajak")
        ' The added row is assumed to be the table's last row, so its grid row index is Count - 1.
        dgv.CurrentCell = dgv.Rows(rows.Rows.Count - 1).Cells("item")
    End Sub

    <Fact>
    Public Sub PremiListsEmployeesAndOpensOneWithItsLines()
        ' Row 0 of the loaded list is expected to be employee E0001, the id the other tests query
        ' with.
        Dim screen As Form = OpenRecord(0)
        Assert.Equal("Budi Santoso", CType(Member(screen, "obj_Employee_name"), TextBox).Text)
        Assert.Equal("Personalia", CType(Member(screen, "obj_Department_name"), TextBox).Text)
        Dim lines As DataGridView = Grid(screen, "DgvMstItemPajak")
        Assert.Equal("Premi Hadir", lines.Rows(0).Cells("item").Value)
        Assert.Equal(200000D, CDec(lines.Rows(0).Cells("amount").Value))
        screen.Close()
    End Sub

    <Fact>
    Public Sub PremiLineIsSavedForAnOpenPayrollMonthAndItsItemChanged()
        Dim screen As Form = OpenRecord(0)
        ' February 2024 is used as the open payroll month; the refused-save test uses January
        ' (posted) and May (no payroll).
        AddLine(screen, "2024", "2", "Premi Shift", 50000)
        Answer()
        Click(screen, "tbtnSave")
        ' Joining every message requires "Data Saved" to be the only one shown for this save.
        Assert.Equal("Data Saved", String.Join("|", Messages))
        Dim saved As DataTable = Query("SELECT amount, itempajak_createby FROM master_itempajak WHERE employee_id = ? AND tahun = '2024' AND bulan = '2' AND item = 'Premi Shift'", "E0001")
        Assert.Equal(50000D, CDec(saved.Rows(0)("amount")))
        Assert.Equal("admin", saved.Rows(0)("itempajak_createby").ToString)
        Dim rows As DataTable = CType(Member(screen, "tbl_MstItempajak"), DataTable)
        ' Renaming the saved line's item before a second save checks that the save updates the
        ' existing row; the IN query below then finds only "Premi Malam", not both names.
        rows.Rows(rows.Rows.Count - 1)("item") = "Premi Malam"
        Answer()
        Click(screen, "tbtnSave")
        saved = Query("SELECT item FROM master_itempajak WHERE employee_id = ? AND tahun = '2024' AND bulan = '2' AND item IN ('Premi Shift', 'Premi Malam')", "E0001")
        Assert.Equal("Premi Malam", String.Join("|", saved.Rows.Cast(Of DataRow).Select(Function(r) r("item"))))
        screen.Close()
    End Sub

    <Fact>
    Public Sub PremiSaveIsRefusedForPostedMissingPayrollOrNoMonth()
        Dim screen As Form = OpenRecord(0)
        AddLine(screen, "2024", "1", "Premi Lembur", 30000)
        Answer()
        Click(screen, "tbtnSave")
        ' Single requires exactly one message for this save: the posted-month refusal.
        Assert.Equal("Data sudah Posting", Messages.Single)
        Dim rows As DataTable = CType(Member(screen, "tbl_MstItempajak"), DataTable)
        rows.Rows(rows.Rows.Count - 1)("bulan") = "5"
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data payroll tidak ada !!", Messages.Single)
        rows.Rows(rows.Rows.Count - 1)("bulan") = ""
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Bulan harus diisi", Messages.Single)
        ' None of the three refused saves may leave a "Premi Lembur" row in the table.
        Assert.Equal(0, Query("SELECT * FROM master_itempajak WHERE item = 'Premi Lembur'").Rows.Count)
        screen.Close()
    End Sub

    <Fact>
    Public Sub NewLineOfAPickedEmployeeIsSaved()
        Dim screen As Form = Open("uiMstEmployeepremi")
        Click(screen, "tbtnLoad")
        ' The employee picked by code 2018.002 is expected to be E0002, the id the save is checked
        ' against below.
        RALNETRO.ClickPicking(screen, "tbtnNew", "2018.002")
        Assert.Equal("Siti Rahayu", CType(Member(screen, "obj_Employee_name"), TextBox).Text)
        AddLine(screen, "2024", "2", "Premi Transport", 25000)
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", String.Join("|", Messages))
        Assert.Equal(25000D, CDec(Query("SELECT amount FROM master_itempajak WHERE employee_id = ? AND item = 'Premi Transport'", "E0002").Rows(0)(0)))
        screen.Close()
    End Sub

    <Fact>
    Public Sub FirstPrevNextLastOpenTheirEmployeeAndAskToSaveChanges()
        ' The added line, amount 1, is the unsaved change that each navigation is expected to ask
        ' about.
        RALNETRO.Navigates(OpenRecord(0), Sub(s) AddLine(s, "2024", "2", "Premi Malam", 1))
    End Sub

    <Fact>
    Public Sub PrintPreviewsTheLinesOfTheSelectedEmployee()
        Dim screen As Form = Open("uiMstEmployeepremi")
        Click(screen, "tbtnLoad")
        Dim shown As DataTable = RALNETRO.Printed(screen, "E0001")
        ' The preview must hold as many rows as the table has for E0001, not just one line.
        Assert.Equal(Query("SELECT * FROM master_itempajak WHERE employee_id = ?", "E0001").Rows.Count, shown.Rows.Count)
        Assert.Contains(shown.Rows.Cast(Of DataRow), Function(r) CStr(r("item")) = "Premi Hadir")
        screen.Close()
    End Sub
End Class
