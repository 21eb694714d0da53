Imports Xunit

''' <summary>009_SELTETOR: organisation, partner and security masters (with 011's password hash).</summary>
Public Class SELTETOR
    ''' <summary>
    ''' Casts a named member of a screen or dialog to DataGridView.
    ''' </summary>
    Private Shared Function Grid(ByVal screen As Form, ByVal name As String) As DataGridView
        Return CType(Member(screen, name), DataGridView)
    End Function

    ''' <summary>
    ''' Hands the text to Enter as the named box's new Text.
    ''' </summary>
    Private Shared Sub Type(ByVal screen As Form, ByVal name As String, ByVal text As String)
        Enter(screen, name, Sub(c) c.Text = text)
    End Sub

    ''' <summary>Opens grid row i of the list on the data tab, as a double-click does.</summary>
    Private Shared Sub OpenRow(ByVal screen As Form, ByVal grid As String, ByVal i As Integer)
        ' SELTETOR.Grid is written out because the parameter grid hides the Grid function in
        ' case-insensitive Visual Basic. The handler name is built from the grid's name, for
        ' example "DgvMstChannel_CellDoubleClick".
        Dim g As DataGridView = SELTETOR.Grid(screen, grid)
        g.CurrentCell = g.Item(1, i)
        Invoke(screen, grid & "_CellDoubleClick", g, New DataGridViewCellEventArgs(1, i))
        Application.DoEvents()
    End Sub

    ''' <summary>Opens the user of that name from the list on the data tab, as a double-click does.</summary>
    Private Shared Sub OpenUser(ByVal screen As Form, ByVal username As String)
        ' Matches the trimmed username. First throws when that user is not in the loaded list.
        OpenRow(screen, "DgvMain", Grid(screen, "DgvMain").Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("username").Value).Trim = username).Index)
    End Sub

    ''' <summary>Shows tab i of the screen's main tab control, as a click on it does.</summary>
    Private Shared Sub Tab(ByVal screen As Form, ByVal i As Integer)
        ' DoEvents lets the work queued by the tab change run before the next step.
        CType(Member(screen, "fTabMain"), TabControl).SelectedIndex = i
        Application.DoEvents()
    End Sub

    ''' <summary>Clicks the cell of the grid's new row in that column, then types each text and Tab, as a user does: the keys go to the grid.</summary>
    Private Shared Sub TypeIntoNewRow(ByVal grid As DataGridView, ByVal column As String, ParamArray texts() As String)
        ' Gets the rectangle of the new row's cell in that column; cutOverflow False returns the
        ' whole cell. The press lands 5 pixels in from its top-left corner.
        Dim cell As Rectangle = grid.GetCellDisplayRectangle(grid.Columns(column).Index, grid.NewRowIndex, False)
        ' OnMouseDown is protected, so it is reached through Invoke. The press must make that cell
        ' current and leave the focus inside the grid, as the assertion checks.
        Invoke(grid, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, cell.X + 5, cell.Y + 5, 0))
        Assert.True(grid.ContainsFocus)
        ' For texts "Ani", "0812": BeginEdit(True) opens the cell with its text selected, the
        ' editing control takes "Ani", and ProcessTabKey commits it and moves to the next column,
        ' where "0812" is typed the same way.
        For Each text As String In texts
            grid.BeginEdit(True)
            grid.EditingControl.Text = text
            Invoke(grid, "ProcessTabKey", Keys.Tab)
        Next
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Counts the rows of table that match where. args fill its ? markers in order.
    ''' </summary>
    Private Shared Function Rows(ByVal table As String, ByVal where As String, ParamArray args() As Object) As Integer
        Return Query("SELECT * FROM " & table & " WHERE " & where, args).Rows.Count
    End Function

    ''' <summary>The seven OleDb masters: list, new + save, delete of the saved record.</summary>
    <Theory>
    <InlineData("Channel")>
    <InlineData("Costcenter")>
    <InlineData("Currency")>
    <InlineData("Rekanantype")>
    <InlineData("Strukturlevel")>
    <InlineData("Sub1")>
    <InlineData("Sub2")>
    Public Sub MasterRecordIsListedSavedAndDeleted(ByVal x As String)
        ' Every name comes from x. For "Sub1" the screen is uiMstSub1, the table master_sub1, the
        ' grid DgvMstSub1, the boxes obj_Sub1_id and obj_Sub1_name, and the list's id column
        ' sub1_id.
        Dim screen As Form = Open("uiMst" & x)
        Click(screen, "tbtnLoad")
        Dim table As String = "master_" & x.ToLower
        ' After Load the list must hold every table row, with no paging.
        Assert.Equal(Query("SELECT * FROM " & table).Rows.Count, Grid(screen, "DgvMst" & x).Rows.Count)
        Click(screen, "tbtnNew")
        ' T9 must not already exist in any of the seven tables, because the count after Save
        ' expects exactly one match.
        Type(screen, "obj_" & x & "_id", "T9")
        Type(screen, "obj_" & x & "_name", "Test " & x)
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal(1, Rows(table, x & "_id = ? AND " & x & "_name = ?", "T9", "Test " & x))
        ' The list is reloaded so the saved record has a row that can be found and opened for the
        ' delete.
        Click(screen, "tbtnLoad")
        Dim g As DataGridView = Grid(screen, "DgvMst" & x)
        Dim i As Integer = g.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(x.ToLower & "_id").Value).Trim = "T9").Index
        OpenRow(screen, "DgvMst" & x, i)
        Answer(DialogResult.Yes)
        Click(screen, "tbtnDel")
        Assert.Equal(0, Rows(table, x & "_id = ?", "T9"))
        screen.Close()
    End Sub

    ''' <summary>Moving off an edited record asks; Yes saves it and moves on.</summary>
    <Theory>
    <InlineData("Channel")>
    <InlineData("Costcenter")>
    <InlineData("Currency")>
    <InlineData("Rekanantype")>
    <InlineData("Strukturlevel")>
    <InlineData("Sub1")>
    <InlineData("Sub2")>
    Public Sub EditedMasterIsSavedOnMoveWhenAnsweredYes(ByVal x As String)
        Dim screen As Form = Open("uiMst" & x)
        Click(screen, "tbtnLoad")
        Dim g As DataGridView = Grid(screen, "DgvMst" & x)
        ' The last row is opened so tbtnPrev has a row to move to, which needs at least two rows.
        ' After Yes, the renamed record must be stored and the data tab must show the row above,
        ' index last - 1.
        Dim last As Integer = g.Rows.Count - 1
        OpenRow(screen, "DgvMst" & x, last)
        Dim id As String = CStr(g.Rows(last).Cells(x.ToLower & "_id").Value).Trim
        Type(screen, "obj_" & x & "_name", "Moved " & x)
        Answer(DialogResult.Yes)
        Click(screen, "tbtnPrev")
        Assert.Equal(1, Rows("master_" & x.ToLower, x & "_id = ? AND " & x & "_name = ?", id, "Moved " & x))
        Assert.Equal(CStr(g.Rows(last - 1).Cells(x.ToLower & "_id").Value).Trim, CType(Member(screen, "obj_" & x & "_id"), TextBox).Text.Trim)
        screen.Close()
    End Sub

    ''' <summary>Delete while a new, unsaved record is shown deletes nothing: the record opened before stays.</summary>
    <Theory>
    <InlineData("Channel")>
    <InlineData("Costcenter")>
    <InlineData("Currency")>
    <InlineData("Rekanantype")>
    <InlineData("Strukturlevel")>
    <InlineData("Sub1")>
    <InlineData("Sub2")>
    Public Sub DeleteOnANewRecordDeletesNothing(ByVal x As String)
        Dim screen As Form = Open("uiMst" & x)
        Click(screen, "tbtnLoad")
        ' The count is taken before anything changes. Row 0 is opened so that a saved record was
        ' shown before New. A Delete answered Yes on the new record must leave the count
        ' unchanged.
        Dim count As Integer = Query("SELECT * FROM master_" & x.ToLower).Rows.Count
        OpenRow(screen, "DgvMst" & x, 0)
        Click(screen, "tbtnNew")
        Answer(DialogResult.Yes)
        Click(screen, "tbtnDel")
        Assert.Equal(count, Query("SELECT * FROM master_" & x.ToLower).Rows.Count)
        screen.Close()
    End Sub

    <Fact>
    Public Sub RekananSearchByTypeAndReset()
        Dim screen As Form = Open("uiMstRekanan")
        Click(screen, "tbtnQuery")
        CType(Member(screen, "chkSearchType"), CheckBox).Checked = True
        ' Filtering by type "CUS" must list only RK02. The LinkLabel2 handler, called with Nothing
        ' as sender and arguments, must untick the filter, after which Load lists every partner
        ' that is not disabled.
        CType(Member(screen, "cboSearchType"), ComboBox).SelectedValue = "CUS"
        Click(screen, "tbtnLoad")
        Assert.Equal({"RK02"}, Grid(screen, "DgvMstRekanan").Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("rekanan_id").Value).Trim))
        Invoke(screen, "LinkLabel2_LinkClicked", Nothing, Nothing)
        Assert.False(CType(Member(screen, "chkSearchType"), CheckBox).Checked)
        Click(screen, "tbtnLoad")
        Assert.Equal(Rows("master_rekanan", "NOT rekanan_isdisabled"), Grid(screen, "DgvMstRekanan").Rows.Count)
        screen.Close()
    End Sub

    <Fact>
    Public Sub RekananOpensWithContactsAndNewOneIsSavedWithItsLinesThenDeleted()
        Dim screen As Form = Open("uiMstRekanan")
        Click(screen, "tbtnLoad")
        ' Row 0 is opened first, so New follows a shown record.
        OpenRow(screen, "DgvMstRekanan", 0)
        Click(screen, "tbtnNew")
        Type(screen, "obj_Rekanan_name", "PT Baru")
        ' Lines go straight into the DataTables behind the contact and bank grids. Their first two
        ' columns are left Nothing, and the assertions below expect both lines stored under the
        ' new partner's id.
        CType(Member(screen, "tbl_MstRekanancontact"), DataTable).Rows.Add(Nothing, Nothing, "Ani", "0812")
        CType(Member(screen, "tbl_MstRekananbank"), DataTable).Rows.Add(Nothing, Nothing, "Bank Dua", "987")
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Single)
        ' The id box is read-only: the service names the new partner.
        Dim id As String = CType(Member(screen, "obj_Rekanan_id"), TextBox).Text.Trim
        Assert.Matches("^RK[0-9]+$", id)
        Assert.Equal(1, Rows("master_rekanan", "rekanan_id = ? AND rekanan_name = ?", id, "PT Baru"))
        Assert.Equal(1, Rows("master_rekanancontact", "rekanan_id = ? AND rekanancontact_name = ?", id, "Ani"))
        Assert.Equal(1, Rows("master_rekananbank", "rekanan_id = ? AND rekananbank_name = ?", id, "Bank Dua"))
        ' A second Save (after an edit) does not send the saved contact again.
        Type(screen, "obj_Rekanan_name", "PT Baru Dua")
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Single)
        Assert.Equal(1, Rows("master_rekanancontact", "rekanan_id = ? AND rekanancontact_name = ?", id, "Ani"))
        ' The list is reloaded so the new partner can be found, opened and deleted with Yes.
        Click(screen, "tbtnLoad")
        OpenRow(screen, "DgvMstRekanan", Grid(screen, "DgvMstRekanan").Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("rekanan_id").Value).Trim = id).Index)
        Answer(DialogResult.Yes)
        Click(screen, "tbtnDel")
        Assert.Equal(0, Rows("master_rekanan", "rekanan_id = ?", id))
        screen.Close()
    End Sub

    ''' <summary>The new group keeps the id typed over "#MANUAL": a second save updates it, not group 1.</summary>
    <Fact>
    Public Sub NewGroupIsSavedWithTickedUserAndProgramThenDeleted()
        Dim screen As Form = Open("uiMstGroup")
        ' Tab 1 is the data tab, shown before New.
        Tab(screen, 1)
        Click(screen, "tbtnNew")
        Type(screen, "txtID", "7")
        Type(screen, "txtName", "Audit")
        Dim users As DataTable = CType(Member(screen, "tblGroupUser"), DataTable)
        ' Ticks are made by writing the selected flag in the DataTables behind the grids, for user
        ' staff and for program uiMstCurrency.
        users.Select("username = 'staff'")(0)("user_isselected") = True
        Dim programs As DataTable = CType(Member(screen, "tblGroupProgram"), DataTable)
        Dim program As DataRow = programs.Select("program_instance = 'uiMstCurrency'")(0)
        program("program_isselected") = True
        Answer()
        Click(screen, "tbtnSave")
        Type(screen, "txtName", "Auditor")
        Answer()
        Click(screen, "tbtnSave")
        ' Group 1 must keep its name, so the second save changed group 7 alone.
        Assert.Equal(1, Rows("master_group", "group_id = 1 AND group_name = 'Administrator'"))
        Dim id As Object = Query("SELECT group_id FROM master_group WHERE group_name = 'Auditor'").Rows(0)(0)
        ' CLng accepts whichever integer type comes back for group_id, so the comparison with 7L
        ' holds either way.
        Assert.Equal(7L, CLng(id))
        Assert.Equal(1, Rows("master_groupuser", "group_id = ? AND username = 'staff'", id))
        Assert.Equal(1, Rows("master_groupprogram", "group_id = ? AND program_id = ?", id, program("program_id")))
        Tab(screen, 0)
        Click(screen, "tbtnLoad")
        ' The last list row is expected to be the new group 7, whose saved name must show after
        ' opening.
        OpenRow(screen, "DgvMain", Grid(screen, "DgvMain").Rows.Count - 1)
        Assert.Equal("Auditor", CType(Member(screen, "txtName"), TextBox).Text)
        Answer(DialogResult.Yes)
        Click(screen, "tbtnDel")
        Assert.Equal(0, Rows("master_group", "group_id = ?", id))
        screen.Close()
    End Sub

    <Fact>
    Public Sub NewUserGetsHashedPasswordAndGroupThenIsDeleted()
        Dim screen As Form = Open("uiMstUser")
        Tab(screen, 1)
        Click(screen, "tbtnNew")
        Type(screen, "txtUsername", "budi")
        Type(screen, "txtFullname", "Budi")
        ' TextBox1 takes the plain password, and Button1 is expected to fill txtPassword with its
        ' hash. MD5.Verify checks that hash against the typed text, and the same hash must be
        ' stored as user_password.
        Type(screen, "TextBox1", "rahasia")
        Enter(screen, "Button1", Sub(c) CType(c, Button).PerformClick())
        Dim hash As String = CType(Member(screen, "txtPassword"), TextBox).Text
        Assert.True(New IXRORA.DataHash.MD5().Verify("rahasia", hash))
        ' Group 1 is ticked in tblUserGroup so the save also writes the membership row.
        CType(Member(screen, "tblUserGroup"), DataTable).Select("group_id = 1")(0)("selected") = True
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal(1, Rows("master_user", "username = 'budi' AND user_password = ?", hash))
        Assert.Equal(1, Rows("master_groupuser", "group_id = 1 AND username = 'budi'"))
        Tab(screen, 0)
        Click(screen, "tbtnLoad")
        OpenUser(screen, "budi")
        Answer(DialogResult.Yes)
        Click(screen, "tbtnDel")
        Assert.Equal(0, Rows("master_user", "username = 'budi'"))
        screen.Close()
    End Sub

    <Fact>
    Public Sub UserProgramTickGrantsAndUntickRevokesTheProgram()
        Dim screen As Form = Open("uiMstUserProgram")
        Click(screen, "tbtnLoad")
        OpenUser(screen, "admin")
        ' The first user opened after Load shows his group and its ticked programs at once.
        Assert.Equal("Administrator", CType(Member(screen, "cboGroup"), ComboBox).Text)
        ' The number of ticked rows in tblUserProgram must equal the grants stored for admin under
        ' group 1.
        Assert.Equal(Rows("master_userprogram", "username = 'admin' AND group_id = 1"), CType(Member(screen, "tblUserProgram"), DataTable).Select("selected").Length)
        Dim combo As ComboBox = CType(Member(screen, "cboGroup"), ComboBox)
        ' The DropDown handler, SelectedIndex and DropDownClosed follow a user picking
        ' Administrator in the combo.
        Invoke(screen, "cboGroup_DropDown", combo, EventArgs.Empty)
        combo.SelectedIndex = combo.FindStringExact("Administrator")
        Invoke(screen, "cboGroup_DropDownClosed", combo, EventArgs.Empty)
        Dim row As DataRow = CType(Member(screen, "tblUserProgram"), DataTable).Select("program_title = 'Master Sub 2'")(0)
        row("selected") = False
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal(0, Rows("master_userprogram", "username = 'admin' AND group_id = 1 AND program_id = ?", row("program_id")))
        ' Browser().LoadPrograms gives the program list. After the untick Save it must not hold
        ' uiMstSub2, and after the re-tick Save it must hold it again.
        Assert.DoesNotContain("uiMstSub2", Browser().LoadPrograms().Rows.Cast(Of DataRow).Select(Function(r) CStr(r("program_instance"))))
        row("selected") = True
        Answer()
        Click(screen, "tbtnSave")
        Assert.Contains("uiMstSub2", Browser().LoadPrograms().Rows.Cast(Of DataRow).Select(Function(r) CStr(r("program_instance"))))
        ' Saved ticks are not sent again.
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("All changes has been saved", Messages.Single)
        ' Another user opened next shows his own groups and none of the previous user's ticks.
        Tab(screen, 0)
        OpenUser(screen, "staff")
        ' When staff is opened, the combo must not offer Administrator and the program table must
        ' be empty, so nothing carries over from admin.
        Assert.Equal(-1, combo.FindStringExact("Administrator"))
        Assert.Equal(0, CType(Member(screen, "tblUserProgram"), DataTable).Rows.Count)
        screen.Close()
    End Sub

    ''' <summary>New after another user starts with no region, branch or unit ticked; only the new tick is saved.</summary>
    <Fact>
    Public Sub NewUserAfterAnotherStartsWithNoRegionTicked()
        Dim screen As Form = Open("uiMstUser")
        Click(screen, "tbtnLoad")
        OpenUser(screen, "admin")
        Click(screen, "tbtnNew")
        For Each t In {"tblUserRegion", "tblUserBranch", "tblUserStrukturunit"}
            ' After New, none of the three tables may keep a tick from the user shown before.
            Assert.Empty(CType(Member(screen, t), DataTable).Select("selected"))
        Next
        Type(screen, "txtUsername", "rina")
        Dim g As DataGridView = Grid(screen, "DgvUserRegion")
        Dim i As Integer = g.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("region_id").Value).Trim = "R02").Index
        ' The cell value is set and the CellClick handler invoked for column 0 of that row, as a
        ' click on the tick box would do.
        g.Rows(i).Cells("selected").Value = True
        Invoke(screen, "DgvUserRegion_CellClick", g, New DataGridViewCellEventArgs(0, i))
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal({"R02"}, Query("SELECT region_id FROM master_userregion WHERE username = 'rina'").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0)).Trim))
        Query("DELETE FROM master_userregion WHERE username = 'rina' RETURNING 1")
        Query("DELETE FROM master_user WHERE username = 'rina' RETURNING 1")
        screen.Close()
    End Sub

    ''' <summary>With the list sorted by a column header, a saved record replaces its own list row and a deleted one leaves the list.</summary>
    <Fact>
    Public Sub SortedListKeepsItsRowsAfterSaveAndDelete()
        ' Adds types T7 "Zz Dua" and T8 "Zz Satu". In a descending sort by name, "Zz Satu" sorts
        ' above "Zz Dua", and row 0 is expected to be one of the added rows.
        Query("INSERT INTO master_rekanantype VALUES ('T7', 'Zz Dua', ''), ('T8', 'Zz Satu', '') RETURNING 1")
        Dim screen As Form = Open("uiMstRekanantype")
        Click(screen, "tbtnLoad")
        Dim g As DataGridView = Grid(screen, "DgvMstRekanantype")
        ' listed and stored are lambdas that run only when called. Each turns rows into sorted "id
        ' name" strings, so the comparison ignores the grid's sort order and checks only which
        ' rows exist.
        Dim listed = Function() g.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("rekanantype_id").Value).Trim & " " & CStr(r.Cells("rekanantype_name").Value)).OrderBy(Function(t) t).ToList
        Dim stored = Function() Query("SELECT rekanantype_id, rekanantype_name FROM master_rekanantype").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0)).Trim & " " & CStr(r(1))).OrderBy(Function(t) t).ToList
        ' The sort is applied after Load and again after the reload, so both the save and the
        ' delete run on a sorted list.
        g.Sort(g.Columns("rekanantype_name"), System.ComponentModel.ListSortDirection.Descending)
        OpenRow(screen, "DgvMstRekanantype", 0)
        Type(screen, "obj_Rekanantype_name", "Zz Tiga")
        Answer()
        Click(screen, "tbtnSave")
        ' Both sides are captured now. The cleanup below runs before any assertion, so the added
        ' types are removed whatever the results.
        Dim afterSave = {stored(), listed()}
        Click(screen, "tbtnLoad")
        g.Sort(g.Columns("rekanantype_name"), System.ComponentModel.ListSortDirection.Descending)
        OpenRow(screen, "DgvMstRekanantype", 0)
        Answer(DialogResult.Yes)
        Click(screen, "tbtnDel")
        Dim afterDelete = {stored(), listed()}
        Query("DELETE FROM master_rekanantype WHERE rekanantype_id IN ('T7', 'T8') RETURNING 1")
        Assert.Equal(afterSave(0), afterSave(1))
        Assert.Equal(afterDelete(0), afterDelete(1))
        screen.Close()
    End Sub

    ''' <summary>A region ticked for an opened user is a change: moving on asks, and Yes saves it.</summary>
    <Fact>
    Public Sub RegionTickedIsSavedOnMoveWhenAnsweredYes()
        Dim screen As Form = Open("uiMstUser")
        Click(screen, "tbtnLoad")
        OpenUser(screen, "staff")
        Dim g As DataGridView = Grid(screen, "DgvUserRegion")
        Dim i As Integer = g.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("region_id").Value).Trim = "R02").Index
        ' Ticks region R02 for staff the way a click on the box would. After Yes on tbtnFirst, the
        ' tick must be stored; staff's region rows are deleted before the assertion.
        g.Rows(i).Cells("selected").Value = True
        Invoke(screen, "DgvUserRegion_CellClick", g, New DataGridViewCellEventArgs(0, i))
        Answer(DialogResult.Yes)
        Click(screen, "tbtnFirst")
        Dim saved As Integer = Rows("master_userregion", "username = 'staff' AND region_id = 'R02'")
        Query("DELETE FROM master_userregion WHERE username = 'staff' RETURNING 1")
        Assert.Equal(1, saved)
        screen.Close()
    End Sub

    ''' <summary>Boxes entered and left with nothing typed change nothing: a move asks nothing, Save stores nothing.</summary>
    <Fact>
    Public Sub RekananBoxesEnteredAndLeftUnchangedLeaveTheRecordUnchanged()
        Dim screen As Form = Open("uiMstRekanan")
        Click(screen, "tbtnLoad")
        OpenRow(screen, "DgvMstRekanan", Grid(screen, "DgvMstRekanan").Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("rekanan_id").Value).Trim = "RK01").Index)
        ' Enter with only Focus moves into each box and leaves its text unchanged. With a reply
        ' queued, Next must raise no message and move from RK01 to RK02.
        Enter(screen, "obj_Rekanan_fax", Sub(c) c.Focus())
        Enter(screen, "obj_Rekanan_telp", Sub(c) c.Focus())
        Answer()
        Click(screen, "tbtnNext")
        Assert.Empty(Messages)
        Assert.Equal("RK02", CType(Member(screen, "obj_Rekanan_id"), TextBox).Text.Trim)
        screen.Close()
    End Sub

    ''' <summary>A contact typed into the grid's new row is one line, shown and saved as typed.</summary>
    <Fact>
    Public Sub ContactTypedIntoTheNewRowIsOneLineAndSaved()
        Dim screen As Form = Open("uiMstRekanan")
        Click(screen, "tbtnNew")
        Type(screen, "obj_Rekanan_id", "RK8")
        Type(screen, "obj_Rekanan_name", "PT Kontak")
        Dim contacts As DataGridView = Grid(screen, "DgvMstRekanancontact")
        contacts.Focus()
        ' The new row's name cell is made current, edited and committed. This must turn the blank
        ' new row into exactly one line holding the typed text.
        contacts.CurrentCell = contacts.Rows(contacts.NewRowIndex).Cells("rekanancontact_name")
        contacts.BeginEdit(True)
        contacts.EditingControl.Text = "Ani"
        contacts.EndEdit()
        Assert.Equal({"Ani"}, contacts.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells("rekanancontact_name").Value)))
        Answer()
        Click(screen, "tbtnSave")
        ' Query runs when this query's source is built; only the projection is deferred, so the
        ' deletes below cannot change saved.
        Dim saved = From r As DataRow In Query("SELECT rekanancontact_name FROM master_rekanancontact WHERE rekanan_id = 'RK8'").Rows Select CStr(r(0))
        Query("DELETE FROM master_rekanancontact WHERE rekanan_id = 'RK8'")
        Query("DELETE FROM master_rekanan WHERE rekanan_id = 'RK8'")
        Assert.Equal({"Ani"}, saved.ToList)
        screen.Close()
    End Sub

    ''' <summary>
    ''' A contact typed into the new row (a click, then text and Tab) is saved, on the partner opened with a row above its
    ''' last one current and on the partner moved to with "<".
    ''' </summary>
    <Fact>
    Public Sub ContactTypedIntoTheNewRowIsSavedAfterMovingToAnotherPartner()
        Query("INSERT INTO master_rekanancontact VALUES ('RK02', 10, 'Sari', '0821', '', ''), ('RK02', 20, 'Joko', '0822', '', '') ON CONFLICT DO NOTHING RETURNING 1")
        Dim screen As Form = Open("uiMstRekanan")
        Click(screen, "tbtnLoad")
        OpenRow(screen, "DgvMstRekanan", Grid(screen, "DgvMstRekanan").Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("rekanan_id").Value).Trim = "RK02").Index)
        Dim contacts As DataGridView = Grid(screen, "DgvMstRekanancontact")
        ' The two texts fill the name column and the column after it.
        TypeIntoNewRow(contacts, "rekanancontact_name", "Ani", "0812")
        Answer()
        Click(screen, "tbtnSave")
        ' Prev moves from RK02 to RK01, where a second contact is typed into the same grid.
        Click(screen, "tbtnPrev")
        TypeIntoNewRow(contacts, "rekanancontact_name", "Tono", "0899")
        Answer()
        Click(screen, "tbtnSave")
        ' Leaves out the seeded contacts. Each row becomes "id name phone", ordered by rekanan_id
        ' so RK01 comes first. r(2) and r(3) are name and phone, following the column order used
        ' by the seeding insert.
        Dim saved = (From r As DataRow In Query("SELECT * FROM master_rekanancontact WHERE (rekanan_id, rekanancontact_line) NOT IN (('RK01', 10), ('RK02', 10), ('RK02', 20)) ORDER BY 1").Rows Select String.Join(" ", CStr(r(0)).Trim, r(2), r(3))).ToList
        ' Cleanup before the assertion removes all RK02 contacts and every line numbered other
        ' than 10.
        Query("DELETE FROM master_rekanancontact WHERE rekanan_id = 'RK02' OR rekanancontact_line <> 10 RETURNING 1")
        Assert.Equal({"RK01 Tono 0899", "RK02 Ani 0812"}, saved)
        screen.Close()
    End Sub

    ''' <summary>A user renamed and saved keeps his group, program, region, branch and unit rows under the new name.</summary>
    <Fact>
    Public Sub RenamedUserKeepsTheRowsThatNameHim()
        ' Seeds one user with one row in each of the five tables that name a user.
        Query("INSERT INTO master_user (username, user_fullname) VALUES ('dedi', 'Dedi') RETURNING 1")
        Query("INSERT INTO master_groupuser VALUES (1, 'dedi') RETURNING 1")
        Query("INSERT INTO master_userprogram SELECT 'dedi', 1, program_id FROM master_program WHERE program_instance = 'uiMstUser' RETURNING 1")
        For Each kind In {"region", "branch", "strukturunit"}
            ' For "region", this inserts into master_userregion the id of one master_region row,
            ' with the flag true.
            Query(String.Format("INSERT INTO master_user{0} SELECT 'dedi', {0}_id, true FROM master_{0} LIMIT 1 RETURNING 1", kind))
        Next
        Dim screen As Form = Open("uiMstUser")
        Click(screen, "tbtnLoad")
        OpenUser(screen, "dedi")
        Type(screen, "txtUsername", "dediy")
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Single)
        ' After the rename, each table must hold one row under the new name and none under the old
        ' one.
        Dim tables = {"master_groupuser", "master_userprogram", "master_userregion", "master_userbranch", "master_userstrukturunit"}
        Assert.Equal({1, 1, 1, 1, 1}, tables.Select(Function(t) Rows(t, "username = 'dediy'")))
        Assert.Equal({0, 0, 0, 0, 0}, tables.Select(Function(t) Rows(t, "username = 'dedi'")))
        Tab(screen, 0)
        Click(screen, "tbtnLoad")
        OpenUser(screen, "dediy")
        Answer(DialogResult.Yes)
        Click(screen, "tbtnDel")
        Assert.Equal(0, Rows("master_user", "username = 'dediy'"))
        screen.Close()
    End Sub

    ''' <summary>
    ''' In a group's grids, a program's ID and a user's name edited and saved take the program's grants and the user's
    ''' membership and programs with them.
    ''' </summary>
    <Fact>
    Public Sub ProgramIdAndUserNameEditedInTheGroupGridsKeepTheirRows()
        Query("INSERT INTO master_user (username, user_fullname) VALUES ('wawan', 'Wawan') RETURNING 1")
        Query("INSERT INTO master_groupuser VALUES (1, 'wawan') RETURNING 1")
        ' Group 1 grants a new program to itself and to its members, admin and wawan.
        Dim id As Object = Query("INSERT INTO master_program (program_title, program_ns, program_dll, program_instance) VALUES ('Test Program', 'SELTETOR', 'SELTETOR.dll', 'uiTest') RETURNING program_id").Rows(0)(0)
        Dim screen As Form = Open("uiMstGroup")
        Click(screen, "tbtnLoad")
        ' Row 0 is expected to be group 1, whose program and member grids are edited next.
        OpenRow(screen, "DgvMain", 0)
        ' The program id is changed to 700 and the member renamed in the DataTables behind the
        ' group's grids.
        CType(Member(screen, "tblGroupProgram"), DataTable).Select("program_id = " & CStr(id))(0)("program_id") = 700
        CType(Member(screen, "tblGroupUser"), DataTable).Select("username = 'wawan'")(0)("username") = "wawan2"
        Answer()
        Click(screen, "tbtnSave")
        Dim listed As Boolean = Browser().LoadPrograms().Rows.Cast(Of DataRow).Any(Function(r) CStr(r("program_instance")) = "uiTest")
        ' Expected {1, 2, 1, 1}: one group grant for 700; the 700 grants of admin and the renamed
        ' member; that member's group row; and the member's only program row, which is that same
        ' 700 grant.
        Dim moved = {Rows("master_groupprogram", "group_id = 1 AND program_id = 700"), Rows("master_userprogram", "group_id = 1 AND program_id = 700 AND username IN ('admin', 'wawan2')"),
                     Rows("master_groupuser", "group_id = 1 AND username = 'wawan2'"), Rows("master_userprogram", "username = 'wawan2'")}
        ' left adds up every row still under the old program id or the old username, and must come
        ' to 0.
        Dim left = Rows("master_groupprogram", "program_id = ?", id) + Rows("master_userprogram", "program_id = ? OR username = 'wawan'", id) + Rows("master_groupuser", "username = 'wawan'")
        ' Cleanup runs before the assertions and removes both ids and both names, whatever the
        ' results.
        Query("DELETE FROM master_userprogram WHERE program_id IN (?, 700) OR username IN ('wawan', 'wawan2') RETURNING 1", id)
        Query("DELETE FROM master_groupprogram WHERE program_id IN (?, 700) RETURNING 1", id)
        Query("DELETE FROM master_groupuser WHERE username IN ('wawan', 'wawan2') RETURNING 1")
        Query("DELETE FROM master_program WHERE program_id IN (?, 700) RETURNING 1", id)
        Query("DELETE FROM master_user WHERE username IN ('wawan', 'wawan2') RETURNING 1")
        Assert.Equal("Data Saved", Messages.Single)
        Assert.Equal({1, 2, 1, 1}, moved)
        Assert.Equal(0, left)
        Assert.True(listed)
        screen.Close()
    End Sub

    ''' <summary>An opened group's ID edited to one already taken is refused as for a new group: neither group changes.</summary>
    <Fact>
    Public Sub GroupIdEditedToATakenOneIsRefused()
        Dim screen As Form = Open("uiMstGroup")
        Click(screen, "tbtnLoad")
        ' Staff's id is read from the list before the edit. ID 1 belongs to Administrator, so
        ' typing it asks for a taken id.
        Dim row As DataGridViewRow = Grid(screen, "DgvMain").Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("group_name").Value) = "Staff")
        Dim id As Object = row.Cells("group_id").Value
        OpenRow(screen, "DgvMain", row.Index)
        Type(screen, "txtID", "1")
        Answer()
        Click(screen, "tbtnSave")
        ' Only the start of the refusal message is checked.
        Assert.StartsWith("Data Cannot Be Saved", Messages.Single)
        Assert.Equal(1, Rows("master_group", "group_id = 1 AND group_name = 'Administrator'"))
        Assert.Equal(1, Rows("master_group", "group_id = ? AND group_name = 'Staff'", id))
        screen.Close()
    End Sub

    ''' <summary>Moving off an edited group, or off a user's edited program ticks, asks; Yes saves and moves on.</summary>
    <Fact>
    Public Sub EditedGroupIsSavedOnMoveWhenAnsweredYes()
        Dim screen As Form = Open("uiMstGroup")
        Click(screen, "tbtnLoad")
        ' Staff's description is edited, and Yes on tbtnFirst must store it and then show
        ' Administrator, the first group.
        OpenRow(screen, "DgvMain", Grid(screen, "DgvMain").Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("group_name").Value) = "Staff").Index)
        Type(screen, "txtDescr", "HR staff team")
        Answer(DialogResult.Yes)
        Click(screen, "tbtnFirst")
        Assert.Equal(1, Rows("master_group", "group_name = 'Staff' AND group_description = 'HR staff team'"))
        Assert.Equal("Administrator", CType(Member(screen, "txtName"), TextBox).Text)
        screen.Close()
    End Sub

    <Fact>
    Public Sub UntickedProgramIsSavedOnMoveWhenAnsweredYes()
        Dim screen As Form = Open("uiMstUserProgram")
        Click(screen, "tbtnLoad")
        OpenUser(screen, "admin")
        ' Master Sub 2 is unticked for admin. Yes on tbtnLast must remove that grant; it is
        ' restored before the assertions, and the data tab must show the last listed user.
        CType(Member(screen, "tblUserProgram"), DataTable).Select("program_title = 'Master Sub 2'")(0)("selected") = False
        Answer(DialogResult.Yes)
        Click(screen, "tbtnLast")
        Dim saved As Integer = Rows("master_userprogram u JOIN master_program p USING (program_id)", "username = 'admin' AND program_title = 'Master Sub 2'")
        Query("INSERT INTO master_userprogram SELECT 'admin', 1, program_id FROM master_program WHERE program_title = 'Master Sub 2' ON CONFLICT DO NOTHING RETURNING 1")
        Assert.Equal(0, saved)
        Dim g As DataGridView = Grid(screen, "DgvMain")
        Assert.Equal(CStr(g.Rows(g.Rows.Count - 1).Cells("username").Value).Trim, CType(Member(screen, "txtUsername"), TextBox).Text.Trim)
        screen.Close()
    End Sub

    ''' <summary>
    ''' A new group, or a user's program ticks, saved with Yes where no move follows (Next on the last group, Prev on the
    ''' first user) is saved once: a second move asks nothing, and Save has nothing left to send.
    ''' </summary>
    <Fact>
    Public Sub GroupAndTicksSavedOnTheMovePromptAreNotSentAgain()
        Dim screen As Form = Open("uiMstGroup")
        Click(screen, "tbtnLoad")
        ' The last group is opened first, so New and then Next find no row to move to, yet the Yes
        ' must still store group 8.
        OpenRow(screen, "DgvMain", Grid(screen, "DgvMain").Rows.Count - 1)
        Click(screen, "tbtnNew")
        Type(screen, "txtID", "8")
        Type(screen, "txtName", "Audit")
        Answer(DialogResult.Yes)
        Click(screen, "tbtnNext")
        Dim saved As Integer = Rows("master_group", "group_id = 8 AND group_name = 'Audit'")
        ' A second Next with a reply queued must ask nothing, and the Save after it must find
        ' nothing left to send.
        Answer()
        Click(screen, "tbtnNext")
        ' Messages is copied into a new list so each snapshot keeps the messages of that moment.
        Dim asked As New List(Of String)(Messages)
        Answer()
        Click(screen, "tbtnSave")
        Dim onSave As New List(Of String)(Messages)
        ' Group 8 is deleted before the assertions run.
        Query("DELETE FROM master_group WHERE group_id = 8 RETURNING 1")
        screen.Close()
        Assert.Equal(1, saved)
        Assert.Empty(asked)
        Assert.Equal({"All changes has been saved"}, onSave)

        screen = Open("uiMstUserProgram")
        Click(screen, "tbtnLoad")
        ' admin is expected to be the first user, so Prev finds nothing above. The grant must be
        ' removed by the Yes, a second Prev must ask nothing, and the grant is restored before the
        ' assertions.
        OpenUser(screen, "admin")
        CType(Member(screen, "tblUserProgram"), DataTable).Select("program_title = 'Master Sub 2'")(0)("selected") = False
        Answer(DialogResult.Yes)
        Click(screen, "tbtnPrev")
        saved = Rows("master_userprogram u JOIN master_program p USING (program_id)", "username = 'admin' AND program_title = 'Master Sub 2'")
        Answer()
        Click(screen, "tbtnPrev")
        asked = New List(Of String)(Messages)
        Query("INSERT INTO master_userprogram SELECT 'admin', 1, program_id FROM master_program WHERE program_title = 'Master Sub 2' ON CONFLICT DO NOTHING RETURNING 1")
        screen.Close()
        Assert.Equal(0, saved)
        Assert.Empty(asked)
    End Sub

    ''' <summary>First, Previous, Next and Last before the list is loaded (no rows) move nothing and raise no error.</summary>
    <Theory>
    <InlineData("Sub1", "DgvMstSub1")>
    <InlineData("Group", "DgvMain")>
    <InlineData("Currency", "DgvMstCurrency")>
    Public Sub FirstPrevNextAndLastOnAnEmptyListDoNothing(ByVal x As String, ByVal list As String)
        ' No Load runs, so each list is empty. The four navigation clicks must move nothing and
        ' leave zero rows.
        Dim screen As Form = Open("uiMst" & x)
        Click(screen, "tbtnFirst")
        Click(screen, "tbtnPrev")
        Click(screen, "tbtnNext")
        Click(screen, "tbtnLast")
        Assert.Equal(0, Grid(screen, list).Rows.Count)
        screen.Close()
    End Sub
End Class
