Imports System.Reflection
Imports Xunit

''' <summary>016_PAY01HR and 037_PAY01HRALL: payroll periods, posting, unposting, closing, posting a month.</summary>
Public Class PAY01HR
    ''' <summary>
    ''' Tree returns the DgvMstProject C1FlexGrid, the tree that the posting, unposting and closing
    ''' screens fill with periods, departments and employees.
    ''' </summary>
    Private Shared Function Tree(ByVal screen As Form) As C1.Win.C1FlexGrid.C1FlexGrid
        Return CType(Member(screen, "DgvMstProject"), C1.Win.C1FlexGrid.C1FlexGrid)
    End Function

    ''' <summary>Clicks the button in column col of the tree row whose columns hold the values (column -> value).</summary>
    Private Shared Sub ClickNode(ByVal screen As Form, ByVal col As Integer, ByVal ParamArray match() As Object)
        ' The search starts at row 1, so row 0 is never matched.
        Dim grid As C1.Win.C1FlexGrid.C1FlexGrid = Tree(screen)
        For r As Integer = 1 To grid.Rows.Count - 1
            Dim hit As Boolean = True
            ' match holds pairs: a column index, then the text expected there after Trim, and
            ' every pair must hold for the row to be hit. For example, ClickNode(screen, 6, 3,
            ' "DEP1", 7, "2024", 8, "12") clicks column 6 of the row with DEP1 in column 3, 2024
            ' in column 7 and 12 in column 8.
            For i As Integer = 0 To match.Length - 1 Step 2
                hit = hit AndAlso Convert.ToString(grid.Item(r, CInt(match(i)))).Trim() = CStr(match(i + 1))
            Next
            If hit Then
                ' RowColEventArgs is built through reflection with BindingFlags.NonPublic and the
                ' arguments row r and column col, the cell the button click reports.
                Dim args As Object = Activator.CreateInstance(GetType(C1.Win.C1FlexGrid.RowColEventArgs), BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, New Object() {r, col}, Nothing)
                Invoke(screen, "DgvMstProject_CellButtonClick", grid, args)
                Return
            End If
        Next
        ' When no row matches, the test fails here, not at a later assertion.
        Throw New Exception("no tree row")
    End Sub

    Private Shared Function Posted(ByVal year As String, ByVal month As String, ByVal dept As String) As Boolean
        ' The value is read from the first matching row. If the period and department have no row,
        ' Rows(0) throws.
        Return CBool(Query("SELECT isposted FROM trn_payroll WHERE payroll_year = ? AND payroll_month = ? AND department_id = ?", year, month, dept).Rows(0)(0))
    End Function

    <Fact>
    Public Sub NewPeriodGetsALinePerDepartmentAndIsSaved()
        Dim screen As Form = Open("uiTrnPayroll")
        Click(screen, "tbtnLoad")
        ' The period list loaded into tbl_TrnPayroll must include the existing period 2024/12
        ' before the new one is made.
        Assert.Contains(CType(Member(screen, "tbl_TrnPayroll"), DataTable).Rows.Cast(Of DataRow), Function(r) r("payroll_year").ToString = "2024" AndAlso r("payroll_month").ToString = "12")
        Click(screen, "tbtnNew")
        Enter(screen, "obj_Year", Sub(c) c.Text = "2026")
        ' The month is set through SelectedValue, so "5" is a value of the combo's data source,
        ' not its display text.
        Enter(screen, "obj_Month", Sub(c) CType(c, ComboBox).SelectedValue = "5")
        Enter(screen, "obj_generate", Sub(c) CType(c, Button).PerformClick())
        ' Answer comes after the generate click and before the save, whose message "Data Saved"
        ' must then be the only entry in Messages.
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Single)
        ' The lines of the new period are read in department order. They are compared with every
        ' department that is not disabled, where a NULL flag counts as enabled through coalesce.
        Dim rows As DataTable = Query("SELECT payroll_id, department_id FROM trn_payroll WHERE payroll_year = '2026' AND payroll_month = '5' ORDER BY department_id")
        Dim departments = Query("SELECT department_id FROM master_department WHERE NOT coalesce(department_isdisabled, false) ORDER BY department_id").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString.Trim)
        Assert.Equal(departments.ToArray, rows.Rows.Cast(Of DataRow).Select(Function(r) r("department_id").ToString.Trim).ToArray)
        Assert.Equal(2026051000L, CLng(rows.Rows(0)("payroll_id")))
        screen.Close()
    End Sub

    <Fact>
    Public Sub PostingADepartmentStoresItsEmployeesAmounts()
        Dim screen As Form = Open("uiTrnPayrollPosting")
        Click(screen, "tbtnLoad")
        Answer()
        ' Column 6 of the DEP1 node for 2024/12 posts that department. It must report one message,
        ' set isposted, and store 5000000 for component 1 of E0001.
        ClickNode(screen, 6, 3, "DEP1", 7, "2024", 8, "12")
        Assert.Equal("Payroll has been POSTING", Messages.Single)
        Assert.True(Posted("2024", "12", "DEP1"))
        Assert.Equal(5000000D, CDec(Query("SELECT payrollposting_amount FROM trn_payrollposting WHERE payroll_year = '2024' AND payroll_month = '12' AND employee_id = 'E0001' AND component_id = 1").Rows(0)(0)))
        Answer()
        ' Column 0 of the same node opens it instead. It shows no message, and the department's
        ' employees appear as rows with their id in column 10.
        ClickNode(screen, 0, 3, "DEP1", 7, "2024", 8, "12")
        Assert.Empty(Messages)
        Dim row As Integer = ClickRow(screen, "E0001")
        Assert.Equal("E0001", Tree(screen).Item(row, 10).ToString.Trim)
        ' Each component's amount stands in the column captioned with its name.
        Dim col As Integer = Enumerable.Range(12, Tree(screen).Cols.Count - 12).Single(Function(c) Tree(screen).Cols(c).Caption = "Gaji Pokok")
        Assert.Equal(5000000D, CDec(Tree(screen).Item(row, col)))
        screen.Close()
    End Sub

    ''' <summary>
    ''' ClickRow returns the first grid row whose column 10 holds the employee. It returns 0 when
    ''' none does, and the following assertion on row 0 then fails.
    ''' </summary>
    Private Shared Function ClickRow(ByVal screen As Form, ByVal employee As String) As Integer
        Dim grid As C1.Win.C1FlexGrid.C1FlexGrid = Tree(screen)
        For r As Integer = 1 To grid.Rows.Count - 1
            If Convert.ToString(grid.Item(r, 10)).Trim = employee Then Return r
        Next
        Return 0
    End Function

    <Fact>
    Public Sub UnpostingAPostedDepartmentUndoesIt()
        Dim screen As Form = Open("uiTrnPayrollUnposting")
        Click(screen, "tbtnLoad")
        Answer()
        ' Unposting DEP2 for 2025/1 must clear isposted and leave no trn_payrollposting rows for
        ' that department and month.
        ClickNode(screen, 6, 3, "DEP2", 7, "2025", 8, "1")
        Assert.Equal("Payroll has been UNPOSTING", Messages.Single)
        Assert.False(Posted("2025", "1", "DEP2"))
        Assert.Equal(0L, CLng(Query("SELECT count(*) FROM trn_payrollposting WHERE payroll_year = '2025' AND payroll_month = '1' AND department_id = 'DEP2'").Rows(0)(0)))
        screen.Close()
    End Sub

    <Fact>
    Public Sub ClosingAMonthMarksItClosed()
        Dim screen As Form = Open("uiTrnPayrollClosing")
        Click(screen, "tbtnLoad")
        Answer()
        ' The closing tree has another layout than the posting tree. Month is in column 2, year in
        ' column 3, and the button in column 5. This call closes June 2023.
        ClickNode(screen, 5, 2, "6", 3, "2023")
        Assert.True(CBool(Query("SELECT payrollclosing_isclosed FROM trn_payrollclosing WHERE payrollclosing_year = '2023' AND payrollclosing_month = '6'").Rows(0)(0)))
        screen.Close()
    End Sub

    <Fact>
    Public Sub PostingAllPostsEveryEmployeeAfterAClosedMonthOnly()
        Dim screen As Form = Open("uiTrnPayrollPostingAll")
        CType(Member(screen, "obj_Year"), ComboBox).Text = "2025"
        CType(Member(screen, "obj_Month"), ComboBox).SelectedValue = "3"
        Answer()
        Invoke(screen, "obj_generate_Click", Nothing, EventArgs.Empty)
        ' Month 3 of 2025 is refused with a message containing "belum Closing", and nothing is
        ' posted for it. Month 2 is then posted in the next step.
        Assert.Contains(Messages, Function(m) m.Contains("belum Closing"))
        Assert.Equal(0L, CLng(Query("SELECT count(*) FROM trn_payrollposting WHERE payroll_year = '2025' AND payroll_month = '3'").Rows(0)(0)))
        CType(Member(screen, "obj_Month"), ComboBox).SelectedValue = "2"
        Answer()
        Invoke(screen, "obj_generate_Click", Nothing, EventArgs.Empty)
        ' Messages.Last is used because posting the month may raise more than one message. The
        ' final one reports the posting.
        Assert.Equal("Payroll has been Posting", Messages.Last)
        Assert.Equal(5000000D, CDec(Query("SELECT payrollposting_amount FROM trn_payrollposting WHERE payroll_year = '2025' AND payroll_month = '2' AND employee_id = 'E0001' AND component_id = 1").Rows(0)(0)))
        Answer()
        Invoke(screen, "obj_generate_Click", Nothing, EventArgs.Empty)
        ' A second generate for the already posted month 2 is refused. Messages.First is compared
        ' after Trim.
        Assert.Equal("Data sudah Posting", Messages.First.Trim)
        screen.Close()
    End Sub

    ''' <summary>Loads the periods and opens year/month from the list by double-click.</summary>
    Private Shared Function OpenPeriod(ByVal year As String, ByVal month As String) As Form
        Dim screen As Form = Open("uiTrnPayroll")
        Click(screen, "tbtnLoad")
        Dim list As DataGridView = EMP01HR.Grid(screen, "DgvTrnPayroll")
        ' First throws if the list has no row for that year and month. The row's Index is the grid
        ' row passed to the double-click handler.
        Dim i As Integer = (From r As DataGridViewRow In list.Rows Where CStr(r.Cells("payroll_year").Value) = year AndAlso CStr(r.Cells("payroll_month").Value) = month).First.Index
        ' CurrentCell is set before the handler runs, so the grid's current row agrees with the
        ' row index in the event arguments.
        list.CurrentCell = list.Item(1, i)
        Invoke(screen, "DgvMstEmployee_CellDoubleClick", list, New DataGridViewCellEventArgs(1, i))
        Return screen
    End Function

    ''' <summary>Moves with the toolbar button; the screen then shows the list row at index: its month, year and lines.</summary>
    Private Shared Sub Move(ByVal screen As Form, ByVal button As String, ByVal index As Integer)
        Click(screen, button)
        Dim row As DataGridViewRow = EMP01HR.Grid(screen, "DgvTrnPayroll").CurrentRow
        ' After the button, the current list row must be the expected index. The year and month
        ' controls and every detail line must show that row's period.
        Assert.Equal(index, row.Index)
        Assert.Equal(CStr(row.Cells("payroll_year").Value), CType(Member(screen, "obj_Year"), ComboBox).Text)
        Assert.Equal(CStr(row.Cells("payroll_month").Value), CStr(CType(Member(screen, "obj_Month"), ComboBox).SelectedValue))
        Assert.All(CType(Member(screen, "tbl_TrnPayrollDetil"), DataTable).Rows.Cast(Of DataRow), Sub(r) Assert.Equal(CStr(row.Cells("payroll_month").Value), CStr(r("payroll_month"))))
    End Sub

    <Fact>
    Public Sub PeriodsAreOpenedDeletedAndBrowsed()
        Dim screen As Form = OpenPeriod("2022", "11")
        ' Period 2022/11 opens with lines for DEP1 and DEP2, in that order, after trimming the
        ' department ids.
        Assert.Equal({"DEP1", "DEP2"}, From r As DataRow In CType(Member(screen, "tbl_TrnPayrollDetil"), DataTable).Rows Select CStr(r("department_id")).Trim)
        ' Yes answers the confirmation of the delete that follows, after which the period has no
        ' rows left in trn_payroll.
        Answer(DialogResult.Yes)
        Click(screen, "tbtnDel")
        Assert.Equal(0, Query("SELECT * FROM trn_payroll WHERE payroll_year = '2022' AND payroll_month = '11'").Rows.Count)
        ' The browse checks run on the list that remains after the delete. They need at least two
        ' rows for the Prev and Next steps.
        Dim count As Integer = EMP01HR.Grid(screen, "DgvTrnPayroll").Rows.Count
        Move(screen, "tbtnLast", count - 1)
        Move(screen, "tbtnPrev", count - 2)
        Move(screen, "tbtnFirst", 0)
        Move(screen, "tbtnNext", 1)
        screen.Close()
    End Sub

    <Fact>
    Public Sub LinesAreAddedOnceRemovedAndSaved()
        Dim screen As Form = OpenPeriod("2022", "12")
        Dim detil As DataGridView = EMP01HR.Grid(screen, "DgvTrnPayrollDetil")
        ' Selecting the detail grid first makes the row add act on it. OnDialogs then picks E0001
        ' in the employee dialog the add opens.
        Enter(screen, "DgvTrnPayrollDetil", Sub(c) c.Select())
        EMP01HR.OnDialogs(EMP01HR.Pick("DgvEmployee", "employee_id", "E0001"))
        Click(screen, "tbtnRowAdd")
        ' The DEP2 line becomes current, so Row Del removes that line rather than the employee
        ' line just added.
        detil.CurrentCell = detil.Item("department_name", (From r As DataGridViewRow In detil.Rows Where CStr(r.Cells("department_id").Value).Trim = "DEP2").First.Index)
        Click(screen, "tbtnRowDel")
        ' The duplicate check passes over the line just removed.
        EMP01HR.OnDialogs(EMP01HR.Pick("DgvEmployee", "employee_id", "E0001"))
        Answer()
        Click(screen, "tbtnRowAdd")
        ' Adding E0001 a second time is refused with the duplicate message. Only the first E0001
        ' line stays.
        Assert.Contains("Sudah ada di Periode tersebut", Messages.Single)
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Single)
        ' coalesce shows department_id, or employee_id where a line has no department. The period
        ' must end with DEP1 and E0001 only, so DEP2 is gone.
        Assert.Equal({"DEP1", "E0001"}, From r As DataRow In Query("SELECT coalesce(department_id, employee_id) FROM trn_payroll WHERE payroll_year = '2022' AND payroll_month = '12' ORDER BY 1").Rows Select CStr(r(0)).Trim)
        screen.Close()
    End Sub

    <Fact>
    Public Sub APeriodWhoseMonthAloneChangedIsSaved()
        Dim screen As Form = OpenPeriod("2024", "1")
        ' Only the month of period 2024/1 is changed, to 3. The save must still succeed with a
        ' single "Data Saved" message.
        Enter(screen, "obj_Month", Sub(c) CType(c, ComboBox).SelectedValue = "3")
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Single)
        screen.Close()
    End Sub

    <Fact>
    Public Sub EachLoadShowsEveryPeriodOnce()
        Dim screen As Form = Open("uiTrnPayrollPosting")
        Answer()
        Click(screen, "tbtnLoad")
        Dim nodes As Integer = Tree(screen).Rows.Count
        ' A second load must give the same number of tree rows, so it replaces the nodes instead
        ' of adding to them.
        Click(screen, "tbtnLoad")
        Assert.Equal(nodes, Tree(screen).Rows.Count)
        screen.Close()
    End Sub

    ''' <summary>Every period is a month node, also with more periods in a year than the page setting (10) counts.</summary>
    <Theory>
    <InlineData("uiTrnPayrollClosing")>
    <InlineData("uiTrnPayrollPosting")>
    Public Sub EveryPeriodIsAMonthNodeThoughThereAreMoreThanAPage(ByVal program As String)
        ' This adds 11 periods of 2027 for DEP1, months 1 through 11, which is more than the page
        ' setting of 10.
        Query("INSERT INTO trn_payroll (payroll_year, payroll_month, department_id) SELECT '2027', m::text, 'DEP1' FROM generate_series(1, 11) m RETURNING 1")
        Try
            Dim screen As Form = Open(program)
            Answer()
            Click(screen, "tbtnLoad")
            Dim grid As C1.Win.C1FlexGrid.C1FlexGrid = Tree(screen)
            ' A row counts as a month node when column 2 is not blank. The count must equal the
            ' number of distinct year and month pairs in trn_payroll.
            Dim months As Integer = Enumerable.Range(1, grid.Rows.Count - 1).Count(Function(r) Convert.ToString(grid.Item(r, 2)).Trim <> "")
            Assert.Equal(Query("SELECT DISTINCT payroll_year, payroll_month FROM trn_payroll").Rows.Count, months)
            screen.Close()
        Finally
            ' The 2027 rows are removed in Finally, so later tests see the original data even when
            ' an assertion fails.
            Query("DELETE FROM trn_payroll WHERE payroll_year = '2027' RETURNING 1")
        End Try
    End Sub

    ''' <summary>Every department of a month, and every employee of an opened department, is a node, also with more of them than the page setting (10) counts.</summary>
    <Fact>
    Public Sub EveryDepartmentAndEmployeeIsANodeThoughThereAreMoreThanAPage()
        ' For 2027/1 this gives 11 department lines: D1 to D10 from generate_series, plus DEP1.
        Query("INSERT INTO trn_payroll (payroll_year, payroll_month, department_id) SELECT '2027', '1', 'D' || d FROM generate_series(1, 10) d UNION ALL SELECT '2027', '1', 'DEP1' RETURNING 1")
        ' Ten more employees, X1 to X10, go into DEP1, so the opened department has more employees
        ' than the page setting.
        Query("INSERT INTO master_employee (employee_id, employee_name, department_id) SELECT 'X' || e, 'Extra ' || e, 'DEP1' FROM generate_series(1, 10) e RETURNING 1")
        Try
            Dim screen As Form = Open("uiTrnPayrollPosting")
            Answer()
            Click(screen, "tbtnLoad")
            Dim grid As C1.Win.C1FlexGrid.C1FlexGrid = Tree(screen)
            ' The count is of rows with 2027 in column 7 and a department in column 3. It must be
            ' exactly 11.
            Assert.Equal(11, Enumerable.Range(1, grid.Rows.Count - 1).Count(Function(r) Convert.ToString(grid.Item(r, 7)).Trim = "2027" AndAlso Convert.ToString(grid.Item(r, 3)).Trim <> ""))
            Answer()
            ClickNode(screen, 0, 3, "DEP1", 7, "2027", 8, "1")
            ' After DEP1 of 2027/1 is opened, each non-deleted DEP1 employee must appear as a row
            ' with a non-blank column 10. A NULL deleted flag counts as not deleted.
            Assert.Equal(Query("SELECT employee_id FROM master_employee WHERE department_id = 'DEP1' AND NOT coalesce(employee_deleted, false)").Rows.Count, Enumerable.Range(1, grid.Rows.Count - 1).Count(Function(r) Convert.ToString(grid.Item(r, 10)).Trim <> ""))
            screen.Close()
        Finally
            Query("DELETE FROM trn_payroll WHERE payroll_year = '2027' RETURNING 1")
            ' Both the added periods and the X employees are deleted, even when an assertion above
            ' fails.
            Query("DELETE FROM master_employee WHERE employee_id LIKE 'X%' RETURNING 1")
        End Try
    End Sub

    <Fact>
    Public Sub DeleteRightAfterSavingANewPeriodDeletesIt()
        ' The rows of all other periods are counted first. Equal counts at the end show the delete
        ' removed only the period just saved.
        Dim others As Integer = Query("SELECT * FROM trn_payroll WHERE NOT (payroll_year = '2026' AND payroll_month = '3')").Rows.Count
        Dim screen As Form = Open("uiTrnPayroll")
        Click(screen, "tbtnLoad")
        Click(screen, "tbtnNew")
        Enter(screen, "obj_Year", Sub(c) c.Text = "2026")
        Enter(screen, "obj_Month", Sub(c) CType(c, ComboBox).SelectedValue = "3")
        Enter(screen, "obj_generate", Sub(c) CType(c, Button).PerformClick())
        ' Two replies are prepared for the messages of the save and delete steps, the Yes for the
        ' delete confirmation.
        Answer(DialogResult.OK, DialogResult.Yes)
        Click(screen, "tbtnSave")
        Click(screen, "tbtnDel")
        Assert.Equal(0, Query("SELECT * FROM trn_payroll WHERE payroll_year = '2026' AND payroll_month = '3'").Rows.Count)
        Assert.Equal(others, Query("SELECT * FROM trn_payroll WHERE NOT (payroll_year = '2026' AND payroll_month = '3')").Rows.Count)
        screen.Close()
    End Sub

    <Fact>
    Public Sub LoadWithAMonthRowCurrentListsThePeriodsAgain()
        Dim screen As Form = Open("uiTrnPayrollClosing")
        Answer()
        Click(screen, "tbtnLoad")
        Dim nodes As Integer = Tree(screen).Rows.Count
        ' The last tree row is made current before reloading. The reload must show no message and
        ' rebuild the same number of rows.
        Tree(screen).Row = nodes - 1
        Answer()
        Click(screen, "tbtnLoad")
        Assert.Empty(Messages)
        Assert.Equal(nodes, Tree(screen).Rows.Count)
        screen.Close()
    End Sub
End Class
