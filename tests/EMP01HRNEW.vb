Imports Xunit

''' <summary>024_EMP01HRNEW: uiMstEmployeeSalaryNew with 026's component and 021's bank pickers.</summary>
Public Class EMP01HRNEW
    ''' <summary>
    ''' The timer ticks through the message loop while a picker's ShowDialog blocks, and its handler
    ''' runs the queued actions.
    ''' </summary>
    Private Shared WithEvents DialogTimer As Timer
    ''' <summary>
    ''' First in, first out: actions must be queued in the order the pickers open.
    ''' </summary>
    Private Shared DialogActions As New Queue(Of Action(Of Form))

    Shared Sub New()
        ' Clearing is handed to DropAfterEachTest so that unused actions cannot drive a later
        ' test's picker.
        DropAfterEachTest(Sub() DialogActions.Clear())
    End Sub

    ''' <summary>The next picker dialogs shown are driven, in turn, by these actions.</summary>
    Private Shared Sub OnDialogs(ParamArray actions() As Action(Of Form))
        For Each a In actions : DialogActions.Enqueue(a) : Next
        ' The previous timer is passed in and the result stored back, which rewires the WithEvents
        ' handler.
        DialogTimer = OnThisThread(DialogTimer)
    End Sub

    Private Shared Sub DialogTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles DialogTimer.Tick
        ' OpenForms is copied because an action may close a form while it is being enumerated.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            ' Forms qualify by a name starting with dlgSelect_ and by being visible, not by being
            ' modal. Each one takes a single action per tick.
            If f.Name.StartsWith("dlgSelect_") AndAlso f.Visible AndAlso DialogActions.Count > 0 Then DialogActions.Dequeue()(f)
        Next
    End Sub

    ''' <summary>Loads the picker's list, ticks the row whose column holds value, presses OK.</summary>
    Private Shared Function Pick(ByVal grid As String, ByVal column As String, ByVal value As String) As Action(Of Form)
        ' Loads the list and clicks column 1 of the first row whose trimmed cell equals value,
        ' then presses OK with the button as sender. First throws if no row matches.
        Return Sub(dlg)
                   Invoke(dlg, "btn_Load_Click", Nothing, EventArgs.Empty)
                   Dim dgv As DataGridView = CType(Member(dlg, grid), DataGridView)
                   Dim i As Integer = (From r As DataGridViewRow In dgv.Rows Where CStr(r.Cells(column).Value).Trim = value).First.Index
                   Invoke(dlg, grid & "_CellClick", dgv, New DataGridViewCellEventArgs(1, i))
                   Invoke(dlg, "OK_Button_Click", Member(dlg, "OK_Button"), EventArgs.Empty)
               End Sub
    End Function

    Private Shared Function Grid(ByVal screen As Form, ByVal name As String) As DataGridView
        Return CType(Member(screen, name), DataGridView)
    End Function

    ''' <summary>Loads the list and opens row i on the data tab, as a double-click does.</summary>
    Private Shared Function OpenEmployee(ByVal i As Integer) As Form
        ' Row i is taken from the first loaded page, so it must be below 10.
        Dim screen As Form = Open("uiMstEmployeeSalaryNew")
        Click(screen, "tbtnLoad")
        Grid(screen, "DgvMstEmployee").CurrentCell = Grid(screen, "DgvMstEmployee").Item(1, i)
        ' The handler is called with Nothing as sender, so it works from the event's row and the
        ' current cell.
        Invoke(screen, "DgvMstEmployee_CellDoubleClick", Nothing, New DataGridViewCellEventArgs(1, i))
        Application.DoEvents()
        Return screen
    End Function

    Private Shared Function Count(ByVal table As String, ByVal employee As String) As Integer
        ' The table name is spliced into the SQL text, while the employee id is passed as a
        ' parameter.
        Return CInt(Query("SELECT count(*) AS n FROM " & table & " WHERE employee_id = ?", employee).Rows(0)("n"))
    End Function

    <Fact>
    Public Sub ListPagesAndSearchesByName()
        Dim screen As Form = Open("uiMstEmployeeSalaryNew")
        Click(screen, "tbtnLoad")
        Assert.Equal(10, Grid(screen, "DgvMstEmployee").Rows.Count)
        Click(screen, "bnMoveNextItem")
        ' The second page holds what is left after 10. For example, 14 employees leave 4 rows, so
        ' this assumes between 11 and 20 employees.
        Assert.Equal(CInt(Query("SELECT count(*) AS n FROM master_employee").Rows(0)("n")) - 10, Grid(screen, "DgvMstEmployee").Rows.Count)
        Click(screen, "tbtnQuery")
        CType(Member(screen, "chkCategories"), CheckBox).Checked = True
        CType(Member(screen, "cboCategories"), ComboBox).SelectedItem = "NAME"
        CType(Member(screen, "txtSearch"), TextBox).Text = "Lestari"
        ' Moving to the first page reloads with the name criteria. Single fails unless exactly one
        ' employee matches.
        Click(screen, "bnMoveFirstItem")
        Assert.Equal("Dewi Lestari", Grid(screen, "DgvMstEmployee").Rows.Cast(Of DataGridViewRow).Single.Cells("employee_name").Value)
        screen.Close()
    End Sub

    <Fact>
    Public Sub OpenedEmployeeShowsComponentsAndAccountsAndUnchangedSaveSaysSo()
        Dim screen As Form = OpenEmployee(0)
        Assert.Equal("E0001", CType(Member(screen, "obj_Employee_id"), TextBox).Text.Trim)
        Assert.Equal("PT SAMPLE", CType(Member(screen, "obj_company_name"), TextBox).Text)
        Assert.Equal(2, Grid(screen, "DgvMstEmployeesalary").Rows.Count)
        Assert.Equal("BCA", CStr(Grid(screen, "DgvMstEmployeeRekening").Rows(0).Cells("bank_id").Value).Trim)
        Answer()
        Click(screen, "tbtnSave")
        ' Saving without any change reports that everything is already saved, not "Data Saved".
        Assert.Equal("All changes has been saved", Messages.Single)
        screen.Close()
    End Sub

    <Fact>
    Public Sub RowsFromPickersAndTemplateReachTheDatabaseOnSave()
        Dim screen As Form = OpenEmployee(2)
        Dim id As String = CType(Member(screen, "obj_Employee_id"), TextBox).Text.Trim
        ' Two actions are queued in order: the component picker opened by the first RowAdd on the
        ' salary tab, then the bank picker opened by the RowAdd on the account tab.
        OnDialogs(Pick("DgvComponent", "Component_id", "4"), Pick("DgvBank", "Bank_id", "BNI"))
        Click(screen, "tbtnRowAdd")
        CType(Member(screen, "obj_GroupSchema"), ComboBox).SelectedValue = "GS1"
        ' Generating from the schema adds its template lines next to the picked component. Three
        ' salary rows are expected after the save.
        Invoke(screen, "btnGenerate_Click", Nothing, EventArgs.Empty)
        ' Switching to the account tab makes the next RowAdd open the bank picker.
        CType(Member(screen, "ftabDataDetil"), TabControl).SelectedTab = CType(Member(screen, "ftabDataDetil_Rekening"), TabPage)
        Click(screen, "tbtnRowAdd")
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Single)
        Assert.Equal(3, Count("master_employeesalary", id))
        ' The new lines are stamped as created by the user.
        Assert.Equal(3, CInt(Query("SELECT count(*) FROM master_employeesalary WHERE employee_id = ? AND employeesalary_createby = 'admin' AND employeesalary_createdate IS NOT NULL", id).Rows(0)(0)))
        Dim account As DataRow = Query("SELECT * FROM master_employeerekening WHERE employee_id = ?", id).Rows(0)
        Assert.Equal("BNI admin", account("bank_id").ToString.Trim & " " & account("employeerekening_createby").ToString)
        Assert.False(IsDBNull(account("employeerekening_createdate")))
        ' A second save right after the first finds nothing left to save.
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("All changes has been saved", Messages.Single)
        screen.Close()
    End Sub

    <Fact>
    Public Sub ComponentPickerOkWithoutATickAddsNoRow()
        Dim screen As Form = OpenEmployee(0)
        Dim before As Integer = Grid(screen, "DgvMstEmployeesalary").Rows.Count
        OnDialogs(Sub(dlg)
                      Invoke(dlg, "btn_Load_Click", Nothing, EventArgs.Empty)
                      Invoke(dlg, "OK_Button_Click", Member(dlg, "OK_Button"), EventArgs.Empty)
                      ' Cancel closes the picker so the RowAdd click returns. OK with nothing
                      ' ticked must add no row.
                      Invoke(dlg, "Cancel_Button_Click", Nothing, EventArgs.Empty)
                  End Sub)
        Click(screen, "tbtnRowAdd")
        Assert.Equal(before, Grid(screen, "DgvMstEmployeesalary").Rows.Count)
        screen.Close()
    End Sub

    <Fact>
    Public Sub DeletedComponentRowIsDeletedOnSave()
        Dim screen As Form = OpenEmployee(1)
        Dim id As String = CType(Member(screen, "obj_Employee_id"), TextBox).Text.Trim
        Dim before As Integer = Count("master_employeesalary", id)
        ' The current cell is put on the first row so RowDel removes that line. The grid drops it
        ' at once, but the table only after Save.
        Grid(screen, "DgvMstEmployeesalary").CurrentCell = Grid(screen, "DgvMstEmployeesalary").Item(1, 0)
        Click(screen, "tbtnRowDel")
        Assert.Equal(before - 1, Grid(screen, "DgvMstEmployeesalary").Rows.Count)
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Single)
        Assert.Equal(before - 1, Count("master_employeesalary", id))
        screen.Close()
    End Sub

    <Fact>
    Public Sub NextAsksAndSavesOnYes()
        Dim screen As Form = OpenEmployee(3)
        Dim id As String = CType(Member(screen, "obj_Employee_id"), TextBox).Text.Trim
        CType(Member(screen, "obj_GroupSchema"), ComboBox).SelectedValue = "GS2"
        Invoke(screen, "btnGenerate_Click", Nothing, EventArgs.Empty)
        ' Unlike the employee master, Cancel on the question keeps the same record shown.
        Answer(DialogResult.Cancel)
        Click(screen, "tbtnNext")
        Assert.Equal(id, CType(Member(screen, "obj_Employee_id"), TextBox).Text.Trim)
        Answer(DialogResult.Yes)
        Click(screen, "tbtnNext")
        Assert.Equal("Data Saved", Messages(1))
        ' Yes saves the generated lines before moving on.
        Assert.Equal(3, Count("master_employeesalary", id))
        Assert.NotEqual(id, CType(Member(screen, "obj_Employee_id"), TextBox).Text.Trim)
        screen.Close()
    End Sub
End Class
