Imports Xunit

''' <summary>004_ADM03ITEMCLASSWS: the item, item group and item sub-group masters.</summary>
Public Class ADM03ITEMCLASSWS
    ''' <summary>
    ''' Looks up a grid control on a screen by name and casts it, so a name that resolves to another
    ''' control type fails with an invalid-cast error.
    ''' </summary>
    Private Shared Function Grid(ByVal screen As Form, ByVal name As String) As DataGridView
        Return CType(Member(screen, name), DataGridView)
    End Function

    ''' <summary>Opens the list row holding id on the data tab, as a double-click does.</summary>
    Private Shared Sub OpenRecord(ByVal screen As Form, ByVal gridName As String, ByVal handler As String, ByVal column As String, ByVal id As String)
        ' Finds the first row whose trimmed cell in column equals id, makes it current, and calls
        ' the named double-click handler with that grid and cell, as the list's double-click
        ' would; First throws when no listed row holds id.
        Dim g As DataGridView = Grid(screen, gridName)
        Dim i As Integer = g.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(column).Value).Trim = id).Index
        g.CurrentCell = g.Rows(i).Cells(column)
        ' The event arguments carry the current cell's column index and the found row index, so
        ' the handler reads the same row the grid now points at.
        Invoke(screen, handler, g, New DataGridViewCellEventArgs(g.CurrentCell.ColumnIndex, i))
        ' Pumping the message loop lets anything the handler posted, such as a tab switch or a
        ' refresh, finish before the caller inspects the screen.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Timer that looks for the new-item and pick dialogs; being WithEvents, any assignment to it
    ''' moves the Tick handler below onto the newly assigned timer.
    ''' </summary>
    Private Shared WithEvents DialogTimer As Timer
    ''' <summary>
    ''' Actions waiting for the next matching dialog, served first in, first out: the first queued
    ''' action goes to the first matching visible dialog a tick finds.
    ''' </summary>
    Private Shared ReadOnly DialogActions As New Queue(Of Action(Of Form))

    ''' <summary>
    ''' The shared constructor runs once, before the class's shared members are first used, and
    ''' registers a step that empties the dialog queue.
    ''' </summary>
    Shared Sub New()
        ' Emptying the queue means an action that no dialog consumed in one test cannot be applied
        ' to a dialog opened by a later test.
        DropAfterEachTest(Sub() DialogActions.Clear())
    End Sub

    ''' <summary>The next new-item dialog of this part shown gets this action.</summary>
    Private Shared Sub OnDialog(ByVal action As Action(Of Form))
        ' Queue the action before the button that opens the dialog is clicked, since the dialog
        ' may already be showing when the timer next ticks.
        DialogActions.Enqueue(action)
        ' Reassigning the WithEvents field keeps DialogTimer_Tick wired to whatever timer
        ' OnThisThread returns.
        DialogTimer = OnThisThread(DialogTimer)
    End Sub

    Private Shared Sub DialogTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles DialogTimer.Tick
        ' ToList takes a snapshot because an action may close its form, and OpenForms cannot
        ' change while it is being enumerated.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            ' A form qualifies only when it is visible, its name is one of the two dialog names or
            ' starts with the new-item dialog prefix, and an action is still waiting; one tick can
            ' serve several such forms if enough actions are queued.
            If (f.Name.StartsWith("dlgMstIteminventory") OrElse f.Name = "dlgTrnInventorymoving_SelectItem") AndAlso f.Visible AndAlso DialogActions.Count > 0 Then
                Try
                    ' Dequeue removes the action before running it, so a failing action is not
                    ' retried on the next tick.
                    DialogActions.Dequeue()(f)
                Catch ex As Exception
                    ' A dialog whose action throws is closed rather than left open.
                    f.Close() ' the test fails on what the screen lacks then
                End Try
            End If
        Next
    End Sub

    ''' <summary>Sets the dialog's combos (name, value, ...), loads its list, picks the row holding id by its row header and presses OK.</summary>
    Private Shared Function PickNew(ByVal grid As String, ByVal column As String, ByVal id As String, ParamArray combos() As String) As Action(Of Form)
        Return Sub(dlg)
                   ' Step 2 walks the pairs: i is a combo name and i + 1 its value, so an
                   ' odd-length combos array fails on the last index.
                   For i As Integer = 0 To combos.Length - 1 Step 2
                       ' Each combo gets focus before its value is set, as a user would change it.
                       CType(Member(dlg, combos(i)), ComboBox).Focus()
                       CType(Member(dlg, combos(i)), ComboBox).SelectedValue = combos(i + 1)
                   Next
                   ' The Load button is focused, then its click handler is called directly, so the
                   ' list is filled from the combo values just set.
                   CType(Member(dlg, "btnLoad"), Control).Focus()
                   Invoke(dlg, "btnLoad_Click", Nothing, EventArgs.Empty)
                   Dim g As DataGridView = CType(Member(dlg, grid), DataGridView)
                   ' A column index of -1 asks for the row header's rectangle; the row must be
                   ' displayed, because an undisplayed cell yields an empty rectangle and the
                   ' click below would land at (5, 5).
                   Dim header As Rectangle = g.GetCellDisplayRectangle(-1, g.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(column).Value).Trim = id).Index, False)
                   ' Pressing the mouse five pixels inside the header selects that whole row as a
                   ' header click does, which is what the OK handler then reads.
                   Invoke(g, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, header.X + 5, header.Y + 5, 0))
                   Invoke(dlg, "btnOK_Click", Nothing, EventArgs.Empty)
               End Sub
    End Function

    ''' <summary>
    ''' Returns the first column of the first row of the query as an Integer, so it fits count(*)
    ''' queries; a query returning no rows fails on Rows(0).
    ''' </summary>
    Private Shared Function Count(ByVal sql As String, ParamArray args() As Object) As Integer
        Return CInt(Query(sql, args).Rows(0)(0))
    End Function

    <Fact>
    Public Sub GroupListShowsTheSubtypesGroups()
        ' The group list after Load must include the PC group and leave out G1.
        Dim screen As Form = Open("uiMstIteminventorygroup")
        Click(screen, "tbtnLoad")
        Dim ids = Grid(screen, "DgvMstIteminventorygroup").Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("iteminventorygroup_id").Value).Trim).ToList
        Assert.Contains("PC", ids)
        Assert.DoesNotContain("G1", ids)
        screen.Close()
    End Sub

    <Fact>
    Public Sub GroupRegionComboListsEachRegionOnce()
        Dim screen As Form = Open("uiMstIteminventorygroup")
        ' The region combo's data source must be a DataTable, or this cast fails.
        Dim regions As DataTable = CType(CType(Member(screen, "obj_Region_id"), ComboBox).DataSource, DataTable)
        ' The combo holds one row more than master_region has rows; a region listed twice would
        ' push the count past that.
        Assert.Equal(Count("SELECT count(*) FROM master_region") + 1, regions.Rows.Count)
        screen.Close()
    End Sub

    ''' <summary>A group saved after a subgroup edit alone keeps its subgroups, records who changed it, and moving on does not ask to save again.</summary>
    <Fact>
    Public Sub GroupSavedAfterASubgroupEditRecordsTheEditorAndMovesOnWithoutAsking()
        Dim screen As Form = Open("uiMstIteminventorygroup")
        Click(screen, "tbtnLoad")
        ' Opens group PRN, whose first subgroup row is edited below; nothing on the group's own
        ' fields changes, so only the subgroup edit makes the record dirty.
        OpenRecord(screen, "DgvMstIteminventorygroup", "DgvMstIteminventorygroup_CellDoubleClick", "iteminventorygroup_id", "PRN")
        Dim subgroups As DataGridView = Grid(screen, "DgvMstIteminventorysubgroup")
        subgroups.CurrentCell = subgroups.Rows(0).Cells("iteminventorysubgroup_descr")
        subgroups.CurrentCell.Value = "Office"
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Single)
        ' Every subgroup of PRN in the table is still shown in the grid after the save; the
        ' placeholder new row is not counted.
        Assert.Equal(Count("SELECT count(*) FROM master_iteminventorysubgroup WHERE iteminventorygroup_id = 'PRN'"), subgroups.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
        Answer()
        ' Moving to the next record after the save must not raise a prompt, which is what the
        ' empty Messages check below verifies.
        Click(screen, "tbtnNext")
        ' The editor is read before the clean-up updates, which put the audit columns and the
        ' edited description of PRNLASER back to NULL before any assertion can fail.
        Dim editor As String = Query("SELECT iteminventorygroup_modifyby FROM master_iteminventorygroup WHERE iteminventorygroup_id = 'PRN'").Rows(0)(0).ToString.Trim
        ' RETURNING 1 gives the UPDATE a result set, so the same Query call used for SELECTs can
        ' run it.
        Query("UPDATE master_iteminventorygroup SET iteminventorygroup_modifyby = NULL, iteminventorygroup_modifydate = NULL WHERE iteminventorygroup_id = 'PRN' RETURNING 1")
        Query("UPDATE master_iteminventorysubgroup SET iteminventorysubgroup_descr = NULL, iteminventorysubgroup_modifyby = NULL, iteminventorysubgroup_modifydate = NULL " &
              "WHERE iteminventorysubgroup_id = 'PRNLASER' RETURNING 1")
        Assert.Empty(Messages)
        Assert.Equal("admin", editor)
        screen.Close()
    End Sub

    <Fact>
    Public Sub EditedSubgroupIsSaved()
        Dim screen As Form = Open("uiMstIteminventorysubgroup")
        Click(screen, "tbtnLoad")
        OpenRecord(screen, "DgvMstIteminventorysubgroup", "DgvMstIteminventorysubgroup_CellDoubleClick", "iteminventorysubgroup_id", "PCNOTE")
        ' Enter changes the control through the passed lambda; here the subgroup name becomes
        ' Laptop.
        Enter(screen, "obj_Iteminventorysubgroup_name", Sub(c) c.Text = "Laptop")
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Single)
        ' Reads the row back with a ? parameter and checks both the new name and that modifyby was
        ' stamped with the logged-in user.
        Dim row As DataRow = Query("SELECT * FROM master_iteminventorysubgroup WHERE iteminventorysubgroup_id = ?", "PCNOTE").Rows(0)
        Assert.Equal("Laptop", row("iteminventorysubgroup_name").ToString)
        Assert.Equal("admin", row("iteminventorysubgroup_modifyby").ToString.Trim)
        screen.Close()
    End Sub

    <Fact>
    Public Sub ItemListPagesAndAnEditedItemIsSaved()
        Dim screen As Form = Open("uiMstIteminventory")
        ' Unchecking the region filter makes Load list every item, which the row count below
        ' compares against the whole table.
        CType(Member(screen, "chkSearchRegion"), CheckBox).Checked = False
        Click(screen, "tbtnLoad")
        ' The grid's row count is compared directly, so the list must have no placeholder new row.
        Assert.Equal(CInt(Query("SELECT count(*) AS n FROM master_iteminventory").Rows(0)("n")), Grid(screen, "DgvMstIteminventory").Rows.Count)
        OpenRecord(screen, "DgvMstIteminventory", "DgvMstIteminventory_CellDoubleClick", "iteminventory_id", "PC0001")
        Assert.Equal("PC0001", CType(Member(screen, "obj_Iteminventory_id"), TextBox).Text.Trim)
        ' PC0001 comes with exactly one saved property line;
        ' SavedItemShowsItsEarlierLinesBesideTheNewOne relies on this too.
        Assert.Equal(1, Grid(screen, "DgvMstIteminventoryprop").Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
        ' A two-character season is rejected on save with the message checked below; three
        ' characters, as in S25, pass.
        Enter(screen, "obj_Season_id", Sub(c) c.Text = "S2")
        Answer()
        Click(screen, "tbtnSave")
        ' The rejected save must produce only that one message; the retry then saves both the
        ' fixed season and the new name.
        Assert.Equal("Season harus 3 digit", Messages.Single)
        Enter(screen, "obj_Season_id", Sub(c) c.Text = "S25")
        Enter(screen, "obj_Iteminventory_name", Sub(c) c.Text = "Desktop Pro")
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Single)
        Dim row As DataRow = Query("SELECT * FROM master_iteminventory WHERE iteminventory_id = ?", "PC0001").Rows(0)
        Assert.Equal("Desktop Pro", row("iteminventory_name").ToString)
        Assert.Equal("S25", row("season_id").ToString.Trim)
        screen.Close()
    End Sub

    ''' <summary>Edits the first listed record, then Next: Cancel stays on it, Yes saves it and moves on.</summary>
    Private Shared Sub EditAndMoveNext(ByVal program As String, ByVal gridName As String, ByVal handler As String, ByVal column As String, ByVal table As String)
        Dim screen As Form = Open(program)
        Click(screen, "tbtnLoad")
        Dim list As DataGridView = Grid(screen, gridName)
        Dim first As String = CStr(list.Rows(0).Cells(column).Value).Trim
        Dim second As String = CStr(list.Rows(1).Cells(column).Value).Trim
        OpenRecord(screen, gridName, handler, column, first)
        ' Control names are derived from column names: iteminventorygroup_id gives nameColumn
        ' iteminventorygroup_name and the text box obj_Iteminventorygroup_name, with only the
        ' first letter upper-cased.
        Dim nameColumn As String = column.Replace("_id", "_name")
        Enter(screen, "obj_" & Char.ToUpper(nameColumn(0)) & nameColumn.Substring(1), Sub(c) c.Text = "Moved " & first)
        ' The id box, found the same way (obj_Iteminventorygroup_id), shows which record is
        ' current after each move.
        Dim shown As Control = CType(Member(screen, "obj_" & Char.ToUpper(column(0)) & column.Substring(1)), Control)
        ' With Cancel as the reply, Next must prompt once and stay on the first record.
        Answer(DialogResult.Cancel)
        Click(screen, "tbtnNext")
        Assert.StartsWith("Data has been changed.", Messages.Single)
        Assert.Equal(first, shown.Text.Trim)
        ' With Yes as the reply, Next saves the edit and moves to the second record; Last is used
        ' because the prompt precedes Data Saved in Messages.
        Answer(DialogResult.Yes)
        Click(screen, "tbtnNext")
        Assert.Equal("Data Saved", Messages.Last)
        Assert.Equal(second, shown.Text.Trim)
        ' The query is built from the passed table and column names, with only the id value
        ' parameterised.
        Assert.Equal("Moved " & first, Query("SELECT " & nameColumn & " FROM " & table & " WHERE " & column & " = ?", first).Rows(0)(0).ToString)
        screen.Close()
    End Sub

    <Fact>
    Public Sub MovingOnFromAnEditedGroupAsksAndSaves()
        EditAndMoveNext("uiMstIteminventorygroup", "DgvMstIteminventorygroup", "DgvMstIteminventorygroup_CellDoubleClick", "iteminventorygroup_id", "master_iteminventorygroup")
    End Sub

    <Fact>
    Public Sub ItemListKeepsTheSearchRegionsItems()
        Dim screen As Form = Open("uiMstIteminventory")
        ' The region filter starts out checked, so the first Load below lists only R01's items.
        Assert.True(CType(Member(screen, "chkSearchRegion"), CheckBox).Checked)
        CType(Member(screen, "cboSearchRegion"), ComboBox).SelectedValue = "R01"
        Click(screen, "tbtnLoad")
        Assert.Equal(Count("SELECT count(*) FROM master_iteminventory WHERE region_id = 'R01'"), Grid(screen, "DgvMstIteminventory").Rows.Count)
        CType(Member(screen, "chkSearchID"), CheckBox).Checked = True
        ' Several ids are given in one search box, separated by a semicolon; with the region
        ' filter still on, both PC0002 and PC0012 must be listed and nothing else.
        CType(Member(screen, "txtSearchID"), TextBox).Text = "PC0002;PC0012"
        Click(screen, "tbtnLoad")
        ' The listed ids are sorted before comparing, so the grid's order does not matter.
        Assert.Equal({"PC0002", "PC0012"}, Grid(screen, "DgvMstIteminventory").Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("iteminventory_id").Value).Trim).OrderBy(Function(id) id))
        screen.Close()
    End Sub

    <Fact>
    Public Sub NewGroupWithSubgroupAndRegionsIsSavedThenDeleted()
        Dim screen As Form = Open("uiMstIteminventorygroup")
        Click(screen, "tbtnLoad")
        ' A group is opened first, so the New click below starts from a loaded record; the empty
        ' Messages check shows it does not prompt.
        OpenRecord(screen, "DgvMstIteminventorygroup", "DgvMstIteminventorygroup_CellDoubleClick", "iteminventorygroup_id", "PRN")
        ' The new-group dialog gets type AST and subtype ASTGAHRD, which the saved group row must
        ' carry.
        OnDialog(PickNew("DgvMstIteminventorysubtype", "iteminventorysubtype_id", "ASTGAHRD", "obj_Iteminventorytype_id", "AST"))
        Answer()
        Click(screen, "tbtnNew")
        Assert.Empty(Messages)
        Enter(screen, "obj_Iteminventorygroup_id", Sub(c) c.Text = "NET")
        Enter(screen, "obj_Iteminventorygroup_name", Sub(c) c.Text = "Network")
        Enter(screen, "obj_Region_id", Sub(c) CType(c, ComboBox).SelectedValue = "R01")
        ' Two subgroup lines are added and filled as NET0 and NET1; the current cell is then moved
        ' to the second so that RowDel removes NET1, leaving only NET0 to be saved.
        Click(screen, "tbtnRowAdd")
        Click(screen, "tbtnRowAdd")
        Dim subgroups As DataGridView = Grid(screen, "DgvMstIteminventorysubgroup")
        For i As Integer = 0 To 1
            subgroups.Rows(i).Cells("iteminventorysubgroup_id").Value = "NET" & i
            subgroups.Rows(i).Cells("iteminventorysubgroup_name").Value = "Switch " & i
        Next
        subgroups.CurrentCell = subgroups.Rows(1).Cells("iteminventorysubgroup_name")
        Click(screen, "tbtnRowDel")
        Dim tabs As TabControl = CType(Member(screen, "ftabDataDetil"), TabControl)
        ' On detail tabs 1 and 2, every row is selected and then checked; the counts below expect
        ' a link for every region and every transaksi row.
        For Each tab As Integer In {1, 2}
            tabs.SelectedIndex = tab
            Invoke(screen, "lnkSelectAll_LinkClicked", Nothing, Nothing)
            Invoke(screen, "lnkCheckSelected_LinkClicked", Nothing, Nothing)
        Next
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Single)
        Dim row As DataRow = Query("SELECT * FROM master_iteminventorygroup WHERE iteminventorygroup_id = ?", "NET").Rows(0)
        Assert.Equal("AST ASTGAHRD R01", row("iteminventorytype_id").ToString.Trim & " " & row("iteminventorysubtype_id").ToString.Trim & " " & row("region_id").ToString.Trim)
        ' The subgroup added after the group's region was chosen takes that region.
        Assert.Equal("NET0 R01", Query("SELECT iteminventorysubgroup_id || ' ' || region_id FROM master_iteminventorysubgroup WHERE iteminventorygroup_id = ?", "NET").Rows.Cast(Of DataRow).Single()(0).ToString.Trim)
        ' One region link per row in master_region, so this follows however many regions the
        ' database holds.
        Assert.Equal(Count("SELECT count(*) FROM master_region"), Count("SELECT count(*) FROM master_iteminventorygroupregion WHERE iteminventorygroup_id = ?", "NET"))
        ' The group's region (Def) is stored as the default one.
        Assert.Equal("R01", Query("SELECT region_id FROM master_iteminventorygroupregion WHERE iteminventorygroup_id = ? AND iteminventorygroupregion_default", "NET").Rows.Cast(Of DataRow).Single()(0).ToString.Trim)
        Assert.Equal(Count("SELECT count(*) FROM master_transaksi"), Count("SELECT count(*) FROM master_iteminventorygrouptransaksi WHERE iteminventorygroup_id = ?", "NET"))
        ' Goes back to the list tab before reloading, since OpenRecord acts on the list grid.
        CType(Member(screen, "ftabMain"), TabControl).SelectedIndex = 0
        Click(screen, "tbtnLoad")
        OpenRecord(screen, "DgvMstIteminventorygroup", "DgvMstIteminventorygroup_CellDoubleClick", "iteminventorygroup_id", "NET")
        ' Yes answers the delete confirmation; both the group and its remaining subgroup must then
        ' be gone.
        Answer(DialogResult.Yes)
        Click(screen, "tbtnDel")
        Assert.Equal(0, Count("SELECT count(*) FROM master_iteminventorygroup WHERE iteminventorygroup_id = ?", "NET"))
        Assert.Equal(0, Count("SELECT count(*) FROM master_iteminventorysubgroup WHERE iteminventorygroup_id = ?", "NET"))
        screen.Close()
    End Sub

    ''' <summary>A subgroup's ID edited in the group's SubGroup grid carries the item and the subgroup that name it.</summary>
    <Fact>
    Public Sub RenamedSubgroupCarriesTheRowsThatNameIt()
        ' Seeds two subgroups under PRN, with PRNTANKC naming PRNTANK as its parent, and an item
        ' that points at PRNTANK; renaming PRNTANK must update both references.
        Query("INSERT INTO master_iteminventorysubgroup (iteminventorysubgroup_id, iteminventorysubgroup_name, iteminventorygroup_id, iteminventorysubgroup_line, " &
              "iteminventorytype_id, iteminventorysubtype_id, region_id, iteminventorysubgroup_parent) VALUES ('PRNTANK', 'Ink tank', 'PRN', 20, 'AST', 'ASTGAHRD', 'R01', NULL), " &
              "('PRNTANKC', 'Colour tank', 'PRN', 30, 'AST', 'ASTGAHRD', 'R01', 'PRNTANK') RETURNING 1")
        Query("INSERT INTO master_iteminventory (iteminventory_id, iteminventory_name, iteminventorygroup_id, iteminventorysubgroup_id) VALUES ('PRN0900', 'Tank 1', 'PRN', 'PRNTANK') RETURNING 1")
        Dim screen As Form = Open("uiMstIteminventorygroup")
        Click(screen, "tbtnLoad")
        OpenRecord(screen, "DgvMstIteminventorygroup", "DgvMstIteminventorygroup_CellDoubleClick", "iteminventorygroup_id", "PRN")
        Dim subgroups As DataGridView = Grid(screen, "DgvMstIteminventorysubgroup")
        ' Only the id cell of the PRNTANK row in the group's subgroup grid is edited; its value
        ' becomes PRNINK2.
        subgroups.CurrentCell = subgroups.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("iteminventorysubgroup_id").Value).Trim = "PRNTANK").Cells("iteminventorysubgroup_id")
        subgroups.CurrentCell.Value = "PRNINK2"
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Single)
        ' Each DELETE ... RETURNING both reads the carried value and removes the seeded row, so
        ' the checks also clean up.
        Assert.Equal("PRNINK2", Query("DELETE FROM master_iteminventory WHERE iteminventory_id = 'PRN0900' RETURNING iteminventorysubgroup_id").Rows(0)(0).ToString.Trim)
        Assert.Equal("PRNINK2", Query("DELETE FROM master_iteminventorysubgroup WHERE iteminventorysubgroup_id = 'PRNTANKC' RETURNING iteminventorysubgroup_parent").Rows(0)(0).ToString.Trim)
        ' Exactly one row under the new id must exist for the rename to have updated the subgroup
        ' itself rather than adding a copy.
        Assert.Equal(1, Query("DELETE FROM master_iteminventorysubgroup WHERE iteminventorysubgroup_id = 'PRNINK2' RETURNING 1").Rows.Count)
        screen.Close()
    End Sub

    ''' <summary>A subgroup's ID edited on the subgroup screen after saving it carries the item that names it.</summary>
    <Fact>
    Public Sub SubgroupRenamedOnItsScreenCarriesItsItems()
        Dim screen As Form = Open("uiMstIteminventorysubgroup")
        ' The new-subgroup dialog picks group PRN, with no combos set first.
        OnDialog(PickNew("DgvMstIteminventorygroup", "iteminventorygroup_id", "PRN"))
        Answer()
        Click(screen, "tbtnNew")
        Enter(screen, "obj_Iteminventorysubgroup_id", Sub(c) c.Text = "PRNTAB")
        Enter(screen, "obj_Iteminventorysubgroup_name", Sub(c) c.Text = "Tablet")
        ' The first save stores PRNTAB before the item pointing at it is inserted, so that the
        ' later id change has a row to carry.
        Click(screen, "tbtnSave")
        Query("INSERT INTO master_iteminventory (iteminventory_id, iteminventory_name, iteminventorygroup_id, iteminventorysubgroup_id) VALUES ('PRN0901', 'Tab 1', 'PRN', 'PRNTAB') RETURNING 1")
        ' Changes the id of the already saved subgroup; the second save must move item PRN0901 to
        ' PRNTAB2.
        Enter(screen, "obj_Iteminventorysubgroup_id", Sub(c) c.Text = "PRNTAB2")
        Answer()
        Click(screen, "tbtnSave")
        ' The clean-up runs before the assertions, so a failed check still removes the item and
        ' both possible subgroup ids.
        Dim carried As String = Query("DELETE FROM master_iteminventory WHERE iteminventory_id = 'PRN0901' RETURNING iteminventorysubgroup_id").Rows(0)(0).ToString.Trim
        Query("DELETE FROM master_iteminventorysubgroup WHERE iteminventorysubgroup_id IN ('PRNTAB', 'PRNTAB2') RETURNING 1")
        Assert.Equal("Data Saved", Messages.Single)
        Assert.Equal("PRNTAB2", carried)
        screen.Close()
    End Sub

    <Fact>
    Public Sub MovingOnFromAnEditedSubgroupAsksAndSaves()
        EditAndMoveNext("uiMstIteminventorysubgroup", "DgvMstIteminventorysubgroup", "DgvMstIteminventorysubgroup_CellDoubleClick", "iteminventorysubgroup_id", "master_iteminventorysubgroup")
    End Sub

    ''' <summary>Deletes the list row holding id, answering Yes; with sortBy, the list is first sorted by that column, descending, as a click on its header does.</summary>
    Private Shared Sub DeleteListed(ByVal screen As Form, ByVal gridName As String, ByVal column As String, ByVal id As String, Optional ByVal sortBy As String = Nothing)
        ' The list tab is selected and reloaded, so the row found below reflects the current
        ' table.
        CType(Member(screen, "ftabMain"), TabControl).SelectedIndex = 0
        Click(screen, "tbtnLoad")
        Dim g As DataGridView = Grid(screen, gridName)
        ' Sorting the list descending by sortBy puts the rows in a different order from the loaded
        ' one, so the delete must follow the row rather than its original position.
        If sortBy IsNot Nothing Then g.Sort(g.Columns(sortBy), System.ComponentModel.ListSortDirection.Descending)
        ' Only the current cell is set; the delete acts on the current row, which must hold id.
        g.CurrentCell = g.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(column).Value).Trim = id).Cells(column)
        Answer(DialogResult.Yes)
        Click(screen, "tbtnDel")
    End Sub

    <Fact>
    Public Sub NewSubgroupTakesTheDialogsGroupThenIsDeleted()
        Dim screen As Form = Open("uiMstIteminventorysubgroup")
        OnDialog(PickNew("DgvMstIteminventorygroup", "iteminventorygroup_id", "PRN"))
        Answer()
        Click(screen, "tbtnNew")
        Enter(screen, "obj_Iteminventorysubgroup_id", Sub(c) c.Text = "PRNINK")
        Enter(screen, "obj_Iteminventorysubgroup_name", Sub(c) c.Text = "Inkjet")
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Single)
        Dim row As DataRow = Query("SELECT * FROM master_iteminventorysubgroup WHERE iteminventorysubgroup_id = ?", "PRNINK").Rows(0)
        ' The new subgroup takes group PRN from the dialog and subtype ASTGAHRD and region R01
        ' from that group.
        Assert.Equal("PRN ASTGAHRD R01", row("iteminventorygroup_id").ToString.Trim & " " & row("iteminventorysubtype_id").ToString.Trim & " " & row("region_id").ToString.Trim)
        DeleteListed(screen, "DgvMstIteminventorysubgroup", "iteminventorysubgroup_id", "PRNINK", "iteminventorysubgroup_name")
        Assert.Equal(0, Count("SELECT count(*) FROM master_iteminventorysubgroup WHERE iteminventorysubgroup_id = ?", "PRNINK"))
        ' The sorted list drops the deleted subgroup and keeps every other one, as a fresh load lists them.
        Dim listed As Func(Of String()) = Function() (From r As DataGridViewRow In Grid(screen, "DgvMstIteminventorysubgroup").Rows Select id = CStr(r.Cells("iteminventorysubgroup_id").Value).Trim Order By id).ToArray
        Dim shown As String() = listed()
        Click(screen, "tbtnLoad")
        ' The freshly loaded list comes first in the comparison as the expected value.
        Assert.Equal(listed(), shown)
        screen.Close()
    End Sub

    <Fact>
    Public Sub DeleteAfterSavingANewGroupOrSubgroupDeletesTheNewOne()
        Dim group As Form = Open("uiMstIteminventorygroup")
        Click(group, "tbtnLoad")
        OnDialog(PickNew("DgvMstIteminventorysubtype", "iteminventorysubtype_id", "ASTGAHRD", "obj_Iteminventorytype_id", "AST"))
        Answer()
        Click(group, "tbtnNew")
        Enter(group, "obj_Iteminventorygroup_id", Sub(c) c.Text = "CAM")
        Enter(group, "obj_Iteminventorygroup_name", Sub(c) c.Text = "Camera")
        Enter(group, "obj_Region_id", Sub(c) CType(c, ComboBox).SelectedValue = "R01")
        ' Saved without staging an answer first; Yes is then staged for the delete prompt.
        Click(group, "tbtnSave")
        Answer(DialogResult.Yes)
        Click(group, "tbtnDel")
        Assert.Equal(0, Count("SELECT count(*) FROM master_iteminventorygroup WHERE iteminventorygroup_id = ?", "CAM"))
        ' Group PC, the first listed record before New was clicked, must survive; the delete has
        ' to act on the group just created.
        Assert.Equal(1, Count("SELECT count(*) FROM master_iteminventorygroup WHERE iteminventorygroup_id = ?", "PC"))
        group.Close()
        Dim subgroup As Form = Open("uiMstIteminventorysubgroup")
        OnDialog(PickNew("DgvMstIteminventorygroup", "iteminventorygroup_id", "PRN"))
        Answer()
        Click(subgroup, "tbtnNew")
        Enter(subgroup, "obj_Iteminventorysubgroup_id", Sub(c) c.Text = "PRNDOT")
        Enter(subgroup, "obj_Iteminventorysubgroup_name", Sub(c) c.Text = "Dot matrix")
        Click(subgroup, "tbtnSave")
        Answer(DialogResult.Yes)
        Click(subgroup, "tbtnDel")
        Assert.Equal(0, Count("SELECT count(*) FROM master_iteminventorysubgroup WHERE iteminventorysubgroup_id = ?", "PRNDOT"))
        ' Likewise PRNLASER, a saved subgroup of PRN, must survive deleting the new PRNDOT.
        Assert.Equal(1, Count("SELECT count(*) FROM master_iteminventorysubgroup WHERE iteminventorysubgroup_id = ?", "PRNLASER"))
        subgroup.Close()
    End Sub

    <Fact>
    Public Sub NewItemTakesTheDialogsGroupThenIsDeleted()
        Dim screen As Form = Open("uiMstIteminventory")
        CType(Member(screen, "chkSearchRegion"), CheckBox).Checked = False
        ' The dialog picks PRNLASER after the group combo is set to PRN and its list loaded.
        OnDialog(PickNew("DgvMstIteminventorysubgroup", "iteminventorysubgroup_id", "PRNLASER", "obj_Iteminventorygroup_id", "PRN"))
        Answer()
        Click(screen, "tbtnNew")
        ' The dialog row's region and channel, written into the new record, show in their boxes and are saved.
        Assert.Equal("R01 HO", CStr(CType(Member(screen, "obj_Region_id"), ComboBox).SelectedValue) & " " & CType(Member(screen, "obj_Channel_id"), Control).Text)
        Enter(screen, "obj_Iteminventory_id", Sub(c) c.Text = "PRN0001")
        Enter(screen, "obj_Iteminventory_name", Sub(c) c.Text = "Laser 1")
        Enter(screen, "obj_Season_id", Sub(c) c.Text = "S25")
        Answer()
        Click(screen, "tbtnSave")
        ' Last is used because more than one message may appear during this sequence.
        Assert.Equal("Data Saved", Messages.Last)
        Dim row As DataRow = Query("SELECT * FROM master_iteminventory WHERE iteminventory_id = ?", "PRN0001").Rows(0)
        Assert.Equal("PRN PRNLASER ASTGAHRD R01", row("iteminventorygroup_id").ToString.Trim & " " & row("iteminventorysubgroup_id").ToString.Trim & " " & row("iteminventorysubtype_id").ToString.Trim & " " & row("region_id").ToString.Trim)
        ' Deletes from the list without sorting it.
        DeleteListed(screen, "DgvMstIteminventory", "iteminventory_id", "PRN0001")
        Assert.Equal(0, Count("SELECT count(*) FROM master_iteminventory WHERE iteminventory_id = ?", "PRN0001"))
        screen.Close()
    End Sub

    ''' <summary>The new-item dialog's subgroup list is drawn (each row formatted) after Load.</summary>
    <Fact>
    Public Sub NewItemDialogShowsTheGroupsSubgroupsAsLeaves()
        Dim screen As Form = Open("uiMstIteminventory")
        Dim colours As New List(Of Color)
        ' A custom dialog action, used instead of PickNew, that loads group PC's subgroups, reads
        ' each row's colour and closes the dialog without picking anything.
        OnDialog(Sub(dlg)
                     CType(Member(dlg, "obj_Iteminventorygroup_id"), ComboBox).Focus()
                     CType(Member(dlg, "obj_Iteminventorygroup_id"), ComboBox).SelectedValue = "PC"
                     Invoke(dlg, "btnLoad_Click", Nothing, EventArgs.Empty)
                     For Each r As DataGridViewRow In CType(Member(dlg, "DgvMstIteminventorysubgroup"), DataGridView).Rows
                         ' Reading FormattedValue raises the grid's CellFormatting event for that
                         ' cell, which is where row styling is applied before the BackColor is
                         ' read.
                         Dim shown As Object = r.Cells("iteminventorysubgroup_id").FormattedValue
                         colours.Add(r.DefaultCellStyle.BackColor)
                     Next
                     dlg.Close()
                 End Sub)
        Answer()
        Click(screen, "tbtnNew")
        ' Every subgroup of PC must be listed, and every listed row must be coloured
        ' LightGoldenrodYellow.
        Assert.Equal(Count("SELECT count(*) FROM master_iteminventorysubgroup WHERE iteminventorygroup_id = 'PC'"), colours.Count)
        Assert.All(colours, Sub(c) Assert.Equal(Color.LightGoldenrodYellow, c))
        screen.Close()
    End Sub

    <Fact>
    Public Sub BrowsedPictureIsUploadedOnSaveAndShownWhenOpened()
        Dim screen As Form = Open("uiMstIteminventory")
        ' The image server address is derived from the service address: a ServiceUrl ending in
        ' ws.asmx becomes the same address ending in Image.
        Dim server As String = CStr(Member(screen, "ServiceUrl")).Replace("ws.asmx", "Image")
        ' The field is set by reflection across public and non-public instance members, so it
        ' works whether the field is private or not.
        screen.GetType.GetField("_IMGSERVER", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic).SetValue(screen, server)
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "item-picture.jpg")
        ' The 37 by 23 size is unusual enough that the size check on reopening shows the uploaded
        ' picture was loaded.
        Using picture As New Bitmap(37, 23)
            picture.Save(file, Imaging.ImageFormat.Jpeg)
        End Using
        CType(Member(screen, "chkSearchRegion"), CheckBox).Checked = False
        Click(screen, "tbtnLoad")
        OpenRecord(screen, "DgvMstIteminventory", "DgvMstIteminventory_CellDoubleClick", "iteminventory_id", "PC0003")
        ' Setting the image path alone is not relied on to mark the record changed; the name edit
        ' below also changes it.
        CType(Member(screen, "txtImageAddress"), TextBox).Text = file
        Enter(screen, "obj_Iteminventory_name", Sub(c) c.Text = "Desktop with picture")
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Last)
        ' The bytes served at server/PC0003.jpg must equal the local file, so the picture is
        ' uploaded unchanged and named after the item id.
        Assert.Equal(IO.File.ReadAllBytes(file), New Net.WebClient().DownloadData(server & "/PC0003.jpg"))
        CType(Member(screen, "ftabMain"), TabControl).SelectedIndex = 0
        OpenRecord(screen, "DgvMstIteminventory", "DgvMstIteminventory_CellDoubleClick", "iteminventory_id", "PC0003")
        Assert.Equal(New Size(37, 23), CType(Member(screen, "obj_Picture"), PictureBox).Image.Size)
        screen.Close()
    End Sub

    <Fact>
    Public Sub NewItemTakesTheNextIdOfItsGroupAndItsPictureGoesThere()
        Dim screen As Form = Open("uiMstIteminventory")
        ' Unlike the previous test, this one reads the screen's own image server address rather
        ' than overriding it.
        Dim server As String = CStr(Member(screen, "_IMGSERVER"))
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "new-item-picture.jpg")
        Using picture As New Bitmap(29, 17)
            picture.Save(file, Imaging.ImageFormat.Jpeg)
        End Using
        ' The next id is the highest numeric suffix among PC's items plus one: with PC0012 as the
        ' highest, Substring(2) gives 0012, so 12 + 1 is formatted as PC0013.
        Dim last As Integer = Query("SELECT iteminventory_id FROM master_iteminventory WHERE iteminventorygroup_id = 'PC'").Rows.Cast(Of DataRow).Max(Function(r) CInt(r(0).ToString.Trim.Substring(2)))
        Dim expected As String = "PC" & (last + 1).ToString("0000")
        ' The dialog picks subgroup PCNOTE after setting the group combo to PC; no id is typed, so
        ' the id is generated on save.
        OnDialog(PickNew("DgvMstIteminventorysubgroup", "iteminventorysubgroup_id", "PCNOTE", "obj_Iteminventorygroup_id", "PC"))
        Answer()
        Click(screen, "tbtnNew")
        Enter(screen, "obj_Iteminventory_name", Sub(c) c.Text = "Notebook new")
        Enter(screen, "obj_Season_id", Sub(c) c.Text = "S25")
        CType(Member(screen, "txtImageAddress"), TextBox).Text = file
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Last)
        Assert.Equal(expected, CType(Member(screen, "obj_Iteminventory_id"), TextBox).Text.Trim)
        Assert.Equal(IO.File.ReadAllBytes(file), New Net.WebClient().DownloadData(server & "/" & expected & ".jpg"))
        ' Checks the saved channel and subgroup while deleting the new item in the same statement.
        Assert.Equal("HO PCNOTE", Query("DELETE FROM master_iteminventory WHERE iteminventory_id = ? RETURNING channel_id || ' ' || iteminventorysubgroup_id", expected).Rows(0)(0).ToString.Trim)
        screen.Close()
    End Sub

    <Fact>
    Public Sub DeleteAfterSavingANewItemDeletesTheNewOne()
        Dim screen As Form = Open("uiMstIteminventory")
        CType(Member(screen, "cboSearchRegion"), ComboBox).SelectedValue = "R01"
        Click(screen, "tbtnLoad")
        ' The first listed item is the one shown before New is clicked, and it must survive the
        ' delete.
        Dim current As String = ListedIds(screen)(0)
        OnDialog(PickNew("DgvMstIteminventorysubgroup", "iteminventorysubgroup_id", "PRNLASER", "obj_Iteminventorygroup_id", "PRN"))
        Answer()
        Click(screen, "tbtnNew")
        Enter(screen, "obj_Iteminventory_name", Sub(c) c.Text = "Laser new")
        Enter(screen, "obj_Season_id", Sub(c) c.Text = "S25")
        Click(screen, "tbtnSave")
        ' The id is read from the screen because it is generated on save.
        Dim saved As String = CType(Member(screen, "obj_Iteminventory_id"), TextBox).Text.Trim
        Answer(DialogResult.Yes)
        Click(screen, "tbtnDel")
        Assert.Equal(0, Count("SELECT count(*) FROM master_iteminventory WHERE iteminventory_id = ?", saved))
        Assert.Equal(1, Count("SELECT count(*) FROM master_iteminventory WHERE iteminventory_id = ?", current))
        screen.Close()
    End Sub

    Private Shared Function ListedIds(ByVal screen As Form) As List(Of String)
        Return Grid(screen, "DgvMstIteminventory").Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("iteminventory_id").Value).Trim).ToList
    End Function

    <Fact>
    Public Sub ItemListPagesWithTheNavigator()
        Dim screen As Form = Open("uiMstIteminventory")
        CType(Member(screen, "chkSearchRegion"), CheckBox).Checked = False
        ' The navigator's page-size box is set to 5 before loading, so each page holds five items
        ' in id order.
        CType(Member(screen, "bnrow"), ToolStripItem).Text = "5"
        Click(screen, "tbtnLoad")
        Dim ids As List(Of String) = Query("SELECT iteminventory_id FROM master_iteminventory ORDER BY iteminventory_id").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString.Trim).ToList
        Assert.Equal(ids.Take(5), ListedIds(screen))
        Click(screen, "bnMoveNextItem")
        Assert.Equal(ids.Skip(5).Take(5), ListedIds(screen))
        ' Refresh reloads the current page and must keep the second page.
        Click(screen, "bnRefresh")
        Assert.Equal(ids.Skip(5).Take(5), ListedIds(screen))
        Click(screen, "bnMovePreviousItem")
        Assert.Equal(ids.Take(5), ListedIds(screen))
        screen.Close()
    End Sub

    <Fact>
    Public Sub ItemNavigatorSavesTheEditOnceThenMoves()
        Dim screen As Form = Open("uiMstIteminventory")
        CType(Member(screen, "chkSearchRegion"), CheckBox).Checked = False
        Click(screen, "tbtnLoad")
        Dim ids As List(Of String) = ListedIds(screen)
        OpenRecord(screen, "DgvMstIteminventory", "DgvMstIteminventory_CellDoubleClick", "iteminventory_id", "PC0004")
        Enter(screen, "obj_Iteminventory_name", Sub(c) c.Text = "Desktop moved")
        Dim shown As TextBox = CType(Member(screen, "obj_Iteminventory_id"), TextBox)
        ' Yes is staged once; only the first move has an unsaved edit, so it is the only one that
        ' should prompt.
        Answer(DialogResult.Yes)
        Click(screen, "tbtnNext")
        Assert.Equal(ids(ids.IndexOf("PC0004") + 1), shown.Text.Trim)
        Click(screen, "tbtnLast")
        Assert.Equal(ids.Last, shown.Text.Trim)
        Click(screen, "tbtnPrev")
        Assert.Equal(ids(ids.Count - 2), shown.Text.Trim)
        Click(screen, "tbtnFirst")
        Assert.Equal(ids.First, shown.Text.Trim)
        ' The two messages are the prompt on the first Next and the save that follows it; the
        ' later moves add none.
        Assert.Equal(2, Messages.Count)
        Assert.StartsWith("Data has been changed.", Messages(0))
        Assert.Equal("Desktop moved", Query("SELECT iteminventory_name FROM master_iteminventory WHERE iteminventory_id = ?", "PC0004").Rows(0)(0).ToString)
        screen.Close()
    End Sub

    <Fact>
    Public Sub ItemDiscountLineAddedAsksBeforeMovingOn()
        Dim screen As Form = Open("uiMstIteminventory")
        CType(Member(screen, "chkSearchRegion"), CheckBox).Checked = False
        Click(screen, "tbtnLoad")
        OpenRecord(screen, "DgvMstIteminventory", "DgvMstIteminventory_CellDoubleClick", "iteminventory_id", "PC0004")
        ' Selecting the discount tab makes RowAdd add a discount line, which alone must count as a
        ' change.
        CType(Member(screen, "ftabDataDetil"), TabControl).SelectedTab = CType(Member(screen, "ftabDataDetil_DiscountRule"), TabPage)
        Click(screen, "tbtnRowAdd")
        Answer(DialogResult.Cancel)
        Click(screen, "tbtnNext")
        Assert.StartsWith("Data has been changed.", Messages.Single)
        ' Cancel keeps PC0004 on screen.
        Assert.Equal("PC0004", CType(Member(screen, "obj_Iteminventory_id"), TextBox).Text.Trim)
        screen.Close()
    End Sub

    <Fact>
    Public Sub ItemPriceRuleAndPickedComponentAreSaved()
        Dim screen As Form = Open("uiMstIteminventory")
        CType(Member(screen, "chkSearchRegion"), CheckBox).Checked = False
        Click(screen, "tbtnLoad")
        OpenRecord(screen, "DgvMstIteminventory", "DgvMstIteminventory_CellDoubleClick", "iteminventory_id", "PC0006")
        Dim tabs As TabControl = CType(Member(screen, "ftabDataDetil"), TabControl)
        tabs.SelectedTab = CType(Member(screen, "ftabDataDetil_PricingRule"), TabPage)
        Click(screen, "tbtnRowAdd")
        Dim prices As DataGridView = Grid(screen, "DgvMstIteminventoryruleprice")
        ' The added line is row 0, so PC0006 had no price lines before; the count query below
        ' matches it by its description.
        prices.Rows(0).Cells("iteminventoryruleprice_descr").Value = "Promo"
        Answer()
        Click(screen, "tbtnSave")
        Dim sql As String = "SELECT count(*) FROM master_iteminventoryruleprice WHERE iteminventory_id = ? AND iteminventoryruleprice_descr = 'Promo'"
        Assert.Equal(1, Count(sql, "PC0006"))
        ' Making the new line current lets RowDel remove it, and the next save removes it from the
        ' table.
        prices.CurrentCell = prices.Rows(0).Cells("iteminventoryruleprice_descr")
        Click(screen, "tbtnRowDel")
        Click(screen, "tbtnSave")
        Assert.Equal(0, Count(sql, "PC0006"))
        ' Marking the item as an assembly comes before the component tab's RowAdd, which opens the
        ' pick dialog handled by the action below.
        Enter(screen, "obj_Iteminventory_isassembly", Sub(c) CType(c, CheckBox).Checked = True)
        tabs.SelectedTab = CType(Member(screen, "ftabDataDetil_Component"), TabPage)
        OnDialog(Sub(dlg)
                     ' Each pair is a combo name and value, set in the order subtype, group,
                     ' subgroup, item, before OK picks PC0001.
                     For Each pick In {({"obj_iteminventorysubtype_id", "ASTGAHRD"}), ({"obj_iteminventorygroup_id", "PC"}), ({"obj_iteminventorysubgroup_id", "PCDESK"}), ({"obj_iteminventory_id", "PC0001"})}
                         CType(Member(dlg, pick(0)), ComboBox).SelectedValue = pick(1)
                     Next
                     Invoke(dlg, "btnOk_Click", Nothing, EventArgs.Empty)
                 End Sub)
        Click(screen, "tbtnRowAdd")
        Click(screen, "tbtnSave")
        ' The three saves, price line added, price line removed and component added, give one Data
        ' Saved each and no other message.
        Assert.Equal({"Data Saved", "Data Saved", "Data Saved"}, Messages)
        Dim part As DataRow = Query("SELECT * FROM master_iteminventoryassembly WHERE iteminventory_id = ?", "PC0006").Rows.Cast(Of DataRow).Single
        ' The single component row stores PC0001 with unit UNIT.
        Assert.Equal("PC0001 UNIT", part("iteminventory_assid").ToString.Trim & " " & part("iteminventoryunit_id").ToString.Trim)
        ' The new component line is stamped as created by the user.
        Assert.Equal("admin", part("iteminventory_createby").ToString)
        Assert.False(IsDBNull(part("iteminventory_createdate")))
        screen.Close()
    End Sub

    ''' <summary>Opens the item on the data tab, selects its detail tab and adds a line there.</summary>
    Private Shared Function AddLineOnItemTab(ByVal id As String, ByVal tab As String) As Form
        Dim screen As Form = Open("uiMstIteminventory")
        CType(Member(screen, "chkSearchRegion"), CheckBox).Checked = False
        Click(screen, "tbtnLoad")
        OpenRecord(screen, "DgvMstIteminventory", "DgvMstIteminventory_CellDoubleClick", "iteminventory_id", id)
        CType(Member(screen, "ftabDataDetil"), TabControl).SelectedTab = CType(Member(screen, tab), TabPage)
        Click(screen, "tbtnRowAdd")
        Return screen
    End Function

    ''' <summary>A line added to an item's properties and saved shows beside the lines saved before.</summary>
    <Fact>
    Public Sub SavedItemShowsItsEarlierLinesBesideTheNewOne()
        Dim screen As Form = AddLineOnItemTab("PC0001", "ftabDataDetil_Property")
        Dim props As DataGridView = Grid(screen, "DgvMstIteminventoryprop")
        ' Row 1 is the added line, since PC0001 already has one saved property line, CPU, in row
        ' 0.
        props.Rows(1).Cells("iteminventoryprop_name").Value = "RAM"
        Answer()
        Click(screen, "tbtnSave")
        Dim shown As List(Of String) = props.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells("iteminventoryprop_name").Value)).ToList
        ' The added property is removed before the assertions, so a failure does not leave it on
        ' PC0001.
        Query("DELETE FROM master_iteminventoryprop WHERE iteminventory_id = 'PC0001' AND iteminventoryprop_name = 'RAM' RETURNING 1")
        Assert.Equal("Data Saved", Messages.Single)
        ' The grid must show the earlier CPU line and the new RAM line, in that order, after the
        ' save.
        Assert.Equal({"CPU", "RAM"}, shown)
        screen.Close()
    End Sub

    ' Opening balances are open on the seeded database, and a line's Branch lists its region's branches as 008 links them.
    <Fact>
    Public Sub SaldoLineTakesABranchOfItsRegionAndIsSaved()
        ' The opening balance tab's new line is row 0 of the balance grid.
        Dim screen As Form = AddLineOnItemTab("PC0001", "ftabDataDetil_Saldo")
        Dim saldo As DataGridView = Grid(screen, "DgvBeginBalaceInventory")
        ' Branch and structure unit cells are each made current, put into edit mode and ended, as
        ' a user tabbing through would, before the branch list is read.
        For Each column As String In {"branch_id", "strukturunit_id"}
            saldo.CurrentCell = saldo.Rows(0).Cells(column)
            saldo.BeginEdit(False)
            saldo.EndEdit()
        Next
        Dim branches As DataView = CType(CType(saldo.Rows(0).Cells("branch_id"), DataGridViewComboBoxCell).DataSource, DataTable).DefaultView
        ' The branch combo's list for this line must hold exactly 0 and B01, compared after
        ' sorting.
        Assert.Equal({"0", "B01"}, branches.Cast(Of DataRowView).Select(Function(r) CStr(r("branch_id")).Trim).OrderBy(Function(v) v))
        saldo.Rows(0).Cells("branch_id").Value = "B01"
        saldo.Rows(0).Cells("strukturunit_id").Value = "10"
        saldo.Rows(0).Cells("inventorymovingsaldo_qty").Value = 5
        Answer()
        Click(screen, "tbtnSave")
        ' The shown value is read, and the stored row deleted, before any assertion, so a failure
        ' still removes the test balance.
        Dim shown As String = CStr(saldo.Rows(0).Cells("branch_id").Value).Trim
        Dim stored As DataTable = Query("DELETE FROM master_iteminventorybeginbalance WHERE iteminventory_id = 'PC0001' RETURNING branch_id")
        Assert.Equal("Data Saved", Messages.Single)
        Assert.Equal("B01", shown)
        Assert.Equal("B01", CStr(stored.Rows(0)(0)).Trim)
        screen.Close()
    End Sub

    ' A picked component ends the pick dialog, and the item screen is usable again.
    <Fact>
    Public Sub ComponentPickLeavesTheScreenEnabled()
        Dim screen As Form = Open("uiMstIteminventory")
        CType(Member(screen, "chkSearchRegion"), CheckBox).Checked = False
        Click(screen, "tbtnLoad")
        OpenRecord(screen, "DgvMstIteminventory", "DgvMstIteminventory_CellDoubleClick", "iteminventory_id", "PC0006")
        Enter(screen, "obj_Iteminventory_isassembly", Sub(c) CType(c, CheckBox).Checked = True)
        CType(Member(screen, "ftabDataDetil"), TabControl).SelectedTab = CType(Member(screen, "ftabDataDetil_Component"), TabPage)
        ' The same pick as in ItemPriceRuleAndPickedComponentAreSaved, ending with OK on item
        ' PC0001.
        OnDialog(Sub(dlg)
                     For Each pick In {({"obj_iteminventorysubtype_id", "ASTGAHRD"}), ({"obj_iteminventorygroup_id", "PC"}), ({"obj_iteminventorysubgroup_id", "PCDESK"}), ({"obj_iteminventory_id", "PC0001"})}
                         CType(Member(dlg, pick(0)), ComboBox).SelectedValue = pick(1)
                     Next
                     Invoke(dlg, "btnOk_Click", Nothing, EventArgs.Empty)
                 End Sub)
        Click(screen, "tbtnRowAdd")
        ' After the pick, the item screen must be enabled again.
        Assert.True(screen.Enabled)
        screen.Close()
    End Sub
End Class
