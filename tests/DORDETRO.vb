Imports Xunit

''' <summary>001_DORDETRO: attendance and overtime by finger id, attendance uploads.</summary>
Public Class DORDETRO
    ''' <summary>
    ''' Casts the named form member to DataGridView; a member of another type throws
    ''' InvalidCastException here, so a wrong name fails the test at this point.
    ''' </summary>
    Private Shared Function Grid(ByVal screen As Form, ByVal name As String) As DataGridView
        Return CType(Member(screen, name), DataGridView)
    End Function

    ''' <summary>Makes the list row of the employee current and opens it on the data tab.</summary>
    Private Shared Sub OpenEmployee(ByVal screen As Form, ByVal id As String, Optional ByVal listName As String = "DgvMstEmployee")
        Dim list As DataGridView = Grid(screen, listName)
        ' The cell value is trimmed before it is compared, so padded ids still match. First throws
        ' InvalidOperationException when no row has the id, so a missing employee fails here and
        ' not at a later assertion.
        Dim row As DataGridViewRow = list.Rows.Cast(Of DataGridViewRow).First(Function(r) Trim(CStr(r.Cells("employee_id").Value)) = id)
        ' Setting CurrentCell is what makes the employee's row the grid's current row. The data
        ' tab then shows that row.
        list.CurrentCell = list.Item(1, row.Index)
        ' Selecting tab 0 and then tab 1 forces a real tab change even when tab 1 was already
        ' selected. SelectedIndexChanged only fires on a change, so whatever the form does on
        ' entering the data tab runs on every call.
        CType(Member(screen, "ftabMain"), TabControl).SelectedIndex = 0
        CType(Member(screen, "ftabMain"), TabControl).SelectedIndex = 1
        ' DoEvents processes the window messages queued by the tab switch before the caller reads
        ' the controls.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Reads Control.Text, so the same helper serves text boxes, combos and labels.
    ''' </summary>
    Private Shared Function Text(ByVal screen As Form, ByVal name As String) As String
        Return CType(Member(screen, name), Control).Text
    End Function

    ''' <summary>
    ''' The sql argument is everything after FROM: the table plus any WHERE clause. Placeholders are
    ''' filled from args. For example, Count("t WHERE x = ?", "3001") runs "SELECT count(*) AS n
    ''' FROM t WHERE x = ?" with one argument. CLng turns the driver's numeric type into Long, so
    ''' tests compare against literals such as 2L.
    ''' </summary>
    Private Shared Function Count(ByVal sql As String, ParamArray args() As Object) As Long
        Return CLng(Query("SELECT count(*) AS n FROM " & sql, args).Rows(0)("n"))
    End Function

    ''' <summary>Adds a detail row through the toolbar, fills it and saves it.</summary>
    Private Shared Sub AddRowAndSave(ByVal screen As Form, ByVal table As String, ByVal values As Dictionary(Of String, Object))
        Click(screen, "tbtnRowAdd")
        ' After tbtnRowAdd, filtering by DataViewRowState.Added leaves only rows not yet saved.
        ' Single throws if the click added no row or if an earlier unsaved row is still pending.
        Dim added As DataRow = CType(Member(screen, table), DataTable).Select("", "", DataViewRowState.Added).Single
        For Each v In values
            ' Values are written to the bound DataRow, not to grid cells, so they reach the table
            ' directly.
            added(v.Key) = v.Value
        Next
        ' Answer is called before tbtnSave, the click that raises the message read on the next
        ' line.
        Answer()
        Click(screen, "tbtnSave")
        ' Messages.Single needs exactly one message, so a second dialog raised by the save also
        ' fails the test.
        Assert.Equal("Data Saved", Messages.Single)
    End Sub

    <Fact>
    Public Sub AbsenceListShowsEmployeesWithAttendanceInTheMonth()
        Dim screen As Form = Open("uiTrnAbsence")
        ' Loads with the month and year the screen opens with, without touching the filters.
        Click(screen, "tbtnLoad")
        ' Collects the trimmed employee ids of every list row so that Contains can match them.
        Dim ids = Grid(screen, "DgvMstEmployee").Rows.Cast(Of DataGridViewRow).Select(Function(r) Trim(CStr(r.Cells("employee_id").Value))).ToList()
        Assert.Contains("E0001", ids)
        Assert.Contains("E0002", ids)
        Assert.False(CType(Member(screen, "bnRefresh"), ToolStripItem).Enabled)
        screen.Close()
    End Sub

    <Fact>
    Public Sub AMonthHoldingAnAttendanceRowWithoutEmployeeLoadsAndTheRowOpensInTheSearch()
        Dim screen As Form = Open("uiTrnAbsence")
        ' The month is set through SelectedValue and the year through SelectedItem, each matching
        ' how its combo is filled.
        CType(Member(screen, "obj_Month"), ComboBox).SelectedValue = "6"
        CType(Member(screen, "obj_Year"), ComboBox).SelectedItem = "2015"
        ' The data tab is opened without making any employee current, so the row saved next has no
        ' employee. The rest of the test is about that row.
        CType(Member(screen, "ftabMain"), TabControl).SelectedIndex = 1
        AddRowAndSave(screen, "tbl_Absence", New Dictionary(Of String, Object) From {{"absence_date", New Date(2015, 6, 3)}, {"absence_code", "HK"}})
        CType(Member(screen, "ftabMain"), TabControl).SelectedIndex = 0
        ' An answer is prepared before the load, and the next assertion then requires that no
        ' message at all was shown.
        Answer()
        Click(screen, "tbtnLoad")
        Assert.Empty(Messages)
        screen.Close()
        screen = Open("uiTrnAbsenceSearch")
        CType(Member(screen, "obj_Start_Date"), DateTimePicker).Value = New Date(2015, 6, 1)
        CType(Member(screen, "obj_end_date"), DateTimePicker).Value = New Date(2015, 6, 30)
        Click(screen, "tbtnLoad")
        ' Making row 0 current and then switching to tab 1 opens that attendance row on the search
        ' screen's data tab.
        Grid(screen, "DgvMstAbsence").CurrentCell = Grid(screen, "DgvMstAbsence").Item(1, 0)
        Answer()
        CType(Member(screen, "ftabMain"), TabControl).SelectedIndex = 1
        Assert.Empty(Messages)
        ' An empty employee id box shows that the row opened even though no employee is attached.
        Assert.Equal("", Text(screen, "obj_Employee_id"))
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
        ' The 10th is a day that every month has, so the date is valid in whatever month the test
        ' runs.
        added("absence_date") = New Date(Now.Year, Now.Month, 10)
        added("absence_code") = "S"
        added("absence_reason") = "flu"
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Single)
        ' The reason 'flu' is used only by this test, so the query finds just the row added here.
        Dim saved As DataTable = Query("SELECT * FROM transaction_absence WHERE absence_reason = 'flu'")
        ' The row is stored under the finger id 1002, not under the employee id E0002.
        Assert.Equal("1002", saved.Rows(0)("employee_fingerid").ToString)
        Assert.Equal(before + 1, Grid(screen, "DgvAbsence").Rows.Count)
        ' A second save with nothing pending yields a different message from the first save.
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("All changes has been saved", Messages.Single)
        screen.Close()
    End Sub

    <Fact>
    Public Sub AbsenceDeleteNavigateAndQueryToggle()
        Dim screen As Form = Open("uiTrnAbsence")
        ' tbtnQuery toggles the search panel: the first click hides it and the second shows it
        ' again.
        Click(screen, "tbtnQuery")
        Assert.False(CType(Member(screen, "PnlDfSearch"), Panel).Visible)
        Click(screen, "tbtnQuery")
        Assert.True(CType(Member(screen, "PnlDfSearch"), Panel).Visible)
        Click(screen, "tbtnLoad")
        OpenEmployee(screen, "E0002")
        Dim list As DataGridView = Grid(screen, "DgvMstEmployee")
        ' Reads the trimmed id at list index i, so the navigation asserts follow the list's actual
        ' order instead of fixed ids.
        Dim idAt = Function(i As Integer) Trim(CStr(list.Rows(i).Cells("employee_id").Value))
        Click(screen, "tbtnFirst")
        Assert.Equal(idAt(0), Text(screen, "obj_Employee_id"))
        Click(screen, "tbtnNext")
        Assert.Equal(idAt(1), Text(screen, "obj_Employee_id"))
        Click(screen, "tbtnLast")
        Assert.Equal(idAt(list.Rows.Count - 1), Text(screen, "obj_Employee_id"))
        Click(screen, "tbtnPrev")
        ' Prev from the last row lands on index Count - 2, which needs at least two employees in
        ' the list.
        Assert.Equal(idAt(list.Rows.Count - 2), Text(screen, "obj_Employee_id"))
        ' A row of January 2020 for Siti; then that month is listed, opened and deleted.
        OpenEmployee(screen, "E0002")
        AddRowAndSave(screen, "tbl_Absence", New Dictionary(Of String, Object) From {{"absence_date", New Date(2020, 1, 15)}, {"absence_code", "HK"}})
        ' The date bound leaves the current month's seeded rows out of the count, so only the row
        ' just added is counted.
        Assert.Equal(1L, Count("transaction_absence WHERE employee_fingerid = '1002' AND absence_date < '2021-01-01'"))
        CType(Member(screen, "ftabMain"), TabControl).SelectedIndex = 0
        ' The list is switched to the month of the added row before it is reloaded.
        CType(Member(screen, "obj_Month"), ComboBox).SelectedValue = "1"
        CType(Member(screen, "obj_Year"), ComboBox).SelectedItem = "2020"
        Click(screen, "tbtnLoad")
        OpenEmployee(screen, "E0002")
        ' Yes is answered to the confirmation that tbtnDel raises.
        Answer(DialogResult.Yes)
        Click(screen, "tbtnDel")
        Assert.Equal(0L, Count("transaction_absence WHERE employee_fingerid = '1002' AND absence_date < '2021-01-01'"))
        ' The delete removed only the loaded month's rows for this finger id; the seeded rows
        ' remain.
        Assert.True(Count("transaction_absence WHERE employee_fingerid = '1002'") >= 3)
        ' list still refers to the same grid, which now shows the deleted month with no employees
        ' left in it.
        Assert.Equal(0, list.Rows.Count)
        screen.Close()
    End Sub

    <Fact>
    Public Sub OvertimeRowsAreSavedRemovedAndDeletedAndTheListNavigated()
        Dim screen As Form = Open("uiTrnOvertime")
        Click(screen, "tbtnLoad")
        Dim list As DataGridView = Grid(screen, "DgvMstEmployee")
        OpenEmployee(screen, "E0001")
        Assert.Equal("Budi Santoso", Text(screen, "obj_Employee_name"))
        Click(screen, "tbtnFirst")
        Click(screen, "tbtnNext")
        ' First followed by Next lands on row 1, whichever employee that is.
        Assert.Equal(Trim(CStr(list.Rows(1).Cells("employee_id").Value)), Text(screen, "obj_Employee_id"))
        Click(screen, "tbtnPrev")
        Assert.Equal(Trim(CStr(list.Rows(0).Cells("employee_id").Value)), Text(screen, "obj_Employee_id"))
        OpenEmployee(screen, "E0002")
        For Each tout As String In {"21:00", "22:00"}
            AddRowAndSave(screen, "tbl_Absenceovertime", New Dictionary(Of String, Object) From {{"absenceovertime_date", New Date(Now.Year, Now.Month, 2)}, {"absenceovertime_tin", "18:00"}, {"absenceovertime_tout", tout}})
        Next
        Assert.Equal(2L, Count("transaction_absenceovertime WHERE employee_fingerid = '1002'"))
        Dim dgv As DataGridView = Grid(screen, "DgvAbsenceovertime")
        ' The 21:00 row is found by its out-time, and its in-time cell is made current so that
        ' tbtnRowDel acts on that row.
        dgv.CurrentCell = dgv.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("absenceovertime_tout").Value) = "21:00").Cells("absenceovertime_tin")
        Click(screen, "tbtnRowDel")
        Answer()
        ' tbtnRowDel only marks the row; the database row is removed by this save, as the next
        ' count checks.
        Click(screen, "tbtnSave")
        Assert.Equal(0L, Count("transaction_absenceovertime WHERE employee_fingerid = '1002' AND absenceovertime_tout = '21:00'"))
        Answer(DialogResult.Yes)
        Click(screen, "tbtnDel")
        ' tbtnDel removes the remaining 22:00 row as well, leaving the finger id with no overtime.
        Assert.Equal(0L, Count("transaction_absenceovertime WHERE employee_fingerid = '1002'"))
        screen.Close()
    End Sub

    <Fact>
    Public Sub SearchListsAttendanceByDatesAndFilterAndKeepsTheEmployeesOvertime()
        Dim screen As Form = Open("uiTrnAbsenceSearch")
        Dim first As New Date(Now.Year, Now.Month, 1)
        CType(Member(screen, "obj_Start_Date"), DateTimePicker).Value = first
        ' The 1st plus one month minus one day gives the month's last day; for a 30-day month that
        ' is the 30th.
        CType(Member(screen, "obj_end_date"), DateTimePicker).Value = first.AddMonths(1).AddDays(-1)
        ' Ticking chkID switches the filter on; here it searches for finger id 1001.
        CType(Member(screen, "chkID"), CheckBox).Checked = True
        CType(Member(screen, "cmbFilter"), ComboBox).SelectedItem = "Finger ID"
        CType(Member(screen, "txtFilter"), TextBox).Text = "1001"
        Click(screen, "tbtnLoad")
        Dim list As DataGridView = Grid(screen, "DgvMstAbsence")
        Assert.True(list.Rows.Count >= 3)
        ' Every listed row must carry finger 1001, which shows the filter was applied.
        Assert.All(list.Rows.Cast(Of DataGridViewRow), Sub(r) Assert.Equal("1001", Trim(CStr(r.Cells("employee_fingerid").Value))))
        OpenEmployee(screen, "E0001", "DgvMstAbsence")
        Assert.Equal("Budi Santoso", Text(screen, "obj_Employee_name"))
        Assert.Equal("PT SAMPLE", Text(screen, "obj_company_name"))
        Assert.Equal("Staff", Text(screen, "obj_grade_name"))
        Click(screen, "tbtnLast")
        ' tbtnLast still shows E0001 because every listed row belongs to that finger id.
        Assert.Equal("E0001", Text(screen, "obj_Employee_id"))
        Dim before As Long = Count("transaction_absenceovertime WHERE employee_fingerid = '1001'")
        AddRowAndSave(screen, "tbl_Absenceovertime", New Dictionary(Of String, Object) From {{"absenceovertime_date", first}, {"absenceovertime_tin", "17:00"}, {"absenceovertime_tout", "23:00"}})
        Assert.Equal(before + 1, Count("transaction_absenceovertime WHERE employee_fingerid = '1001'"))
        Answer(DialogResult.Yes)
        Click(screen, "tbtnDel")
        ' tbtnDel clears all overtime of finger 1001, including the seeded rows counted in before,
        ' not just the row added here.
        Assert.Equal(0L, Count("transaction_absenceovertime WHERE employee_fingerid = '1001'"))
        screen.Close()
    End Sub

    <Fact>
    Public Sub SearchOvertimeGridIsLaidOutWithoutABlankRow()
        Dim screen As Form = Open("uiTrnAbsenceSearch")
        Dim first As New Date(Now.Year, Now.Month, 1)
        CType(Member(screen, "obj_Start_Date"), DateTimePicker).Value = first
        CType(Member(screen, "obj_end_date"), DateTimePicker).Value = first.AddMonths(1).AddDays(-1)
        Click(screen, "tbtnLoad")
        OpenEmployee(screen, "E0001", "DgvMstAbsence")
        Click(screen, "tbtnRowAdd")
        Dim dgv As DataGridView = Grid(screen, "DgvAbsenceovertime")
        ' DataGridView shows a new-row placeholder only when AllowUserToAddRows is on; the test
        ' requires that no such row is present after tbtnRowAdd.
        Assert.DoesNotContain(dgv.Rows.Cast(Of DataGridViewRow), Function(r) r.IsNewRow)
        Assert.False(dgv.Columns("absenceovertime_id").Visible)
        screen.Close()
    End Sub

    <Fact>
    Public Sub UploadStoresEachAttendanceLineOfTheFile()
        ' Both upload screens get the same file shape but different finger ids, so their counts
        ' cannot mix.
        For Each program As String In {"uiTrnAbsenceUpload", "uiTrnAbsenceUploadV2"}
            Dim finger As String = If(program = "uiTrnAbsenceUpload", "3001", "3002")
            Dim file As String = IO.Path.GetTempFileName()
            ' The file holds a header line and two data lines, and the expected message reports
            ' two rows uploaded.
            IO.File.WriteAllLines(file, {"finger,name,date,in,out", finger & ",Upload One,2024-02-01,08:00,17:00", finger & ",Upload One,2024-02-02,08:05,17:00"})
            Dim screen As Form = Open(program)
            CType(Member(screen, "txtexcelPath"), TextBox).Text = file
            Answer()
            ' The click handler is called by name with a null sender instead of through the
            ' button.
            Invoke(screen, "btnUpload_Click", Nothing, EventArgs.Empty)
            Assert.Equal("2 data uploaded", Messages.Single)
            Assert.Equal(2L, Count("transaction_absence WHERE employee_fingerid = ?", finger))
            screen.Close()
        Next
    End Sub

    <Fact>
    Public Sub UploadingTheSameDaysAgainReplacesThem()
        Dim file As String = IO.Path.GetTempFileName()
        For Each tout As String In {"17:00", "18:30"}
            IO.File.WriteAllLines(file, {"3003,Upload Again,2024-02-01,08:00," & tout})
            Dim upload As Form = Open("uiTrnAbsenceUpload")
            CType(Member(upload, "txtexcelPath"), TextBox).Text = file
            Answer()
            Invoke(upload, "btnUpload_Click", Nothing, EventArgs.Empty)
            upload.Close()
            Dim outlet As Form = Open("uiTrnAbsenceOutlet")
            CType(Member(outlet, "obj_Start_Date"), DateTimePicker).Value = New Date(2024, 4, 1)
            CType(Member(outlet, "obj_end_date"), DateTimePicker).Value = New Date(2024, 4, 30)
            Answer()
            CType(Member(outlet, "btnUpload"), Button).PerformClick()
            ' DoEvents runs the messages queued by the click before the form is closed.
            Application.DoEvents()
            outlet.Close()
        Next
        ' Single fails if the second upload added a row instead of replacing the first one.
        Assert.Equal("18:30", Query("SELECT absence_tout FROM transaction_absence WHERE employee_fingerid = '3003'").Rows.Cast(Of DataRow).Single()("absence_tout"))
        Assert.Equal(1L, Count("transaction_absence WHERE employee_fingerid = '2001' AND absence_date = '2024-04-01'"))
    End Sub

    <Fact>
    Public Sub OutletUploadStoresThePosAttendanceOfThePeriod()
        Dim screen As Form = Open("uiTrnAbsenceOutlet")
        CType(Member(screen, "obj_Start_Date"), DateTimePicker).Value = New Date(2024, 4, 1)
        CType(Member(screen, "obj_end_date"), DateTimePicker).Value = New Date(2024, 4, 30)
        Answer()
        CType(Member(screen, "btnUpload"), Button).PerformClick()
        Application.DoEvents()
        Assert.Equal("1 Data successfully uploaded", Messages.Single)
        Assert.Equal(1L, Count("transaction_absence WHERE employee_fingerid = '2001' AND absence_date = '2024-04-01'"))
        screen.Close()
    End Sub

    <Fact>
    Public Sub EmployeePickerReturnsTheClickedEmployee()
        Dim screen As Form = Open("uiTrnAbsence")
        ' The dialog type is looked up by full name in the screen's assembly. If GetType returns
        ' Nothing, CreateInstance throws ArgumentNullException.
        Dim dlg As Form = CType(Activator.CreateInstance(screen.GetType.Assembly.GetType("DORDETRO.dlgSelect_Employee")), Form)
        ' CallByName with CallType.Let assigns the screen to the dialog's frmUI property before
        ' the dialog is shown.
        CallByName(dlg, "frmUI", CallType.Let, screen)
        dlg.Show()
        CType(Member(dlg, "btn_Load"), Button).PerformClick()
        Dim dgv As DataGridView = Grid(dlg, "DgvEmployee")
        Dim row As DataGridViewRow = dgv.Rows.Cast(Of DataGridViewRow).First(Function(r) Trim(CStr(r.Cells("employee_id").Value)) = "E0002")
        Invoke(dlg, "DgvEmployee_CellClick", dgv, New DataGridViewCellEventArgs(1, row.Index))
        CType(Member(dlg, "OK_Button"), Button).PerformClick()
        ' myRetObj is a VB Collection whose keys are compared without regard to case.
        Dim picked As Collection = CType(Member(dlg, "myRetObj"), Collection)
        Assert.Equal("E0002", Trim(CStr(picked("Employee_id"))))
        Assert.Equal("Siti Rahayu", CStr(picked("Employee_name")))
        screen.Close()
    End Sub

    <Fact>
    Public Sub UploadDataShowsSheet1OfTheChosenWorkbook()
        Dim screen As Form = Open("uiUploadData")
        ' The workbook is read from the data folder beside the test binaries.
        CType(Member(screen, "TextBox1"), TextBox).Text = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", "uiUploadData.xls")
        CType(Member(screen, "Button2"), Button).PerformClick()
        ' The new-row placeholder is skipped because this grid allows adding rows.
        Dim rows = Grid(screen, "DataGridView1").Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells("name").Value)).ToList()
        ' Both names must appear, in sheet order and with nothing else.
        Assert.Equal({"Budi Santoso", "Siti Rahayu"}, rows)
        screen.Close()
    End Sub
End Class
