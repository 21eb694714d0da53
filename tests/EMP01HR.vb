Imports Xunit

''' <summary>012_EMP01HR: uiMstEmployeeShift (013's dlgSelect_EmployeeShift, 021's dlgSelect_Shift), uiMstEmployeeReminder.</summary>
Public Class EMP01HR
    ''' <summary>
    ''' As a WithEvents field, every new timer assigned to it is hooked to DialogTimer_Tick through
    ''' the Handles clause.
    ''' </summary>
    Private Shared WithEvents DialogTimer As Timer
    ''' <summary>
    ''' Pending picker actions run in FIFO order. An action returns True when it has done its job
    ''' and is then dequeued; False leaves it at the head for the next tick.
    ''' </summary>
    Private Shared DialogActions As New Queue(Of Func(Of Form, Boolean))

    Shared Sub New()
        ' Gives DropAfterEachTest a callback that empties the queue, so actions one test left
        ' unused are not run on another test's pickers.
        DropAfterEachTest(Sub() DialogActions.Clear())
    End Sub

    Friend Shared Sub OnDialogs(ParamArray actions() As Func(Of Form, Boolean))
        For Each a In actions : DialogActions.Enqueue(a) : Next
        ' The returned timer is stored in the WithEvents field, which rewires the Tick handler to
        ' it.
        DialogTimer = OnThisThread(DialogTimer)
    End Sub

    ''' <summary>
    ''' Set while a tick is running; checked at the start of the next tick.
    ''' </summary>
    Private Shared Busy As Boolean

    ' A picker's list load pumps messages: the tick does not run the same action again meanwhile.
    Private Shared Sub DialogTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles DialogTimer.Tick
        If Busy Then Return
        Busy = True
        ' ToList takes a snapshot of OpenForms, because an action can close a form, and changing
        ' the collection during enumeration would throw.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            ' Only visible forms whose name starts with dlgSelect_ are offered the head action.
            ' One tick can complete several actions when several pickers are open.
            If f.Name.StartsWith("dlgSelect_") AndAlso f.Visible AndAlso DialogActions.Count > 0 AndAlso DialogActions.Peek()(f) Then DialogActions.Dequeue()
        Next
        Busy = False
    End Sub

    ''' <summary>Once the picker is laid out: loads its list, ticks the row whose column holds value, presses OK.</summary>
    Friend Shared Function Pick(ByVal grid As String, ByVal column As String, ByVal value As String) As Func(Of Form, Boolean)
        Return Function(dlg)
                   Dim dgv As DataGridView = CType(Member(dlg, grid), DataGridView)
                   ' While the picker's Load is still running the grid has no columns, so False
                   ' keeps the action queued for a later tick.
                   If dgv.Columns.Count = 0 Then Return False ' its Load is still running
                   Invoke(dlg, "btn_Load_Click", Nothing, EventArgs.Empty)
                   ' Rows are matched on trimmed cell text; First throws if the value is not
                   ' listed.
                   Dim i As Integer = (From r As DataGridViewRow In dgv.Rows Where CStr(r.Cells(column).Value).Trim = value).First.Index
                   ' The click is sent at column 0 of the matched row.
                   Invoke(dlg, grid & "_CellClick", dgv, New DataGridViewCellEventArgs(0, i))
                   ' The OK handler gets OK_Button as its sender, as a real button click would
                   ' pass.
                   Invoke(dlg, "OK_Button_Click", Member(dlg, "OK_Button"), EventArgs.Empty)
                   Return True
               End Function
    End Function

    ''' <summary>
    ''' Friend so that other test classes in the assembly can reuse it.
    ''' </summary>
    Friend Shared Function Grid(ByVal screen As Form, ByVal name As String) As DataGridView
        Return CType(Member(screen, name), DataGridView)
    End Function

    <Fact>
    Public Sub ShiftRosterIsEnteredSavedListedOpenedAndDeleted()
        Dim screen As Form = Open("uiMstEmployeeShift")
        Click(screen, "tbtnNew")
        Enter(screen, "obj_Month", Sub(c) CType(c, ComboBox).SelectedValue = "7")
        Enter(screen, "obj_Year", Sub(c) c.Text = "2011")
        Enter(screen, "DgvMstEmployeeShiftDetil", Sub(c) c.Select())
        Dim detil As DataGridView = Grid(screen, "DgvMstEmployeeShiftDetil")
        ' Queued before tbtnRowAdd, the click that opens the employee picker.
        OnDialogs(Pick("DgvEmployee", "employee_id", "E0001"))
        Click(screen, "tbtnRowAdd")
        Assert.Equal("E0001", CStr(detil.Rows(0).Cells("employee_id").Value).Trim)
        ' A click on the line's name or on its row header picks no shift and fails nowhere.
        For Each column As Integer In {detil.Columns("employee_name").Index, -1}
            ' Column -1 is the index DataGridView reports for a click on a row header.
            Invoke(screen, "DgvMstEmployeeShiftDetil_CellClick", detil, New DataGridViewCellEventArgs(column, 0))
        Next
        ' The same employee twice is refused.
        OnDialogs(Pick("DgvEmployee", "employee_id", "E0001"))
        Answer(DialogResult.OK)
        Click(screen, "tbtnRowAdd")
        Assert.Contains("Sudah ada di Periode tersebut", Messages.Single)
        ' The refused pick left the detail grid with its single line.
        Assert.Equal(1, detil.Rows.Count)
        OnDialogs(Pick("DgvShift", "Shift_id", "P"))
        ' Clicking the first day column opens the shift picker, which the queued action answers
        ' with shift P.
        Invoke(screen, "DgvMstEmployeeShiftDetil_CellClick", detil, New DataGridViewCellEventArgs(detil.Columns("employeeShift_1").Index, 0))
        Answer(DialogResult.OK)
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Single)
        ' Reads back the first day's shift of E0001 for that year and month.
        Assert.Equal("P", CStr(Query("SELECT employeeshift_1 FROM master_employeeshiftdetil WHERE employeeshift_year = '2011' AND employeeshift_month = '7' AND employee_id = 'E0001'").Rows(0)(0)).Trim)

        Click(screen, "tbtnLoad")
        Dim list As DataGridView = Grid(screen, "DgvMstEmployeeShift")
        Dim i As Integer = (From r As DataGridViewRow In list.Rows Where CStr(r.Cells("employeeshift_year").Value).Trim = "2011").First.Index
        list.CurrentCell = list.Item(1, i)
        Invoke(screen, "DgvMstEmployee_CellDoubleClick", Nothing, New DataGridViewCellEventArgs(1, i))
        Assert.Equal("P", CStr(detil.Rows(0).Cells("employeeShift_1").Value).Trim)
        ' Yes confirms the delete and OK closes the message that follows it.
        Answer(DialogResult.Yes, DialogResult.OK)
        Click(screen, "tbtnDel")
        ' The sum is zero only when both the roster header and its lines for the year are gone.
        Assert.Equal(0, Query("SELECT * FROM master_employeeshiftdetil WHERE employeeshift_year = '2011'").Rows.Count + Query("SELECT * FROM master_employeeshift WHERE employeeshift_year = '2011'").Rows.Count)
        screen.Close()
    End Sub

    ''' <summary>From the list tab, loads the list and opens the roster of year/month, as a double-click does.</summary>
    Private Shared Sub OpenPeriod(ByVal screen As Form, ByVal year As String, ByVal month As String)
        ' tbtnLoad is clicked from the list tab, which is selected first.
        CType(Member(screen, "ftabMain"), TabControl).SelectedIndex = 0
        Click(screen, "tbtnLoad")
        Dim list As DataGridView = Grid(screen, "DgvMstEmployeeShift")
        ' Matches year and month together, because one year can hold several rosters.
        Dim i As Integer = (From r As DataGridViewRow In list.Rows Where CStr(r.Cells("employeeshift_year").Value).Trim = year AndAlso CStr(r.Cells("employeeshift_month").Value).Trim = month).First.Index
        list.CurrentCell = list.Item(1, i)
        ' The double-click handler is called with a null sender.
        Invoke(screen, "DgvMstEmployee_CellDoubleClick", Nothing, New DataGridViewCellEventArgs(1, i))
    End Sub

    <Fact>
    Public Sub RosterMovedToAnotherMonthTakesItsLines()
        ' RETURNING 1 makes each statement yield rows, like the SELECTs that Query is otherwise
        ' given.
        Query("INSERT INTO master_employeeshift (employeeshift_year, employeeshift_month) VALUES ('2016', '4') RETURNING 1")
        Query("INSERT INTO master_employeeshiftdetil (employee_id, employeeshift_year, employeeshift_month) VALUES ('E0002', '2016', '4'), ('E0010', '2016', '4') RETURNING 1")
        Dim screen As Form = Open("uiMstEmployeeShift")
        OpenPeriod(screen, "2016", "4")
        ' Only the month changes, from 4 to 9; the year is left as it is.
        Enter(screen, "obj_Month", Sub(c) CType(c, ComboBox).SelectedValue = "9")
        Answer(DialogResult.OK)
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Single)
        OpenPeriod(screen, "2016", "9")
        ' Both lines must follow the roster to the new month, in this order.
        Assert.Equal({"E0002", "E0010"}, From r As DataGridViewRow In Grid(screen, "DgvMstEmployeeShiftDetil").Rows Select CStr(r.Cells("employee_id").Value).Trim)
        Answer(DialogResult.Yes, DialogResult.OK)
        Click(screen, "tbtnDel")
        Assert.Equal(0, Query("SELECT * FROM master_employeeshiftdetil WHERE employeeshift_year = '2016'").Rows.Count + Query("SELECT * FROM master_employeeshift WHERE employeeshift_year = '2016'").Rows.Count)
        screen.Close()
    End Sub

    <Fact>
    Public Sub ShiftListQueriedByIdShowsTheEmployeesMonths()
        Query("INSERT INTO master_employeeshift (employeeshift_year, employeeshift_month) VALUES ('2012', '8'), ('2012', '9') RETURNING 1")
        ' E0002 has a line only in month 8, so a search by ID must list month 8 and leave out
        ' month 9.
        Query("INSERT INTO master_employeeshiftdetil (employee_id, employeeshift_year, employeeshift_month) VALUES ('E0002', '2012', '8'), ('E0001', '2012', '9') RETURNING 1")
        Dim screen As Form = Open("uiMstEmployeeShift")
        CType(Member(screen, "chkCategories"), CheckBox).Checked = True
        CType(Member(screen, "cboCategories"), ComboBox).SelectedItem = "ID"
        CType(Member(screen, "txtSearch"), TextBox).Text = "E0002"
        Answer()
        Click(screen, "tbtnLoad")
        Assert.Empty(Messages)
        ' Formats each listed roster as year/month, for example "2012/8".
        Dim shown = From r As DataGridViewRow In Grid(screen, "DgvMstEmployeeShift").Rows Select CStr(r.Cells("employeeshift_year").Value).Trim & "/" & CStr(r.Cells("employeeshift_month").Value).Trim
        Assert.Contains("2012/8", shown)
        Assert.DoesNotContain("2012/9", shown)
        Query("DELETE FROM master_employeeshiftdetil WHERE employeeshift_year = '2012' RETURNING 1")
        Query("DELETE FROM master_employeeshift WHERE employeeshift_year = '2012' RETURNING 1")
        screen.Close()
    End Sub

    <Fact>
    Public Sub ShiftPickedAfterANewRostersSaveIsSavedAsWell()
        Dim screen As Form = Open("uiMstEmployeeShift")
        Click(screen, "tbtnNew")
        Enter(screen, "obj_Month", Sub(c) CType(c, ComboBox).SelectedValue = "8")
        Enter(screen, "obj_Year", Sub(c) c.Text = "2013")
        Enter(screen, "DgvMstEmployeeShiftDetil", Sub(c) c.Select())
        OnDialogs(Pick("DgvEmployee", "employee_id", "E0001"))
        Click(screen, "tbtnRowAdd")
        Answer()
        ' The first save stores the new roster; the shift is then picked on the saved roster and
        ' saved again.
        Click(screen, "tbtnSave")
        Dim detil As DataGridView = Grid(screen, "DgvMstEmployeeShiftDetil")
        OnDialogs(Pick("DgvShift", "Shift_id", "P"))
        Invoke(screen, "DgvMstEmployeeShiftDetil_CellClick", detil, New DataGridViewCellEventArgs(detil.Columns("employeeShift_1").Index, 0))
        Answer()
        Click(screen, "tbtnSave")
        ' Convert.ToString turns a DBNull shift into an empty string, whereas CStr would throw on
        ' it.
        Dim saved = (From r As DataRow In Query("SELECT employee_id, employeeshift_1 FROM master_employeeshiftdetil WHERE employeeshift_year = '2013' AND employeeshift_month = '8'").Rows Select CStr(r(0)).Trim & " " & Convert.ToString(r(1)).Trim).ToList
        ' The cleanup runs before the assertions, so the rows are removed even when an assertion
        ' fails.
        Query("DELETE FROM master_employeeshiftdetil WHERE employeeshift_year = '2013' RETURNING 1")
        Query("DELETE FROM master_employeeshift WHERE employeeshift_year = '2013' RETURNING 1")
        Assert.Equal("Data Saved", Messages.Single)
        ' A single line "E0001 P" shows the second save neither added a line nor lost the shift.
        Assert.Equal({"E0001 P"}, saved)
        screen.Close()
    End Sub

    <Fact>
    Public Sub ReminderListsContractsEndingSoonAndOpensOne()
        Dim screen As Form = Open("uiMstEmployeeReminder")
        Click(screen, "tbtnLoad")
        Dim list As DataGridView = Grid(screen, "DgvMstEmployeereminder")
        Assert.Equal({"E0001"}, From r As DataGridViewRow In list.Rows Select CStr(r.Cells("Employee_id").Value).Trim)
        Click(screen, "tbtnNext")
        ' With a one-row list, tbtnNext leaves the current row at index 0.
        Assert.Equal(0, list.CurrentRow.Index)
        screen.Close()
    End Sub

    <Fact>
    Public Sub ReminderOpenedShowsTheEmployeesContract()
        Dim screen As Form = Open("uiMstEmployeeReminder")
        Click(screen, "tbtnLoad")
        CType(Member(screen, "ftabMain"), TabControl).SelectedIndex = 1
        Application.DoEvents()
        Assert.Equal("E0001", CType(Member(screen, "obj_Employeereminder_id"), TextBox).Text.Trim)
        ' The expected value is read from master_employee rather than written as a literal;
        ' obj_Employee_id is compared with the employee's name.
        Assert.Equal(Query("SELECT employee_name FROM master_employee WHERE employee_id = ?", "E0001").Rows(0)(0), CType(Member(screen, "obj_Employee_id"), TextBox).Text)
        Assert.NotEqual("", CType(Member(screen, "obj_reminder_enddate"), TextBox).Text)
        screen.Close()
    End Sub

    <Fact>
    Public Sub ExitIsEnteredWithAssetsSavedListedOpenedAndDeleted()
        Dim screen As Form = Open("uiMstEmployeeExit")
        ' Queued before tbtnNew, which opens the employee picker.
        OnDialogs(Pick("DgvEmployee", "employee_id", "E0002"))
        Click(screen, "tbtnNew")
        Enter(screen, "obj_Employeexit_description", Sub(c) c.Text = "Moved abroad")
        Enter(screen, "obj_Employeeexit_reason", Sub(c) CType(c, ComboBox).SelectedValue = "RESIGN")
        Click(screen, "tbtnRowAdd")
        Dim assets As DataGridView = Grid(screen, "DgvMstAssetdetail")
        assets.Rows(0).Cells("asset_id").Value = "LAPTOP-07"
        Answer(DialogResult.OK)
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Single)
        ' Joins the exit with its asset lines on employee_id, so the single row carries the
        ' reason, description and asset.
        Dim saved As DataTable = Query("SELECT x.employeeexit_reason, x.employeeexit_description, a.asset_id FROM master_employeeexit x JOIN master_assetdetail a ON a.employee_id = x.employee_id WHERE x.employee_id = 'E0002'")
        Assert.Equal({"RESIGN", "Moved abroad", "LAPTOP-07"}, saved.Rows(0).ItemArray.Select(Function(v) CStr(v).Trim))

        CType(Member(screen, "ftabMain"), TabControl).SelectedIndex = 0
        Click(screen, "tbtnLoad")
        Dim list As DataGridView = Grid(screen, "DgvMstEmployeeexit")
        Dim i As Integer = (From r As DataGridViewRow In list.Rows Where CStr(r.Cells("employee_id").Value).Trim = "E0002").First.Index
        list.CurrentCell = list.Item(1, i)
        Invoke(screen, "DgvMstEmployeeexit_CellDoubleClick", list, New DataGridViewCellEventArgs(1, i))
        Assert.Equal("Moved abroad", CType(Member(screen, "obj_Employeexit_description"), TextBox).Text)
        Assert.Equal("LAPTOP-07", CStr(assets.Rows(0).Cells("asset_id").Value))
        Answer(DialogResult.Yes)
        Click(screen, "tbtnDel")
        ' UNION ALL counts rows from both tables, so zero means the exit and its assets are both
        ' gone.
        Assert.Equal(0, Query("SELECT employee_id FROM master_employeeexit WHERE employee_id = 'E0002' UNION ALL SELECT employee_id FROM master_assetdetail WHERE employee_id = 'E0002'").Rows.Count)
        screen.Close()
    End Sub

    <Fact>
    Public Sub ExitJustSavedIsDeletedWithoutOpeningTheList()
        Dim screen As Form = Open("uiMstEmployeeExit")
        OnDialogs(Pick("DgvEmployee", "employee_id", "E0002"))
        Click(screen, "tbtnNew")
        Enter(screen, "obj_Employeexit_description", Sub(c) c.Text = "Moved abroad")
        Enter(screen, "obj_Employeeexit_reason", Sub(c) CType(c, ComboBox).SelectedValue = "RESIGN")
        Answer(DialogResult.OK)
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Single)
        Answer(DialogResult.Yes)
        ' The delete runs straight after the save, without the list being loaded.
        Click(screen, "tbtnDel")
        Assert.Equal(0, Query("SELECT employee_id FROM master_employeeexit WHERE employee_id = 'E0002'").Rows.Count)
        screen.Close()
    End Sub

    <Fact>
    Public Sub ReasonComboShowingNoItemKeepsTheStoredReasonWhenLeft()
        Dim screen As Form = Open("uiMstEmployeeExit")
        CType(Member(screen, "ftabMain"), TabControl).SelectedIndex = 0
        Click(screen, "tbtnLoad")
        Dim list As DataGridView = Grid(screen, "DgvMstEmployeeexit")
        ' P0002 is a seeded exit whose stored reason is checked at the end of the test.
        Dim i As Integer = (From r As DataGridViewRow In list.Rows Where CStr(r.Cells("employee_id").Value).Trim = "P0002").First.Index
        list.CurrentCell = list.Item(1, i)
        Invoke(screen, "DgvMstEmployeeexit_CellDoubleClick", list, New DataGridViewCellEventArgs(1, i))
        ' Focus enters the reason combo and then leaves it for the description box.
        Enter(screen, "obj_Employeeexit_reason", Sub(c) c.Focus())
        Enter(screen, "obj_Employeexit_description", Sub(c) c.Focus())
        ' Yes is prepared for a possible prompt when the tab changes, and the next assertion
        ' requires that no message was shown.
        Answer(DialogResult.Yes)
        CType(Member(screen, "ftabMain"), TabControl).SelectedIndex = 0
        Assert.Empty(Messages)
        ' The stored reason is unchanged after the combo was entered and left.
        Assert.Equal(1, Query("SELECT * FROM master_employeeexit WHERE employee_id = 'P0002' AND employeeexit_reason = 'Mengundurkan diri'").Rows.Count)
        screen.Close()
    End Sub
End Class
