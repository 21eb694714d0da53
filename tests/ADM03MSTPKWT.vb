Imports Xunit

''' <summary>006_ADM03MSTPKWT: the twenty master screens of one template (uiMstUmr end to end, the others by theories).</summary>
Public Class ADM03MSTPKWT
    ''' <summary>
    ''' The UMR list grid, read only by the end-to-end UMR test.
    ''' </summary>
    Private Shared Function Grid(ByVal screen As Form) As DataGridView
        Return CType(Member(screen, "DgvMstUmr"), DataGridView)
    End Function

    ''' <summary>
    ''' All stored UMR rows for one city, queried from the table itself rather than from the screen.
    ''' </summary>
    Private Shared Function Umr(ByVal city As String) As DataTable
        Return Query("SELECT * FROM master_umr WHERE umr_city = ?", city)
    End Function

    ' This part's program row of the screen (028 seeds another uiMstTraining), opened by its id.
    Private Shared Function Open(ByVal program As String) As Form
        ' The id of the first matching program row is passed on as text; with no match, Rows(0)
        ' throws. Inside this class every call to Open reaches this function, so each screen here
        ' is opened through its program row and not by its screen name.
        Return Ui.Open(Query("SELECT program_id FROM master_program WHERE program_ns = 'ADM03MSTPKWT' AND program_instance = ?", program).Rows(0)(0).ToString)
    End Function

    ' A copy of the table's first stored row under the id given, for a test to open and change.
    Private Shared Sub Copy(ByVal table As String, ByVal key As String, ByVal id As String)
        ' The first row in storage order (ORDER BY ctid) becomes JSON, its key field is
        ' overwritten with the id as text, and jsonb_populate_record turns that back into a row of
        ' the table's type, whose columns .* expands in table order for the INSERT.
        ' Copy("master_area", "area_id", "9010") thus adds a clone of the first stored area under
        ' 9010, the text id being cast to the key column's type.
        Query("INSERT INTO " & table & " SELECT (jsonb_populate_record(NULL::" & table & ", to_jsonb(s) || jsonb_build_object('" & key & "', ?::text))).* FROM " & table & " s ORDER BY ctid LIMIT 1 RETURNING " & key, id)
    End Sub

    Private Shared Function FirstShown(ByVal grid As DataGridView) As Integer
        ' Setting a grid's CurrentCell to a cell in a hidden column throws, so callers select a
        ' cell of the first visible column; First throws if no column is visible.
        Return grid.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.Visible).Index
    End Function

    ' Loads the list and double-clicks the row of the record with this id, as a user opens it.
    Private Shared Function OpenRecord(ByVal program As String, ByVal key As String, ByVal id As String) As Form
        Dim screen As Form = Open(program)
        Click(screen, "tbtnLoad")
        ' The list grid's name comes from the program name: "uiMstArea" loses its first two
        ' characters and becomes "DgvMstArea".
        Dim list As DataGridView = CType(Member(screen, "Dgv" & program.Substring(2)), DataGridView)
        ' Rows are matched on the bound record's key, trimmed so a space-padded stored id equals
        ' the one given; Single throws unless exactly one row matches.
        Dim i As Integer = (From r As DataGridViewRow In list.Rows Where CType(r.DataBoundItem, DataRowView)(key).ToString.Trim = id).Single.Index
        list.CurrentCell = list.Item(FirstShown(list), i)
        ' The grid's protected OnCellDoubleClick is called through reflection, so every
        ' CellDoubleClick handler the screen attached runs as on a real double-click, without the
        ' test naming any handler.
        GetType(DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(list, {New DataGridViewCellEventArgs(list.CurrentCell.ColumnIndex, i)})
        ' Lets the queued window messages run before the caller reads the opened record.
        Application.DoEvents()
        Return screen
    End Function

    <Fact>
    Public Sub UmrIsListedSavedOpenedAndDeleted()
        Dim screen As Form = Open("uiMstUmr")
        Click(screen, "tbtnLoad")
        ' The UMR list is expected to show every stored row at once, so its row count equals the
        ' table's.
        Assert.Equal(CInt(Query("SELECT count(*) AS n FROM master_umr").Rows(0)("n")), Grid(screen).Rows.Count)
        Click(screen, "tbtnNew")
        Click(screen, "tbtnNew")
        Enter(screen, "obj_Umr_city", Sub(c) c.Text = "Bogor")
        Enter(screen, "obj_umr_year", Sub(c) c.Text = "2026")
        Enter(screen, "obj_Umr_amount", Sub(c) c.Text = "4800000")
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Single)
        ' These checks read the table, so they see what the save wrote rather than the screen's
        ' copy.
        Assert.Equal("2026", Umr("Bogor").Rows(0)("umr_year").ToString)
        Assert.Equal("admin", Umr("Bogor").Rows(0)("createby").ToString)
        screen.Close()

        screen = Open("uiMstUmr")
        Click(screen, "tbtnLoad")
        ' The saved record is found by city after a fresh Load; Single throws if Bogor was stored
        ' twice or not at all.
        Dim i As Integer = (From r As DataGridViewRow In Grid(screen).Rows Where r.Cells("umr_city").Value.ToString = "Bogor").Single.Index
        Grid(screen).CurrentCell = Grid(screen).Item(1, i)
        ' Switching to the second tab, instead of double-clicking, is expected to show the current
        ' grid row in the fields.
        CType(Member(screen, "ftabMain"), TabControl).SelectedIndex = 1
        Application.DoEvents()
        Assert.Equal("Bogor", CType(Member(screen, "obj_Umr_city"), Control).Text)
        Answer(DialogResult.Yes)
        Click(screen, "tbtnDel")
        ' The delete is confirmed by the table having no Bogor row left.
        Assert.Equal(0, Umr("Bogor").Rows.Count)
        screen.Close()
    End Sub

    <Theory>
    <InlineData("uiMstArea", "DgvMstArea", "master_area")>
    <InlineData("uiMstDivision", "DgvMstDivision", "master_division")>
    <InlineData("uiMstGrade", "DgvMstGrade", "master_grade")>
    <InlineData("uiMstShift", "DgvMstShift", "master_shift")>
    <InlineData("uiMstPkwt", "DgvMstPkwt", "master_employeepkwt")>
    <InlineData("uiMstAbsenceperiod", "DgvMstAbsencePeriod", "master_absenceperiod")>
    <InlineData("uiMstAllowance", "DgvMstAllowance", "master_allowance")>
    <InlineData("uiMstDepartment", "DgvMstDepartment", "master_department")>
    <InlineData("uiMstEmployeetype", "DgvMstEmployeetype", "master_employeetype")>
    <InlineData("uiMstLocation", "DgvMstLocation", "master_location")>
    <InlineData("uiMstOvertime", "DgvMstOvertime", "master_overtime")>
    <InlineData("uiMstPkp", "DgvMstPkp", "master_pkp")>
    <InlineData("uiMstPlaceofbirth", "DgvMstPlaceofbirth", "master_placeofbirth")>
    <InlineData("uiMstPtkp", "DgvMstPtkp", "master_ptkp")>
    <InlineData("uiMstRace", "DgvMstRace", "master_race")>
    <InlineData("uiMstSalaryperiod", "DgvMstSalaryperiod", "master_salaryperiod")>
    <InlineData("uiMstThr", "DgvMstThr", "master_thr")>
    <InlineData("uiMstTraining", "DgvMstTraining", "master_trainingtype")>
    <InlineData("uiMstWorkSchemaMonth", "DgvMstWorkschemamonth", "master_workschemamonth")>
    Public Sub ListShowsTheMasterRows(ByVal program As String, ByVal grid As String, ByVal table As String)
        Dim screen As Form = Open(program)
        Click(screen, "tbtnLoad")
        ' Each listed master must show all of its table's rows in one grid.
        Assert.Equal(CInt(Query("SELECT count(*) AS n FROM " & table).Rows(0)("n")), CType(Member(screen, grid), DataGridView).Rows.Count)
        screen.Close()
    End Sub
    ' Leaving a changed new record and answering Yes writes it through the screen's OleDb procedures.
    <Theory>
    <InlineData("uiMstArea", "obj_Area_name", "master_area", "area_name")>
    <InlineData("uiMstDepartment", "obj_Department_name", "master_department", "department_name")>
    <InlineData("uiMstDivision", "obj_Division_name", "master_division", "division_name")>
    <InlineData("uiMstEmployeetype", "obj_Employeetype_name", "master_employeetype", "employeetype_name")>
    <InlineData("uiMstGrade", "obj_Grade_name", "master_grade", "grade_name")>
    <InlineData("uiMstLocation", "obj_Location_name", "master_location", "location_name")>
    <InlineData("uiMstOvertime", "obj_Overtime_name", "master_overtime", "overtime_name")>
    <InlineData("uiMstPkp", "obj_Pkp_name", "master_pkp", "pkp_name")>
    <InlineData("uiMstPlaceofbirth", "obj_Placeofbirth_name", "master_placeofbirth", "placeofbirth_name")>
    <InlineData("uiMstPtkp", "obj_Ptkp_name", "master_ptkp", "ptkp_name")>
    <InlineData("uiMstRace", "obj_Race_name", "master_race", "race_name")>
    <InlineData("uiMstShift", "obj_Shift_Name", "master_shift", "shift_name")>
    <InlineData("uiMstThr", "obj_Thr_religion", "master_thr", "thr_religion")>
    <InlineData("uiMstTraining", "obj_Trainingtype_name", "master_trainingtype", "trainingtype_name")>
    <InlineData("uiMstUmr", "obj_Umr_city", "master_umr", "umr_city")>
    <InlineData("uiMstPkwt", "obj_Employee_id", "master_employeepkwt", "employee_id")>
    Public Sub MoveAwayYesSavesTheRecord(ByVal program As String, ByVal field As String, ByVal table As String, ByVal column As String)
        Dim screen As Form = Open(program)
        Click(screen, "tbtnLoad")
        Click(screen, "tbtnNew")
        Click(screen, "tbtnNew")
        ' The text is distinct for each screen, so the cleanup below finds exactly the row this
        ' run saved.
        Enter(screen, field, Sub(c) c.Text = "Moved " & program)
        Answer(DialogResult.Yes)
        ' The third New is the move away from the changed record; Yes answers the question it
        ' raises, and the record is saved before the form is cleared.
        Click(screen, "tbtnNew")
        Assert.Contains("Data Saved", Messages)
        ' The field is empty again because the screen has moved on to a fresh record.
        Assert.Equal("", CType(Member(screen, field), Control).Text)
        ' Deleted again: the lists of other tests count these masters.
        Assert.Equal(1, Query("DELETE FROM " & table & " WHERE " & column & "::text = ? RETURNING 1", "Moved " & program).Rows.Count)
        screen.Close()
    End Sub

    ' An opened record renamed to a name of the same length is offered for saving on a move, and Yes saves it.
    <Theory>
    <InlineData("uiMstEmployeetype", "master_employeetype", "employeetype_id", "obj_Employeetype_name", "employeetype_name")>
    <InlineData("uiMstPkp", "master_pkp", "pkp_id", "obj_Pkp_name", "pkp_name")>
    Public Sub OpenedRecordEditedSameSizeIsSavedOnMove(ByVal program As String, ByVal table As String, ByVal key As String, ByVal field As String, ByVal column As String)
        ' A clone under 9009 is made and renamed Copy A directly in the table, so the screen opens
        ' a record with a known name.
        Copy(table, key, "9009")
        Query("UPDATE " & table & " SET " & column & " = 'Copy A' WHERE " & key & " = '9009' RETURNING 1")
        Dim screen As Form = OpenRecord(program, key, "9009")
        Enter(screen, field, Sub(c) c.Text = "Copy B")
        Answer(DialogResult.Yes)
        ' Going to the first record is the move that raises the save question here.
        Click(screen, "tbtnFirst")
        Assert.Contains("Data Saved", Messages)
        ' The delete matches both the id and the new name, so one deleted row proves the rename
        ' was written; it also removes the clone.
        Assert.Equal(1, Query("DELETE FROM " & table & " WHERE " & key & " = '9009' AND " & column & " = 'Copy B' RETURNING 1").Rows.Count)
        screen.Close()
    End Sub

    <Theory>
    <InlineData("uiMstAbsenceperiod", "master_absenceperiod", "absenceperiod_id")>
    <InlineData("uiMstAllowance", "master_allowance", "allowance_id")>
    <InlineData("uiMstArea", "master_area", "area_id")>
    <InlineData("uiMstDepartment", "master_department", "department_id")>
    <InlineData("uiMstDivision", "master_division", "division_id")>
    <InlineData("uiMstEmployeetype", "master_employeetype", "employeetype_id")>
    <InlineData("uiMstGrade", "master_grade", "grade_id")>
    <InlineData("uiMstLocation", "master_location", "location_id")>
    <InlineData("uiMstOvertime", "master_overtime", "overtime_id")>
    <InlineData("uiMstPkp", "master_pkp", "pkp_id")>
    <InlineData("uiMstPkwt", "master_employeepkwt", "employee_id", "E0001")>
    <InlineData("uiMstPlaceofbirth", "master_placeofbirth", "placeofbirth_id")>
    <InlineData("uiMstPtkp", "master_ptkp", "ptkp_id")>
    <InlineData("uiMstRace", "master_race", "race_id")>
    <InlineData("uiMstSalaryperiod", "master_salaryperiod", "salaryperiod_id")>
    <InlineData("uiMstShift", "master_shift", "shift_id")>
    <InlineData("uiMstThr", "master_thr", "thr_id")>
    <InlineData("uiMstTraining", "master_trainingtype", "trainingtype_id")>
    <InlineData("uiMstWorkSchemaMonth", "master_workschemamonth", "workschemamonth_id")>
    Public Sub RecordOpensFromTheListAndIsDeleted(ByVal program As String, ByVal table As String, ByVal key As String, Optional ByVal id As String = "9006")
        ' The clone takes the id given; PKWT passes E0001 because its key is an employee id, while
        ' the other screens keep the default.
        Copy(table, key, id)
        Dim screen As Form = OpenRecord(program, key, id)
        ' The field name is built from the key, as "obj_area_id" for area_id, and its trimmed text
        ' must equal the id opened.
        Assert.Equal(id, CType(Member(screen, "obj_" & key), Control).Text.Trim)
        ' The loading window is hidden again once the record is open.
        Assert.False(CType(Member(screen, "fLoadingIndicator"), Form).Visible)
        Answer(DialogResult.Yes)
        Click(screen, "tbtnDel")
        ' No row with that id may remain after the confirmed delete.
        Assert.Equal(0, Query("SELECT * FROM " & table & " WHERE " & key & " = ?", id).Rows.Count)
        screen.Close()
    End Sub

    ' A seeded grade or employee type opens with its detail rows (the screens pass the id through CInt).
    <Theory>
    <InlineData("uiMstGrade", "grade_id", "DgvMstPosition", "master_position")>
    <InlineData("uiMstEmployeetype", "employeetype_id", "DgvMstEmployeetypedetail", "master_employeetypedetail")>
    Public Sub SeededRecordOpensWithItsDetails(ByVal program As String, ByVal key As String, ByVal grid As String, ByVal detail As String)
        ' The smallest key in the detail table names a stored record that has at least one detail
        ' row; Trim drops any padding.
        Dim id As String = Query("SELECT min(" & key & ") FROM " & detail).Rows(0)(0).ToString.Trim
        ' Answer is queued before opening so any message box raised while loading is answered;
        ' Assert.Empty then requires that none was shown.
        Answer()
        Dim screen As Form = OpenRecord(program, key, id)
        Assert.Empty(Messages)
        ' The grid's add-row placeholder is left out, so only detail rows are compared with the
        ' table's count.
        Assert.Equal(Query("SELECT * FROM " & detail & " WHERE " & key & " = ?", id).Rows.Count, CType(Member(screen, grid), DataGridView).Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
        screen.Close()
    End Sub

    ' A seeded training type opens (its proxy passes the id as an Integer).
    <Fact>
    Public Sub SeededTrainingTypeOpens()
        Answer()
        ' The stored training type 101 must open with its name and without any message.
        Dim screen As Form = OpenRecord("uiMstTraining", "trainingtype_id", "101")
        Assert.Empty(Messages)
        Assert.Equal("Orientasi", CType(Member(screen, "obj_Trainingtype_name"), Control).Text)
        screen.Close()
    End Sub

    ' A stored detail row is shown with its record; Row Delete, Row Add and Save replace it in the database,
    ' and deleting the record deletes its detail rows.
    <Theory>
    <InlineData("uiMstDepartment", "master_department", "department_id", "DgvMstUnit", "master_unit", "unit_name")>
    <InlineData("uiMstDivision", "master_division", "division_id", "DgvMstDepartment", "master_department", "department_name")>
    <InlineData("uiMstEmployeetype", "master_employeetype", "employeetype_id", "DgvMstEmployeetypedetail", "master_employeetypedetail", "employeetypedetail_name")>
    <InlineData("uiMstGrade", "master_grade", "grade_id", "DgvMstPosition", "master_position", "position_name")>
    <InlineData("uiMstOvertime", "master_overtime", "overtime_id", "DgvMstOvertimedetail", "master_overtimedetail", "overtimedetail_amount")>
    Public Sub DetailRowsAreDeletedAddedAndSaved(ByVal program As String, ByVal table As String, ByVal key As String, ByVal grid As String, ByVal detail As String, ByVal column As String)
        ' The clone under 9007 gets one detail row whose column holds 1, so the record opens with
        ' exactly one detail row.
        Copy(table, key, "9007")
        Query("INSERT INTO " & detail & " (" & key & ", " & column & ") VALUES (?, '1') RETURNING " & key, "9007")
        Dim screen As Form = OpenRecord(program, key, "9007")
        Dim rows As DataGridView = CType(Member(screen, grid), DataGridView)
        Assert.Equal(1, rows.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
        ' The stored detail row is selected in its first visible column so that Row Delete acts on
        ' it.
        rows.CurrentCell = rows.Item(FirstShown(rows), 0)
        Click(screen, "tbtnRowDel")
        Click(screen, "tbtnRowAdd")
        ' The row just added is the current one; its value 2 tells it apart from the deleted row's
        ' 1.
        rows.CurrentRow.Cells(column).Value = "2"
        Answer()
        Click(screen, "tbtnSave")
        Assert.Contains("Data Saved", Messages)
        Assert.Equal(1, Query("SELECT * FROM " & detail & " WHERE " & key & " = ?", "9007").Rows.Count)
        ' One detail row in all, and one holding 2, together show that Save removed the old row
        ' and inserted the new one.
        Assert.Equal(1, Query("SELECT * FROM " & detail & " WHERE " & key & " = ? AND " & column & " = '2'", "9007").Rows.Count)
        Answer(DialogResult.Yes)
        Click(screen, "tbtnDel")
        ' Deleting the record must leave none of its detail rows in the table.
        Assert.Equal(0, Query("SELECT * FROM " & detail & " WHERE " & key & " = ?", "9007").Rows.Count)
        screen.Close()
    End Sub

    ' Two new grades, each with a position, are saved one after the other by Save or by leaving them (New, Yes):
    ' each position takes its id from the database, not the screen's local 10, and each grade reopens with it.
    <Theory>
    <InlineData("tbtnSave")>
    <InlineData("tbtnNew")>
    Public Sub NewGradesWithAPositionAreSavedAndReopen(ByVal saveBy As String)
        Dim screen As Form = Open("uiMstGrade")
        ' The first New happens before the loop; each pass then presses New again before entering
        ' its grade.
        Click(screen, "tbtnNew")
        For Each name As String In {"Grade A", "Grade B"}
            Click(screen, "tbtnNew")
            Answer()
            Click(screen, "tbtnSave") ' refused without a name, it turns Add Row on for the new grade
            Enter(screen, "obj_Grade_name", Sub(c) c.Text = name)
            Click(screen, "tbtnRowAdd")
            ' The position goes into the current row after Add Row and carries the grade's name,
            ' so each reopened grade can be checked against its own position.
            CType(Member(screen, "DgvMstPosition"), DataGridView).CurrentRow.Cells("position_name").Value = "Staff " & name
            ' Yes is queued for either way of saving; with tbtnNew it answers the question asked
            ' on leaving the edited grade.
            Answer(DialogResult.Yes)
            Click(screen, saveBy)
            ' Last is used because the refused Save earlier in the same pass also left a message.
            Assert.Equal("Data Saved", Messages.Last)
        Next
        screen.Close()
        For Each name As String In {"Grade A", "Grade B"}
            ' Each grade is found by its name in the table; Trim drops padding from the id.
            Dim id As String = Query("SELECT grade_id FROM master_grade WHERE grade_name = ?", name).Rows(0)(0).ToString.Trim
            screen = OpenRecord("uiMstGrade", "grade_id", id)
            ' Joining objNewThread waits until that thread has ended, so the position grid is read
            ' only after it finishes.
            CType(Member(screen, "objNewThread"), Threading.Thread).Join()
            Assert.Equal("Staff " & name, CType(Member(screen, "DgvMstPosition"), DataGridView).Rows(0).Cells("position_name").Value)
            screen.Close()
            ' Positions are deleted before the grade they belong to, and each grade is removed
            ' right after it is checked.
            Query("DELETE FROM master_position WHERE grade_id = ? RETURNING 1", id)
            Query("DELETE FROM master_grade WHERE grade_id = ? RETURNING 1", id)
        Next
    End Sub

    ' An opened shift, edited and saved, is updated (its audit columns keep the screen's spelling).
    <Fact>
    Public Sub OpenedShiftIsEditedAndSaved()
        Copy("master_shift", "shift_id", "9008")
        Dim screen As Form = OpenRecord("uiMstShift", "shift_id", "9008")
        ' The name is edited only after objNewThread has ended.
        CType(Member(screen, "objNewThread"), Threading.Thread).Join()
        Enter(screen, "obj_Shift_Name", Sub(c) c.Text = "Malam")
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Single)
        ' The delete matches the new name and shift_modifyby admin, so one deleted row proves both
        ' were saved; it also removes the clone.
        Assert.Equal(1, Query("DELETE FROM master_shift WHERE shift_id = '9008' AND shift_name = 'Malam' AND shift_modifyby = 'admin' RETURNING 1").Rows.Count)
        screen.Close()
    End Sub

    ' Generate saves the new month first, then makes a day row for each of its dates.
    <Fact>
    Public Sub WorkSchemaGenerateSavesTheMonthAndMakesItsDays()
        Dim screen As Form = Open("uiMstWorkSchemaMonth")
        Click(screen, "tbtnLoad")
        Click(screen, "tbtnNew")
        Click(screen, "tbtnNew")
        ' Month 2 is chosen by value and the year by its first item; the queries below take that
        ' item to be two years after the current year.
        Enter(screen, "obj_Workschemamonth_month", Sub(c) CType(c, ComboBox).SelectedValue = "2")
        Enter(screen, "obj_Workschemamonth_year", Sub(c) CType(c, ComboBox).SelectedIndex = 0)
        Answer()
        ' Generate is clicked through the button itself; the queued Answer covers the message of
        ' the save it does first.
        Enter(screen, "btnGenerate", Sub(c) CType(c, Button).PerformClick())
        Assert.Equal("Data Saved", Messages.Single)
        ' DaysInMonth gives 28 or 29 for month 2 depending on the year, and both the table and the
        ' grid must hold one row per day.
        Dim days As Integer = Date.DaysInMonth(Now.Year + 2, 2)
        ' The day rows are found through their month's row, joined on workschemamonth_id and
        ' filtered by month and year.
        Assert.Equal(days, Query("SELECT d.* FROM master_workschemamonthdetail d JOIN master_workschemamonth m USING (workschemamonth_id) WHERE m.workschemamonth_month = 2 AND m.workschemamonth_year = " & (Now.Year + 2)).Rows.Count)
        Assert.Equal(days, CType(Member(screen, "DgvMstWorkschemamonthdetail"), DataGridView).Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
        ' A day edited and saved reopens in its place: the days in date order.
        CType(Member(screen, "DgvMstWorkschemamonthdetail"), DataGridView).Rows(2).Cells("workschemamonthdetail_description").Value = "Rapat"
        ' Saves the third day's new description; the message of this save is not checked.
        Click(screen, "tbtnSave")
        ' Saved once, the day is not sent again.
        Answer()
        Click(screen, "tbtnSave")
        ' The second Save, with nothing changed since, must report no changes, showing the saved
        ' day is not sent again.
        Assert.Equal("All changes has been saved", Messages.Single)
        Dim id As String = CType(Member(screen, "obj_Workschemamonth_id"), Control).Text
        screen.Close()
        ' The month is reopened from the list by its id, so its days are read back from the
        ' database.
        screen = OpenRecord("uiMstWorkSchemaMonth", "workschemamonth_id", id)
        Dim dates = (From r As DataGridViewRow In CType(Member(screen, "DgvMstWorkschemamonthdetail"), DataGridView).Rows Where Not r.IsNewRow Select CDate(r.Cells("workschemamonthdetail_date").Value)).ToList
        ' The dates must equal their own sorted copy, that is, be listed in ascending date order.
        Assert.Equal(dates.OrderBy(Function(d) d), dates)
        Assert.Equal(days, dates.Count)
        screen.Close()
    End Sub
    ' Types each "control=value" of fields into the screen (a bound combo takes the value as its SelectedValue).
    Private Shared Sub Fill(ByVal screen As Form, ByVal fields As String)
        ' Each pair is split at its first '=': the text before is the control name and everything
        ' after is the value, so a value may itself hold '='; "obj_Area_name=New area" enters New
        ' area into obj_Area_name.
        For Each f As String In fields.Split("|"c)
            Dim v As String = f.Substring(f.IndexOf("="c) + 1)
            ' A combo with a DataSource is given the value as its SelectedValue, so callers pass
            ' the stored code rather than the shown text; any other control gets the value as
            ' Text.
            Enter(screen, f.Split("="c)(0), Sub(c) If TypeOf c Is ComboBox AndAlso CType(c, ComboBox).DataSource IsNot Nothing Then CType(c, ComboBox).SelectedValue = v Else c.Text = v)
        Next
    End Sub

    ' New, the required fields, Save: the record lands in the master table.
    <Theory>
    <InlineData("uiMstAbsenceperiod", "master_absenceperiod", "absenceperiod_year", "obj_Absenceperiod_tahun=2031|obj_Absenceperiod_startdate=21|obj_Absenceperiod_enddate=20")>
    <InlineData("uiMstAllowance", "master_allowance", "allowance_name", "obj_Allowance_name=New allowance|obj_Allowance_description=d|obj_allowance_amount=1000")>
    <InlineData("uiMstArea", "master_area", "area_name", "obj_Area_name=New area")>
    <InlineData("uiMstDivision", "master_division", "division_name", "obj_Division_name=New division|obj_Company_id=C01|obj_Office_id=HO")>
    <InlineData("uiMstEmployeetype", "master_employeetype", "employeetype_name", "obj_Employeetype_name=New type")>
    <InlineData("uiMstGrade", "master_grade", "grade_name", "obj_Grade_name=New grade|obj_Grade_level=3")>
    <InlineData("uiMstLocation", "master_location", "location_name", "obj_Location_name=New location|obj_Location_code=NL|obj_Location_kpp=KPP")>
    <InlineData("uiMstOvertime", "master_overtime", "overtime_name", "obj_Overtime_name=New overtime|obj_Overtime_hour1=1|obj_Overtime_hour2=1|obj_Overtime_hour3=1|obj_Overtime_hour4=1|obj_Overtime_hour5=1|obj_Overtime_hour6=1|obj_Overtime_hour7=1|obj_Overtime_hour8=1|obj_Overtime_hour9=1|obj_Overtime_hour10=1")>
    <InlineData("uiMstPkp", "master_pkp", "pkp_name", "obj_Pkp_name=New pkp|obj_Pkp_min=1|obj_Pkp_max=100|obj_Pkp_percentage=5|obj_Pkp_amount=1")>
    <InlineData("uiMstPlaceofbirth", "master_placeofbirth", "placeofbirth_name", "obj_Placeofbirth_name=New place")>
    <InlineData("uiMstPtkp", "master_ptkp", "ptkp_name", "obj_Ptkp_name=New ptkp|obj_Ptkp_amount=1000")>
    <InlineData("uiMstRace", "master_race", "race_name", "obj_Race_name=New race")>
    <InlineData("uiMstSalaryperiod", "master_salaryperiod", "salaryperiod_tahun", "obj_Salaryperiod_tahun=2031|obj_Salaryperiod_startdate=21|obj_Salaryperiod_enddate=20")>
    <InlineData("uiMstShift", "master_shift", "shift_name", "obj_Shift_Name=New shift|obj_Shift_id=S9|obj_Shift_Starttime=08:00:00|obj_Shift_endtime=17:00:00")>
    <InlineData("uiMstThr", "master_thr", "thr_religion", "obj_Thr_religion=New religion")>
    <InlineData("uiMstTraining", "master_trainingtype", "trainingtype_name", "obj_Trainingtype_name=New training")>
    Public Sub NewRecordIsSaved(ByVal program As String, ByVal table As String, ByVal column As String, ByVal fields As String)
        Dim screen As Form = Open(program)
        Click(screen, "tbtnNew")
        Click(screen, "tbtnNew")
        Fill(screen, fields)
        Answer()
        Click(screen, "tbtnSave")
        ' The cleanup after this deletes by the first pair's value, so each row of data must list
        ' first the field that fills the column named: New area for area_name.
        Assert.Contains("Data Saved", Messages)
        ' Deleted again: other parts' tests list these masters.
        Assert.Equal(1, Query("DELETE FROM " & table & " WHERE " & column & "::text = ? RETURNING 1", fields.Split("|"c)(0).Split("="c)(1)).Rows.Count)
        screen.Close()
    End Sub

    ' FormError refuses a record without its required field, and nothing is written.
    <Fact>
    Public Sub SaveRefusesAnEmptyRequiredField()
        Dim screen As Form = Open("uiMstRace")
        ' The count is kept as the query returned it and compared with the same query after the
        ' refused save.
        Dim before As Object = Query("SELECT count(*) FROM master_race").Rows(0)(0)
        Click(screen, "tbtnNew")
        Click(screen, "tbtnNew")
        Answer()
        Click(screen, "tbtnSave")
        ' Messages.Single requires the refusal to be the only message shown.
        Assert.Equal("Race Name Can't be Empty!!!", Messages.Single)
        Assert.Equal(before, Query("SELECT count(*) FROM master_race").Rows(0)(0))
        screen.Close()
    End Sub

    ' A category search lists the rows whose column matches the text (ID/TAHUN exactly or as a part, NAME/DESCRIPTION as a part).
    <Theory>
    <InlineData("uiMstArea", "NAME", "master_area", "area_id", "area_name", "Jawa")>
    <InlineData("uiMstAllowance", "DESCRIPTION", "master_allowance", "allowance_id", "allowance_description", "makan")>
    <InlineData("uiMstLocation", "ID", "master_location", "location_id", "location_id", "1")>
    <InlineData("uiMstSalaryperiod", "TAHUN", "master_salaryperiod", "salaryperiod_id", "salaryperiod_tahun", "2025")>
    <InlineData("uiMstThr", "NAME", "master_thr", "thr_id", "thr_religion", "Islam")>
    <InlineData("uiMstUmr", "DESCRIPTION", "master_umr", "umr_id", "umr_city", "Band")>
    Public Sub CategorySearchFilters(ByVal program As String, ByVal category As String, ByVal table As String, ByVal key As String, ByVal column As String, ByVal text As String)
        ' A row under key 9008 is added, with 1999 in the searched column unless that column is
        ' the key, so the table holds a row the search text does not match; ON CONFLICT DO NOTHING
        ' lets a rerun find it already stored.
        Query("INSERT INTO " & table & " (" & key & If(column = key, ") VALUES ('9008')", ", " & column & ") VALUES ('9008', '1999')") & " ON CONFLICT DO NOTHING RETURNING " & key)
        Dim screen As Form = Open(program)
        CType(Member(screen, "chkCategories"), CheckBox).Checked = True
        CType(Member(screen, "cboCategories"), ComboBox).SelectedItem = category
        CType(Member(screen, "txtSearchID"), TextBox).Text = text
        ' Load runs the search with the category and text set above.
        Click(screen, "tbtnLoad")
        ' The expected count uses = for ID and a LIKE on the text surrounded by % for the other
        ' categories, on the column cast to text.
        Dim expected As Integer = CInt(Query("SELECT count(*) FROM " & table & " WHERE " & column & "::text " & If(category = "ID", "= ?", "LIKE '%' || ? || '%'"), text).Rows(0)(0))
        ' The range requires the search to match at least one row and to leave at least one out,
        ' so an unfiltered list fails it.
        Assert.InRange(expected, 1, CInt(Query("SELECT count(*) FROM " & table).Rows(0)(0)) - 1)
        Assert.Equal(expected, CType(Member(screen, "Dgv" & program.Substring(2)), DataGridView).Rows.Count)
        screen.Close()
        ' The extra row is removed after the screen is closed.
        Query("DELETE FROM " & table & " WHERE " & key & "::text = ? RETURNING " & key, "9008")
    End Sub

    ' Choosing a company limits the offices, an office the divisions; the department is then saved under them.
    <Fact>
    Public Sub DepartmentCombosCascadeAndSave()
        ' An office under another company is added so the company filter has a row to leave out.
        Query("INSERT INTO master_office (office_id, company_id, office_name) VALUES ('O99', 'C99', 'Other') ON CONFLICT DO NOTHING RETURNING office_id")
        Dim screen As Form = Open("uiMstDepartment")
        Click(screen, "tbtnNew")
        Click(screen, "tbtnNew")
        Fill(screen, "obj_Department_name=New department|obj_Company_id=C01")
        ' The DropDown handler is raised by hand so the office list is filled for the company just
        ' chosen.
        Invoke(screen, "obj_Office_id_DropDown", Nothing, EventArgs.Empty)
        Dim offices As DataTable = CType(CType(Member(screen, "obj_Office_id"), ComboBox).DataSource, DataTable)
        ' The option with office_id 0 is left out of the count, so only the other options are
        ' compared with the table's offices of C01.
        Assert.Equal(Query("SELECT office_id FROM master_office WHERE company_id = 'C01'").Rows.Count, offices.Select("office_id <> '0'").Length)
        Fill(screen, "obj_Office_id=HO")
        ' Likewise the division list is filled for the office just chosen.
        Invoke(screen, "obj_Division_id_DropDown", Nothing, EventArgs.Empty)
        Dim divisions As DataTable = CType(CType(Member(screen, "obj_Division_id"), ComboBox).DataSource, DataTable)
        Assert.Equal(Query("SELECT division_id FROM master_division WHERE office_id = 'HO'").Rows.Count, divisions.Select("division_id <> '0'").Length)
        Fill(screen, "obj_Division_id=DIV2")
        Answer()
        Click(screen, "tbtnSave")
        Assert.Contains("Data Saved", Messages)
        ' The department is deleted by name and the division it stored comes back, which must be
        ' DIV2.
        Assert.Equal("DIV2", Query("DELETE FROM master_department WHERE department_name = 'New department' RETURNING division_id").Rows(0)(0).ToString.Trim)
        ' The extra office is removed as well.
        Query("DELETE FROM master_office WHERE office_id = 'O99' RETURNING 1")
        screen.Close()
    End Sub

    ' A unit stored without company and division takes the department's on Save.
    <Fact>
    Public Sub DepartmentUnitWithoutDivisionTakesTheDepartments()
        ' A cloned department gets a unit row holding only its department id and name, so its
        ' company and division are empty.
        Copy("master_department", "department_id", "9017")
        Query("INSERT INTO master_unit (department_id, unit_name) VALUES (?, 'Kas') RETURNING unit_id", "9017")
        Dim screen As Form = OpenRecord("uiMstDepartment", "department_id", "9017")
        Answer()
        ' The test expects a Save of the opened department, with no edits, to fill the unit's
        ' company and division.
        Click(screen, "tbtnSave")
        Assert.Contains("Data Saved", Messages)
        ' The join requires the unit's division and company to equal those of its department.
        Assert.Equal(1, Query("SELECT * FROM master_unit u JOIN master_department d USING (department_id) WHERE d.department_id = ? AND u.division_id = d.division_id AND u.company_id = d.company_id", "9017").Rows.Count)
        ' The unit is removed before its department.
        Query("DELETE FROM master_unit WHERE department_id = ? RETURNING 1", "9017")
        Query("DELETE FROM master_department WHERE department_id = ? RETURNING 1", "9017")
        screen.Close()
    End Sub

    ' The work schema list filtered with the month left at " -- PILIH -- " keeps every month of the chosen year.
    <Fact>
    Public Sub WorkSchemaListFiltersByYearWithAnyMonth()
        Dim screen As Form = Open("uiMstWorkSchemaMonth")
        CType(Member(screen, "chkMonth"), CheckBox).Checked = True
        ' The month filter is on but left at its placeholder value 0, while the year is typed in.
        CType(Member(screen, "cmbMonth"), ComboBox).SelectedValue = "0"
        CType(Member(screen, "cmbYear"), ComboBox).Text = "2025"
        Answer()
        Click(screen, "tbtnLoad")
        ' Answer is queued before Load so a message would be caught; none may appear.
        Assert.Empty(Messages)
        Dim expected As Integer = CInt(Query("SELECT count(*) FROM master_workschemamonth WHERE workschemamonth_year = 2025").Rows(0)(0))
        ' At least one month of that year must be stored, or the count check would prove nothing.
        Assert.InRange(expected, 1, Integer.MaxValue)
        Assert.Equal(expected, CType(Member(screen, "DgvMstWorkschemamonth"), DataGridView).Rows.Count)
        screen.Close()
    End Sub

    ' The Office filter of the PKWT list keeps the contracts of that office's employees (criteria on a.).
    <Fact>
    Public Sub PkwtListFiltersByOffice()
        ' The office of employee E0002 is the one filtered on below.
        Dim office As String = Query("SELECT office_id FROM master_employee WHERE employee_id = 'E0002'").Rows(0)(0).ToString.Trim
        ' A contract is added for the highest-id employee of a different office, so the filter has
        ' a contract to leave out; ON CONFLICT DO NOTHING lets a rerun find it stored.
        Query("INSERT INTO master_employeepkwt (employee_id) SELECT employee_id FROM master_employee WHERE office_id <> ? ORDER BY employee_id DESC LIMIT 1 ON CONFLICT DO NOTHING RETURNING employee_id", office)
        Dim screen As Form = Open("uiMstPkwt")
        CType(Member(screen, "chkOffice"), CheckBox).Checked = True
        ' The office list is filled through its DropDown handler before the office is chosen by
        ' value.
        Invoke(screen, "cboOffice_DropDown", Nothing, EventArgs.Empty)
        CType(Member(screen, "cboOffice"), ComboBox).SelectedValue = office
        Click(screen, "tbtnLoad")
        ' The expected contracts are those joined to employees of that office.
        Dim expected As Integer = CInt(Query("SELECT count(*) FROM master_employeepkwt p JOIN master_employee a USING (employee_id) WHERE a.office_id = ?", office).Rows(0)(0))
        Assert.InRange(expected, 1, CInt(Query("SELECT count(*) FROM master_employeepkwt").Rows(0)(0)) - 1)
        Assert.Equal(expected, CType(Member(screen, "DgvMstPkwt"), DataGridView).Rows.Count)
        screen.Close()
    End Sub

    ' The ID and NAME searches of the PKWT list name the employee's columns alone.
    <Fact>
    Public Sub PkwtListSearchesByIdAndName()
        Dim name As String = Query("SELECT employee_name FROM master_employee WHERE employee_id = 'E0002'").Rows(0)(0).ToString
        ' The search by ID and then the search by name each run on a freshly opened screen.
        For Each search In {({"ID", "E0002"}), ({"NAME", name})}
            Dim screen As Form = Open("uiMstPkwt")
            CType(Member(screen, "chkCategories"), CheckBox).Checked = True
            CType(Member(screen, "cboCategories"), ComboBox).SelectedItem = search(0)
            CType(Member(screen, "txtSearch"), TextBox).Text = search(1)
            Answer()
            Click(screen, "tbtnLoad")
            Assert.Empty(Messages)
            ' Both searches must list exactly one contract, the one of E0002.
            Assert.Equal({"E0002"}, From r As DataGridViewRow In CType(Member(screen, "DgvMstPkwt"), DataGridView).Rows Select CStr(r.Cells("employee_id").Value).Trim)
            screen.Close()
        Next
    End Sub

    ' New PKWT: the typed employee's contract is saved with today as its start and the end chosen.
    <Fact>
    Public Sub PkwtNewContractIsSaved()
        Dim screen As Form = Open("uiMstPkwt")
        Click(screen, "tbtnNew")
        Click(screen, "tbtnNew")
        Enter(screen, "obj_Employee_id", Sub(c) c.Text = "E0014")
        ' Only the end date is chosen; the start is left as the screen sets it.
        Enter(screen, "obj_Employee_periode2", Sub(c) CType(c, DateTimePicker).Value = #1/31/2031#)
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Single)
        ' The new contract is deleted and read back in one query, which also cleans it up.
        Dim saved As DataRow = Query("DELETE FROM master_employeepkwt WHERE employee_id = 'E0014' RETURNING *").Rows(0)
        Assert.Equal(#1/31/2031#, CDate(saved("employee_periode2")).Date)
        ' The start date is expected to be today.
        Assert.Equal(Now.Date, CDate(saved("employee_periode1")).Date)
        screen.Close()
    End Sub

    ' The department screen's layout comes from its resources: the tabs fill the screen below the toolbar.
    <Fact>
    Public Sub DepartmentTabsLieBelowTheToolbar()
        Dim screen As Form = Open("uiMstDepartment")
        Dim tabs As Control = CType(Member(screen, "ftabMain"), Control)
        ' Owner is the toolbar holding the New button; the tab control's top must be at or below
        ' its bottom edge, and the tabs taller than 400 pixels.
        Assert.True(tabs.Top >= CType(Member(screen, "tbtnNew"), ToolStripItem).Owner.Bottom)
        Assert.True(tabs.Height > 400)
        screen.Close()
    End Sub

    ' The unit dialog's Delete Row deletes the unit picked, and Save removes it from the database.
    <Fact>
    Public Sub UnitDialogDeleteRowDeletesThePickedUnit()
        ' Two units under DEP1: one to delete through the dialog and one that must stay.
        Query("INSERT INTO master_unit (unit_id, company_id, division_id, department_id, unit_name) VALUES ('UNT8', 'C01', 'DIV1', 'DEP1', 'Gone'), ('UNT9', 'C01', 'DIV1', 'DEP1', 'Kept') RETURNING 1")
        Dim screen As Form = OpenRecord("uiMstDivision", "division_id", "DIV1")
        Dim departments As DataGridView = CType(Member(screen, "DgvMstDepartment"), DataGridView)
        Dim row As Integer = (From r As DataGridViewRow In departments.Rows Where Not r.IsNewRow AndAlso r.Cells("department_id").Value.ToString.Trim = "DEP1").Single.Index
        ' The dialog opens modally, so the call below does not return until it closes; a 50 ms
        ' timer, whose ticks still run inside the modal loop, finds the dialog and works it.
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim dlg As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Name = "dlgTrnuom" AndAlso f.Visible AndAlso f.Modal)
                                   ' Acted on once its Load is done: the Load binds the units last.
                                   If dlg Is Nothing OrElse CType(Member(dlg, "DgvMstUnit"), DataGridView).DataSource Is Nothing Then Return
                                   ' Stopped before acting so no later tick acts on the dialog
                                   ' again.
                                   timer.Stop()
                                   Dim units As DataGridView = CType(Member(dlg, "DgvMstUnit"), DataGridView)
                                   ' The name cell of the Gone unit is made current so that Row
                                   ' Delete removes that unit.
                                   units.CurrentCell = units.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("unit_name").Value) = "Gone").Cells("unit_name")
                                   Click(dlg, "tbtnRowDel")
                                   Answer()
                                   Click(dlg, "tbtnSave")
                                   ' Closing the dialog lets the blocked click call below return.
                                   dlg.Close()
                               End Sub
        timer.Start()
        ' A click on the department row's btnUnit cell is what opens the unit dialog.
        Invoke(screen, "DgvMstDepartment_CellClick", departments, New DataGridViewCellEventArgs(departments.Columns("btnUnit").Index, row))
        ' Single requires exactly one of the two units to remain, and it must be Kept.
        Assert.Equal("Kept", Query("SELECT unit_name FROM master_unit WHERE unit_id IN ('UNT8', 'UNT9')").Rows.Cast(Of DataRow).Single()(0).ToString)
        ' Kept is removed after the check.
        Query("DELETE FROM master_unit WHERE unit_id = 'UNT9' RETURNING 1")
        screen.Close()
    End Sub

    ' A department's Unit button opens dlgTrnuom with that department's units; an added unit is saved under it.
    <Fact>
    Public Sub DivisionUnitButtonOpensAndSavesUnits()
        Dim screen As Form = OpenRecord("uiMstDivision", "division_id", "DIV1")
        Dim departments As DataGridView = CType(Member(screen, "DgvMstDepartment"), DataGridView)
        Dim row As Integer = (From r As DataGridViewRow In departments.Rows Where Not r.IsNewRow AndAlso r.Cells("department_id").Value.ToString.Trim = "DEP1").Single.Index
        ' Stays -1 until the timer reads the dialog, so the check below fails if the dialog was
        ' never handled.
        Dim shown As Integer = -1
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim dlg As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Name = "dlgTrnuom" AndAlso f.Visible AndAlso f.Modal)
                                   ' Acted on once its Load is done: the Load binds the units last.
                                   If dlg Is Nothing OrElse CType(Member(dlg, "DgvMstUnit"), DataGridView).DataSource Is Nothing Then Return
                                   timer.Stop()
                                   Dim units As DataGridView = CType(Member(dlg, "DgvMstUnit"), DataGridView)
                                   shown = units.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow)
                                   Click(dlg, "tbtnRowAdd")
                                   ' The added row is the last data row: with 3 stored units and
                                   ' the add-row placeholder, Count is 5 after Row Add, and the
                                   ' index is 5 - 1 - 1 = 3.
                                   units.Rows(units.Rows.Count - 1 - If(units.AllowUserToAddRows, 1, 0)).Cells("unit_name").Value = "New unit"
                                   Answer()
                                   Click(dlg, "tbtnSave")
                                   dlg.Close()
                               End Sub
        timer.Start()
        Invoke(screen, "DgvMstDepartment_CellClick", departments, New DataGridViewCellEventArgs(departments.Columns("btnUnit").Index, row))
        ' Units named New unit are left out so the count matches what the dialog showed before the
        ' add.
        Assert.Equal(Query("SELECT * FROM master_unit WHERE department_id = 'DEP1' AND unit_name <> 'New unit'").Rows.Count, shown)
        Assert.Contains("Data Saved", Messages)
        ' One deleted row proves the unit was saved under DEP1, and the delete clears it.
        Assert.Equal(1, Query("DELETE FROM master_unit WHERE department_id = 'DEP1' AND unit_name = 'New unit' RETURNING 1").Rows.Count)
        screen.Close()
    End Sub

    ' The unit dialog's Ok closes it; its grid has no pick column, so it hands back no unit.
    <Fact>
    Public Sub UnitDialogOkClosesWithNoUnitPicked()
        Dim screen As Form = OpenRecord("uiMstDivision", "division_id", "DIV1")
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim dlg As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Name = "dlgTrnuom" AndAlso f.Visible AndAlso f.Modal)
                                   If dlg Is Nothing OrElse CType(Member(dlg, "DgvMstUnit"), DataGridView).DataSource Is Nothing Then Return
                                   timer.Stop()
                                   ' Closes through the dialog's own button; if that throws, the
                                   ' dialog is closed directly so the modal call can still return.
                                   Try
                                       CType(Member(dlg, "btnclose"), Button).PerformClick()
                                   Catch ex As Exception
                                       dlg.Close()
                                   End Try
                               End Sub
        timer.Start()
        ' Invoke returns the result of dlgMstUnit_Open, which must be empty when the dialog is
        ' left with no unit picked.
        Assert.Equal("", Invoke(screen, "dlgMstUnit_Open", "DEP1"))
        screen.Close()
    End Sub

    ' A department renamed alone is saved when the user moves on and answers Yes.
    <Fact>
    Public Sub DivisionDepartmentEditIsSavedOnMove()
        Dim screen As Form = OpenRecord("uiMstDivision", "division_id", "DIV1")
        ' The rename is made in the screen's department table itself, not through a grid cell.
        Dim departments As DataTable = CType(Member(screen, "tbl_MstDepartment"), DataTable)
        departments.Rows.Cast(Of DataRow).Single(Function(r) r("department_id").ToString.Trim = "DEP1")("department_name") = "Personalia Baru"
        Answer(DialogResult.Yes)
        Click(screen, "tbtnFirst")
        Assert.Contains("Data Saved", Messages)
        ' The update restores the old name and must touch exactly one row, which proves the new
        ' name was saved.
        Assert.Equal(1, Query("UPDATE master_department SET department_name = 'Personalia' WHERE department_id = 'DEP1' AND department_name = 'Personalia Baru' RETURNING 1").Rows.Count)
        screen.Close()
    End Sub

    <Fact>
    Public Sub PagerMovesBackAfterMovingOn()
        Dim screen As Form = Open("uiMstArea")
        ' The row box is set to 1 before Load; the test then expects the list to have a second
        ' page.
        CType(Member(screen, "bnrow"), ToolStripItem).Text = "1"
        Answer()
        Click(screen, "tbtnLoad")
        Click(screen, "bnMoveNextItem")
        Assert.Equal("2", CType(Member(screen, "bnpage"), ToolStripItem).Text)
        ' On page two the Previous button must be enabled.
        Assert.True(CType(Member(screen, "bnMovePreviousItem"), ToolStripItem).Enabled)
        Click(screen, "bnMovePreviousItem")
        Assert.Equal("1", CType(Member(screen, "bnpage"), ToolStripItem).Text)
        screen.Close()
    End Sub

    ' A field caption of the designers' small fixed size (125x13) draws its text.
    <Fact>
    Public Sub FieldCaptionIsDrawn()
        Dim screen As Form = Open("uiMstArea")
        Dim caption As Label = CType(Member(screen, "lbl_Area_name"), Label)
        ' The caption is drawn into a bitmap of its own size; any pixel with brightness under 0.5
        ' counts as drawn text.
        Using image As New Bitmap(caption.Width, caption.Height)
            caption.DrawToBitmap(image, New Rectangle(Point.Empty, caption.Size))
            Assert.True(Enumerable.Range(0, image.Width).Any(Function(x) Enumerable.Range(0, image.Height).Any(Function(y) image.GetPixel(x, y).GetBrightness < 0.5)))
        End Using
        screen.Close()
    End Sub

    ' A new area refused by the service (its ID is taken) stays new: with the ID corrected, Save adds it
    ' and leaves the area that holds the first ID as it was.
    <Fact>
    Public Sub RefusedNewAreaIsAddedOnTheNextSave()
        ' A clone under 9010 whose name is kept, to check that the later saves leave it alone.
        Copy("master_area", "area_id", "9010")
        Dim name As String = Query("SELECT area_name FROM master_area WHERE area_id = '9010'").Rows(0)(0).ToString
        Dim screen As Form = Open("uiMstArea")
        Click(screen, "tbtnNew")
        Click(screen, "tbtnNew")
        Fill(screen, "obj_Area_id=9010|obj_Area_name=Bali")
        Answer()
        Click(screen, "tbtnSave")
        ' Only the start of the refusal message is compared.
        Assert.StartsWith("Data Cannot Be Saved", Messages.Single)
        ' Only the id is changed; the name Bali typed before stays in its field.
        Fill(screen, "obj_Area_id=9011")
        Answer()
        Click(screen, "tbtnSave")
        ' Both areas are deleted and returned in one query, which cleans up and gives the rows to
        ' check.
        Dim saved As DataTable = Query("DELETE FROM master_area WHERE area_id IN ('9010', '9011') RETURNING area_id, area_name")
        Assert.Equal("Data Saved", Messages.Single)
        ' Rows are sorted by id and written as id=name, so the result must be the untouched clone
        ' followed by Bali under 9011.
        Assert.Equal({"9010=" & name, "9011=Bali"}, From r As DataRow In saved.Rows Order By r(0).ToString Select r(0).ToString.Trim & "=" & r(1).ToString)
        screen.Close()
    End Sub

    ' A letter typed into Amount (bound on each change) is refused, and the record keeps its amount.
    <Fact>
    Public Sub LetterTypedIntoAmountIsRefused()
        Dim screen As Form = Open("uiMstUmr")
        Click(screen, "tbtnNew")
        ' A valid amount is entered first so the record holds a known amount before the letter is
        ' typed.
        Enter(screen, "obj_Umr_amount", Sub(c) c.Text = "4800000")
        Enter(screen, "obj_Umr_amount", Sub(c) c.Text = "4800000x")
        ' The first binding of the amount box gives both the bound record and the control.
        Dim amount As Binding = CType(Member(screen, "obj_Umr_amount"), Control).DataBindings(0)
        ' The bound record still holds 4800000, and the box must show it again without the letter.
        Assert.Equal(4800000D, CDec(CType(amount.BindingManagerBase.Current, DataRowView)("umr_amount")))
        Assert.Equal("4800000", amount.Control.Text)
        screen.Close()
    End Sub
End Class
