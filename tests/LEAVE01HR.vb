Imports Xunit

''' <summary>034_LEAVE01HR: leave years (uiMstleave), leave requests (uiTrnleave) and their approval.</summary>
Public Class LEAVE01HR
    ''' <summary>
    ''' PickEmployee's timer handler stores any exception here. Tests rethrow it after the click
    ''' that showed the dialog has returned.
    ''' </summary>
    Private Shared Failure As Exception

    Private Shared Function OpenList(ByVal program As String) As Form
        Dim screen As Form = Open(program)
        ' The list is loaded so that OpenRecord can find rows in its grid.
        Click(screen, "tbtnLoad")
        Return screen
    End Function

    Private Shared Function Grid(ByVal screen As Form, ByVal name As String) As DataGridView
        Return CType(Member(screen, name), DataGridView)
    End Function

    ''' <summary>Opens the list row whose key column holds id on the data tab, as a double-click does.</summary>
    Private Shared Sub OpenRecord(ByVal screen As Form, ByVal grid As String, ByVal key As String, ByVal id As Object, ByVal handler As String)
        ' The String parameter named grid hides the Grid function inside this method, so the
        ' function is called through the class name.
        Dim dgv As DataGridView = LEAVE01HR.Grid(screen, grid)
        ' Keys are compared as strings, so id may be an Integer or a String. First throws when no
        ' row holds it.
        Dim row As DataGridViewRow = dgv.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(key).Value) = CStr(id))
        ' CurrentCell is set before the handler runs, so a handler that reads the current row sees
        ' this one.
        dgv.CurrentCell = row.Cells(key)
        ' The handler gets the grid as sender and event args for the key cell's column and row, as
        ' a real double-click would give it.
        Invoke(screen, handler, dgv, New DataGridViewCellEventArgs(row.Cells(key).ColumnIndex, row.Index))
        ' DoEvents lets messages queued by the handler be handled before the test goes on.
        Application.DoEvents()
    End Sub

    ''' <summary>Ticks the employee of that NIK in the next employee dialog by a click on its row header (as Mono's grid delivers it) and accepts it.</summary>
    Private Shared Sub PickEmployee(ByVal nik As String)
        ' Clearing Failure keeps an earlier test's exception from being rethrown.
        Failure = Nothing
        ' The timer is started before the click that opens the modal dialog. It polls every 100 ms
        ' until a visible dlgSelect_Employee form exists.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim dlg As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Visible AndAlso x.Name = "dlgSelect_Employee")
                               If dlg Is Nothing Then Return
                               ' The timer is stopped first, so that messages pumped by the clicks
                               ' below can't run the handler a second time.
                               t.Stop()
                               Try
                                   Invoke(dlg, "btn_Load_Click", Nothing, EventArgs.Empty)
                                   Dim dgv As DataGridView = CType(Member(dlg, "DgvEmployee"), DataGridView)
                                   ' NIKs are trimmed before comparing. First throws when the NIK
                                   ' isn't listed, and the Catch below takes that exception.
                                   Dim i As Integer = (From r As DataGridViewRow In dgv.Rows Where CStr(r.Cells("employee_personalid").Value).Trim = nik).First.Index
                                   ' Column -1 gives the row header's rectangle. The 5-pixel
                                   ' offset puts the click point inside it.
                                   Dim header As Rectangle = dgv.GetCellDisplayRectangle(-1, i, False)
                                   ' Down, up and click are raised in that order through the
                                   ' grid's protected On methods.
                                   For Each m As String In {"OnMouseDown", "OnMouseUp", "OnMouseClick"}
                                       Invoke(dgv, m, New MouseEventArgs(MouseButtons.Left, 1, header.X + 5, header.Y + 5, 0))
                                   Next
                                   Invoke(dlg, "OK_Button_Click", Nothing, EventArgs.Empty)
                               Catch ex As Exception
                                   Failure = ex
                                   ' Closing the dialog lets the blocked click return, so the test
                                   ' can rethrow Failure.
                                   dlg.Close()
                               End Try
                           End Sub
        t.Start()
    End Sub

    Private Shared Function NewYear(ByVal year As String) As Integer
        ' RETURNING hands back the new leave_id, which the tests open by.
        Return CInt(Query("INSERT INTO master_employeeleave (leave_year) VALUES (?) RETURNING leave_id", year).Rows(0)(0))
    End Function

    Private Shared Function NewRequest() As Integer
        ' The request is for E0002 in leave year 2, one day, and its new employee_leaveid is
        ' returned.
        Return CInt(Query("INSERT INTO transaction_leave (employee_id, leave_date, leave_id, cuti_id, leave_total) " &
                          "VALUES ('E0002', '2024-06-03', 2, '10000', 1) RETURNING employee_leaveid").Rows(0)(0))
    End Function

    ' ---- uiMstleave
    <Fact>
    Public Sub LeaveYearOpensWithItsEntitlements()
        Dim screen As Form = OpenList("uiMstleave")
        ' Leave id 2 is the 2024 leave year that both E0001 and E0002 hold entitlements in.
        OpenRecord(screen, "DgvMstEmployeeleave", "leave_id", 2, "DgvMstWorkschemamonth_CellDoubleClick")
        Assert.Equal("2024", CType(Member(screen, "obj_leave_year"), ComboBox).Text)
        Dim ids = (From r As DataGridViewRow In Grid(screen, "DgvMstEmployeeleaveyear").Rows Select CStr(r.Cells("employee_id").Value).Trim).ToList
        Assert.Contains("E0001", ids)
        Assert.Contains("E0002", ids)
        screen.Close()
    End Sub

    <Fact>
    Public Sub NewLeaveYearIsSavedAndGeneratedForEveryEmployee()
        Dim screen As Form = OpenList("uiMstleave")
        Click(screen, "tbtnNew")
        ' The first year in the list is expected to be two years ahead. For example, run in 2025,
        ' the saved year is 2027.
        Enter(screen, "obj_leave_year", Sub(c) CType(c, ComboBox).SelectedIndex = 0)
        Answer()
        Enter(screen, "btnGenerate", Sub(c) CType(c, Button).PerformClick())
        ' Generating also saves the year, so exactly one "Data Saved" box is expected.
        Assert.Equal("Data Saved", Messages.Single)
        Dim id As Integer = CInt(CType(Member(screen, "obj_leave_id"), Control).Text)
        Assert.Equal(CStr(Now.Year + 2), CStr(Query("SELECT leave_year FROM master_employeeleave WHERE leave_id = ?", id).Rows(0)(0)))
        ' Employees whose deleted flag is NULL count as not deleted.
        Dim employees As Integer = CInt(Query("SELECT count(*) FROM master_employee WHERE NOT coalesce(employee_deleted, false)").Rows(0)(0))
        Assert.Equal(employees, CInt(Query("SELECT count(*) FROM master_employeeleaveyear WHERE leave_id = ?", id).Rows(0)(0)))
        ' The grid's new-row placeholder is left out of the count.
        Assert.Equal(employees, Grid(screen, "DgvMstEmployeeleaveyear").Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
        screen.Close()
    End Sub

    <Fact>
    Public Sub NewLeaveYearWithoutItsYearIsRefusedOnMovingOn()
        Dim screen As Form = OpenList("uiMstleave")
        Click(screen, "tbtnNew")
        ' Only isclosed is set, and the year is left empty.
        Enter(screen, "isclosed", Sub(c) CType(c, CheckBox).Checked = True)
        ' Yes is given to the prompt that moving away from the unsaved record raises.
        Answer(DialogResult.Yes)
        Click(screen, "tbtnFirst")
        Assert.Equal("Tahun harus diisi  !!!", Messages.Last)
        ' No leave year with a NULL or empty year may have been written.
        Assert.Equal(0, Query("SELECT * FROM master_employeeleave WHERE coalesce(leave_year, '') = ''").Rows.Count)
        screen.Close()
    End Sub

    <Fact>
    Public Sub EmployeeAddedToALeaveYearIsSaved()
        ' A new year keeps this test away from the seeded year 2.
        Dim id As Integer = NewYear("2032")
        Dim screen As Form = OpenList("uiMstleave")
        OpenRecord(screen, "DgvMstEmployeeleave", "leave_id", id, "DgvMstWorkschemamonth_CellDoubleClick")
        ' The picker is armed before RowAdd, which shows the employee dialog.
        PickEmployee("2018.002")
        Click(screen, "tbtnRowAdd")
        If Failure IsNot Nothing Then Throw Failure
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Single)
        ' Single requires exactly one entitlement row, for E0002, the employee whose NIK is
        ' 2018.002.
        Assert.Equal("E0002", CStr(Query("SELECT employee_id FROM master_employeeleaveyear WHERE leave_id = ?", id).Rows.Cast(Of DataRow).Single()(0)).Trim)
        screen.Close()
    End Sub

    <Fact>
    Public Sub DeletedLeaveYearLeavesTheDatabase()
        Dim id As Integer = NewYear("2033")
        Dim screen As Form = OpenList("uiMstleave")
        OpenRecord(screen, "DgvMstEmployeeleave", "leave_id", id, "DgvMstWorkschemamonth_CellDoubleClick")
        ' Yes is given to the delete confirmation.
        Answer(DialogResult.Yes)
        Click(screen, "tbtnDel")
        Assert.Equal(0, Query("SELECT 1 FROM master_employeeleave WHERE leave_id = ?", id).Rows.Count)
        screen.Close()
    End Sub

    <Fact>
    Public Sub ExpiryDateBeingEditedIsSavedOnMovingOn()
        Dim screen As Form = OpenList("uiMstleave")
        OpenRecord(screen, "DgvMstEmployeeleave", "leave_id", 2, "DgvMstWorkschemamonth_CellDoubleClick")
        Dim dgv As DataGridView = Grid(screen, "DgvMstEmployeeleaveyear")
        dgv.CurrentCell = dgv.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("employee_id").Value).Trim = "E0002").Cells("expired_date")
        ' BeginEdit shows the cell's editing control, a DateTimePicker. Its value is changed while
        ' the edit is still open.
        dgv.BeginEdit(False)
        CType(dgv.EditingControl, DateTimePicker).Value = #2024-11-30#
        Answer(DialogResult.Yes)
        ' Moving on with Yes is expected to save the edit that is still open.
        Click(screen, "tbtnNext")
        Assert.Equal(#2024-11-30#, CDate(Query("SELECT expired_date FROM master_employeeleaveyear WHERE leave_id = 2 AND employee_id = 'E0002'").Rows(0)(0)))
        screen.Close()
    End Sub

    ' ---- uiTrnleave
    <Fact>
    Public Sub RequestsAreSearchedByNik()
        Dim screen As Form = Open("uiTrnleave")
        Click(screen, "tbtnQuery")
        CType(Member(screen, "chkCategories"), CheckBox).Checked = True
        ' Categories is an unbound list, so NIK is chosen as an item.
        CType(Member(screen, "cboCategories"), ComboBox).SelectedItem = "NIK"
        CType(Member(screen, "txtSearch"), TextBox).Text = "2018.002"
        Click(screen, "tbtnLoad")
        Dim rows = Grid(screen, "DgvTrnleave").Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).ToList
        Assert.NotEmpty(rows)
        ' Every listed request must belong to E0002, whose NIK was searched.
        Assert.True(rows.All(Function(r) CStr(r.Cells("employee_id").Value).Trim = "E0002"))
        screen.Close()
    End Sub

    <Fact>
    Public Sub NewRequestIsSavedWithItsDays()
        Dim screen As Form = OpenList("uiTrnleave")
        ' The picker is armed before New, which shows the employee dialog.
        PickEmployee("2018.002")
        Click(screen, "tbtnNew")
        If Failure IsNot Nothing Then Throw Failure
        ' The year list offers the employee's open leave years.
        Invoke(screen, "obj_Leave_id_DropDown", Nothing, EventArgs.Empty)
        Dim years As DataTable = CType(CType(Member(screen, "obj_Leave_id"), ComboBox).DataSource, DataTable)
        Dim open = From r As DataRow In Query("SELECT leave_id::text FROM master_employeeleaveyear WHERE employee_id = 'E0002' AND isclosed = 0").Rows Select CStr(r(0))
        ' "0" is added to the open years, and both sides are sorted so order doesn't matter. For
        ' example, with only year 2 open, {"0", "2"} is expected.
        Assert.Equal(open.Concat({"0"}).OrderBy(Function(x) x), (From r As DataRow In years.Rows Select CStr(r("leave_id"))).OrderBy(Function(x) x))
        Enter(screen, "obj_Leave_id", Sub(c) CType(c, ComboBox).SelectedValue = "2")
        Enter(screen, "obj_Cuti_id", Sub(c) CType(c, ComboBox).SelectedValue = "10001")
        Enter(screen, "obj_Leave_total", Sub(c) c.Text = "1")
        Enter(screen, "obj_nama_1", Sub(c) c.Text = "Menikah")
        Click(screen, "tbtnRowAdd")
        ' The binding's current row is the day row RowAdd just created, and its fields are set
        ' through the DataRowView.
        Dim day As DataRowView = CType(screen.BindingContext(Member(screen, "tbl_Leavedetil")).Current, DataRowView)
        day("leavedetil_date") = #2024-07-01#
        day("leavedetil_desc") = "Menikah"
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Single)
        Dim id As String = CType(Member(screen, "obj_Employee_leaveid"), TextBox).Text
        ' id is text from the form, so it is cast to int in SQL.
        Dim saved As DataRow = Query("SELECT * FROM transaction_leave WHERE employee_leaveid = ?::int", id).Rows(0)
        Assert.Equal("E0002", CStr(saved("employee_id")).Trim)
        Assert.Equal("10001", CStr(saved("cuti_id")).Trim)
        Assert.Equal("Menikah", CStr(Query("SELECT leavedetil_desc FROM transaction_leavedetil WHERE employee_leaveid = ?::int", id).Rows.Cast(Of DataRow).Single()(0)))
        screen.Close()
    End Sub

    <Fact>
    Public Sub RemovedDayRowLeavesTheRequestAndAddedOneFollowsTheLast()
        Dim id As Integer = NewRequest()
        ' Two day lines, 10 and 20, are seeded for the new request.
        Query("INSERT INTO transaction_leavedetil (employee_leaveid, leavedetil_line, leavedetil_date) VALUES (?::int, 10, '2024-06-03'), (?::int, 20, '2024-06-04') RETURNING 1", id, id)
        Dim screen As Form = OpenList("uiTrnleave")
        OpenRecord(screen, "DgvTrnleave", "employee_leaveid", id, "DgvTrnovertime_CellDoubleClick")
        Dim dgv As DataGridView = Grid(screen, "DgvTrnleavedetail")
        dgv.CurrentCell = dgv.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells("leavedetil_line").Value) = 20).Cells("leavedetil_line")
        Click(screen, "tbtnRowDel")
        Click(screen, "tbtnRowAdd")
        CType(screen.BindingContext(Member(screen, "tbl_Leavedetil")).Current, DataRowView)("leavedetil_date") = #2024-06-05#
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Single)
        ' The added line is 30, not 20. Numbering steps by 10 past the highest line the screen
        ' loaded, even though that line was removed.
        Assert.Equal({10, 30}, From r As DataRow In Query("SELECT leavedetil_line FROM transaction_leavedetil WHERE employee_leaveid = ?::int ORDER BY 1", id).Rows Select CInt(r(0)))
        screen.Close()
    End Sub

    <Fact>
    Public Sub DeletedRequestLeavesTheDatabase()
        Dim id As Integer = NewRequest()
        Dim screen As Form = OpenList("uiTrnleave")
        OpenRecord(screen, "DgvTrnleave", "employee_leaveid", id, "DgvTrnovertime_CellDoubleClick")
        ' Yes is given to the delete confirmation.
        Answer(DialogResult.Yes)
        Click(screen, "tbtnDel")
        Assert.Equal(0, Query("SELECT 1 FROM transaction_leave WHERE employee_leaveid = ?::int", id).Rows.Count)
        screen.Close()
    End Sub

    <Fact>
    Public Sub SavingAnApprovedRequestIsRefused()
        Dim screen As Form = OpenList("uiTrnleave")
        ' Request 2 is seeded as already approved.
        OpenRecord(screen, "DgvTrnleave", "employee_leaveid", 2, "DgvTrnovertime_CellDoubleClick")
        Assert.True(CType(Member(screen, "obj_Leave_isapproval"), CheckBox).Checked)
        Assert.False(CType(Member(screen, "tbtnSave"), ToolStripItem).Enabled)
        Enter(screen, "obj_nama_1", Sub(c) c.Text = "Ubah")
        Answer()
        ' The Save handler is called directly because its button is disabled.
        Invoke(screen, "btnSave_Click")
        Assert.Equal("Data sudah di Approve  !!!", Messages.Single)
        ' name_job1 must still be NULL, so the edit was not written.
        Assert.True(IsDBNull(Query("SELECT name_job1 FROM transaction_leave WHERE employee_leaveid = 2").Rows(0)(0)))
        ' Yes on the move prompt is refused the same way.
        Answer(DialogResult.Yes)
        Click(screen, "tbtnFirst")
        Assert.Equal("Data sudah di Approve  !!!", Messages.Last)
        Assert.True(IsDBNull(Query("SELECT name_job1 FROM transaction_leave WHERE employee_leaveid = 2").Rows(0)(0)))
        screen.Close()
    End Sub

    ' ---- uiTrnleaveApproval
    <Fact>
    Public Sub ApproverSeesThePendingRequestAndApprovesIt()
        Dim screen As Form = OpenList("uiTrnleaveApproval")
        Dim dgv As DataGridView = CType(Member(screen, "DgvTrnleave"), DataGridView)
        ' Request 1 is the pending request listed for approval.
        Dim row As DataGridViewRow = dgv.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("employee_leaveid").Value) = "1")
        dgv.CurrentCell = row.Cells("employee_leaveid")
        ' The row is both current and selected before approving.
        row.Selected = True
        Answer()
        Invoke(screen, "btnApprove_Click", Nothing, EventArgs.Empty)
        Assert.True(CBool(Query("SELECT leave_isapproval FROM transaction_leave WHERE employee_leaveid = 1").Rows(0)(0)))
        screen.Close()
    End Sub

    <Fact>
    Public Sub ApproverApprovesEverySelectedRequest()
        Dim ids As Integer() = {NewRequest(), NewRequest()}
        For Each id As Integer In ids
            ' Each request gets an approval line for admin, so it shows in the approval grid where
            ' it can be selected.
            Query("INSERT INTO Transaction_leaveApproval (employee_leaveid, Leaveapproval_line, Leaveapproval_username) VALUES (?::int, 1, 'admin') RETURNING 1", id)
        Next
        Dim screen As Form = OpenList("uiTrnleaveApproval")
        Dim dgv As DataGridView = Grid(screen, "DgvTrnleave")
        ' Clearing the selection keeps any row the grid selected by default from being approved
        ' too.
        dgv.ClearSelection()
        For Each row As DataGridViewRow In dgv.Rows
            ' Exactly the two new requests end up selected.
            row.Selected = ids.Contains(CInt(row.Cells("employee_leaveid").Value))
        Next
        Answer()
        Invoke(screen, "btnApprove_Click", Nothing, EventArgs.Empty)
        Assert.Equal(2, CInt(Query("SELECT count(*) FROM transaction_leave WHERE leave_isapproval AND employee_leaveid IN (?::int, ?::int)", ids(0), ids(1)).Rows(0)(0)))
        screen.Close()
    End Sub

    <Fact>
    Public Sub NewRequestStoresTheDateItsPickerShows()
        Dim screen As Form = OpenList("uiTrnleave")
        PickEmployee("2015.001")
        Click(screen, "tbtnNew")
        If Failure IsNot Nothing Then Throw Failure
        Enter(screen, "obj_Leave_id", Sub(c) CType(c, ComboBox).SelectedValue = "2")
        Enter(screen, "obj_Cuti_id", Sub(c) CType(c, ComboBox).SelectedValue = "10001")
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Single)
        Dim id As String = CType(Member(screen, "obj_Employee_leaveid"), TextBox).Text
        Dim saved As Object = Query("SELECT leave_date FROM transaction_leave WHERE employee_leaveid = ?::int", id).Rows(0)(0)
        ' The saved row is deleted before the assertion, so it doesn't stay behind if the check
        ' fails.
        Query("DELETE FROM transaction_leave WHERE employee_leaveid = ?::int", id)
        ' Only the date parts are compared, so the picker's time of day doesn't matter.
        Assert.Equal(CType(Member(screen, "obj_leave_date"), DateTimePicker).Value.Date, CDate(saved).Date)
        screen.Close()
    End Sub

    ''' <summary>A new request's screen closes, though boxes never entered (Cuti Pakai) are empty.</summary>
    <Fact>
    Public Sub ScreenWithANewRequestCloses()
        Dim screen As Form = OpenList("uiTrnleave")
        PickEmployee("2015.001")
        Click(screen, "tbtnNew")
        If Failure IsNot Nothing Then Throw Failure
        screen.Close()
        ' IsDisposed being True shows Close really closed the form and wasn't cancelled.
        Assert.True(screen.IsDisposed)
    End Sub
End Class
