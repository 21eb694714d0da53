Imports Xunit

''' <summary>008_ADM03ORGWS: branch, region and organisation unit masters.</summary>
Public Class ADM03ORGWS
    ''' <summary>Opens the part's screen (009 has screens of the same names) and loads its list.</summary>
    Private Shared Function OpenList(ByVal instance As String) As Form
        ' Looks up the program id only within the ADM03ORGWS namespace, so same-named instances of
        ' other parts are never picked; Rows(0) throws when no program matches, which fails the
        ' test at this point.
        Dim id As Object = Query("SELECT program_id FROM master_program WHERE program_ns = 'ADM03ORGWS' AND program_instance = ?", instance).Rows(0)(0)
        Dim screen As Form = Open(CStr(id))
        ' The list is loaded before returning, so that OpenRecord can find its row by id in the
        ' list grid.
        Click(screen, "tbtnLoad")
        Return screen
    End Function

    ''' <summary>Opens the list row of this id on the data tab, as a double-click does.</summary>
    Private Shared Sub OpenRecord(ByVal screen As Form, ByVal grid As String, ByVal column As String, ByVal id As String)
        Dim g As DataGridView = CType(Member(screen, grid), DataGridView)
        ' Takes the index of the first grid row whose cell in column, trimmed of spaces, equals
        ' id. First throws when no row matches, so a missing seed record fails here. Trimming lets
        ' a key stored with trailing padding match the plain id passed in.
        Dim i As Integer = g.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(column).Value).Trim = id).Index
        ' Makes column 1 of the row current first, as the user's first click would. DataGridView
        ' refuses a hidden cell as current, so column 1 must be visible.
        g.CurrentCell = g.Item(1, i)
        ' The handler is called by a name built from the grid name plus "_CellDoubleClick", so
        ' this helper only suits screens whose handlers follow that naming. The event arguments
        ' name the same column 1 and row i.
        Invoke(screen, grid & "_CellDoubleClick", g, New DataGridViewCellEventArgs(1, i))
        ' Lets pending window messages run, so the caller reads the form after the double-click's
        ' work has been processed.
        Application.DoEvents()
    End Sub

    Private Shared Sub Type(ByVal screen As Form, ByVal name As String, ByVal text As String)
        ' Goes through Enter with a lambda that sets Text, the same path the tests use when they
        ' set combo boxes through SelectedValue.
        Enter(screen, name, Sub(c) c.Text = text)
    End Sub

    Private Shared Sub DetailTab(ByVal screen As Form, ByVal page As String)
        Dim tabs As TabControl = CType(Member(screen, "ftabDataDetil"), TabControl)
        ' TabPages is indexed by the page name here. The tests call this before AddRow or
        ' DeleteFirstRow, so the toolbar row commands run with that tab shown.
        tabs.SelectedTab = tabs.TabPages(page)
        Application.DoEvents()
    End Sub

    ''' <summary>Adds a detail row through the toolbar and fills it.</summary>
    Private Shared Sub AddRow(ByVal screen As Form, ByVal table As String, ByVal ParamArray values() As Object)
        Click(screen, "tbtnRowAdd")
        ' After the toolbar adds the row, the table's current item in the form's BindingContext is
        ' taken as that new row.
        Dim row As DataRowView = CType(screen.BindingContext(Member(screen, table)).Current, DataRowView)
        ' values are read as name/value pairs. For example, ("branchprop_name", "Kode Pos",
        ' "branchprop_value", "45111") sets two columns, with i = 0 and i = 2. An odd count throws
        ' at values(i + 1).
        For i As Integer = 0 To values.Length - 1 Step 2
            row(CStr(values(i))) = values(i + 1)
        Next
    End Sub

    ''' <summary>Selects the first row of a detail grid and deletes it through the toolbar.</summary>
    Private Shared Sub DeleteFirstRow(ByVal screen As Form, ByVal grid As String)
        Dim g As DataGridView = CType(Member(screen, grid), DataGridView)
        ' Picks the first visible cell of row 0 because a hidden cell cannot become current. The
        ' grid must hold at least one row, or Rows(0) throws.
        g.CurrentCell = g.Rows(0).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
        Click(screen, "tbtnRowDel")
    End Sub

    Private Shared Sub Tick(ByVal screen As Form, ByVal table As String, ByVal column As String, ByVal id As String)
        Dim t As DataTable = CType(Member(screen, table), DataTable)
        ' Ticks the link by writing True into the "selected" column of the data table itself,
        ' rather than through a grid cell. The first row whose trimmed key matches is used.
        t.Rows.Cast(Of DataRow).First(Function(r) CStr(r(column)).Trim = id)("selected") = True
    End Sub

    Private Shared Function Count(ByVal sql As String, ByVal ParamArray args() As Object) As Integer
        ' Unlike the Count in ADM03MSTTRAINING, which wraps its argument in count(*), this one
        ' returns the row count of the whole query. The callers therefore pass complete SELECT
        ' statements.
        Return Query(sql, args).Rows.Count
    End Function

    <Fact>
    Public Sub NewBranchIsSavedWithPropertyAndRegionThenDeleted()
        Dim screen As Form = OpenList("uiMstBranch")
        Click(screen, "tbtnNew")
        ' A new record shows the "#Manual" placeholder in the id box until it is saved.
        Assert.Equal("#Manual", CType(Member(screen, "obj_Branch_id"), TextBox).Text)
        Type(screen, "obj_Branch_name", "Cabang Cirebon")
        Type(screen, "obj_Branch_type", "Cabang")
        Enter(screen, "obj_Branch_parent", Sub(c) CType(c, ComboBox).SelectedValue = "BG01")
        DetailTab(screen, "ftabDataDetil_Properties")
        AddRow(screen, "tbl_MstBranchprop", "branchprop_name", "Kode Pos", "branchprop_value", "45111")
        Tick(screen, "tbl_MstBranchregion", "region_id", "R04")
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Single)
        Dim id As String = CType(Member(screen, "obj_Branch_id"), TextBox).Text.Trim
        ' After saving, the placeholder is replaced by a generated id: B followed by six digits.
        Assert.Matches("^B[0-9]{6}$", id)
        ' The path is the parent padded to seven characters followed by the padded own id. For an
        ' id of B000123 that gives 'BG01   B000123'.
        Assert.Equal(1, Count("SELECT * FROM master_branch WHERE branch_id = ? AND branch_parent = 'BG01' AND branch_path = 'BG01   ' || rpad(branch_id, 7) AND branch_createby = 'admin'", id))
        ' The first property row added is stored with line number 10.
        Assert.Equal(1, Count("SELECT * FROM master_branchprop WHERE branch_id = ? AND branchprop_value = '45111' AND branchprop_line = 10", id))
        Assert.Equal(1, Count("SELECT * FROM master_regionbranch WHERE branch_id = ? AND region_id = 'R04'", id))
        ' Removing the only property row and saving must delete it from master_branchprop, not
        ' only from the grid.
        DeleteFirstRow(screen, "DgvMstBranchprop")
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal(0, Count("SELECT * FROM master_branchprop WHERE branch_id = ?", id))
        ' Yes is queued before Delete, so the confirmation is accepted and the branch row goes.
        Answer(DialogResult.Yes)
        Click(screen, "tbtnDel")
        Assert.Equal(0, Count("SELECT * FROM master_branch WHERE branch_id = ?", id))
        screen.Close()
    End Sub

    <Fact>
    Public Sub BranchOpensWithItsRegionsAndIsSavedOnMove()
        Dim screen As Form = OpenList("uiMstBranch")
        OpenRecord(screen, "DgvMstBranch", "branch_id", "B03")
        Dim g As DataGridView = CType(Member(screen, "DgvMstBranch"), DataGridView)
        ' The next row's id is read before moving. B03 must not be the last list row, or index + 1
        ' is out of range.
        Dim nextId As String = CStr(g.Rows(g.CurrentRow.Index + 1).Cells("branch_id").Value).Trim
        Dim regions As DataTable = CType(Member(screen, "tbl_MstBranchregion"), DataTable)
        ' DataTable.Select("selected") filters on the boolean column; the LINQ Select then
        ' projects the trimmed region ids. Only R03 must be linked.
        Assert.Equal({"R03"}, regions.Select("selected").Select(Function(r) CStr(r("region_id")).Trim))
        Type(screen, "obj_Branch_telp", "0251-123")
        ' With Yes queued, moving to the next record saves the edited phone. The assertion reads
        ' Messages(1), so at least two messages are recorded.
        Answer(DialogResult.Yes)
        Click(screen, "tbtnNext")
        Assert.Equal("Data Saved", Messages(1))
        Assert.Equal(1, Count("SELECT * FROM master_branch WHERE branch_id = 'B03' AND branch_telp = '0251-123' AND branch_modifyby = 'admin'"))
        ' The next branch opens too (a second open).
        Assert.Equal(nextId, CType(Member(screen, "obj_Branch_id"), TextBox).Text.Trim)
        ' Comparing the name with the database value shows that the next record was really loaded
        ' after the save.
        Assert.Equal(Query("SELECT branch_name FROM master_branch WHERE branch_id = ?", nextId).Rows(0)(0), CType(Member(screen, "obj_Branch_name"), TextBox).Text)
        screen.Close()
    End Sub

    ' B02 has no parent (NULL), a branch saved with its Parent untouched has '': the combo shows " -- PILIH -- " for
    ' both and nothing has changed.
    <Fact>
    Public Sub BranchWithNoParentMovesOnWithoutAQuestion()
        Dim screen As Form = OpenList("uiMstBranch")
        OpenRecord(screen, "DgvMstBranch", "branch_id", "B02")
        Answer(DialogResult.Yes)
        Click(screen, "tbtnNext")
        ' No message at all means that opening B02 and moving on found nothing changed. Its NULL
        ' parent and the combo's empty choice were not treated as an edit.
        Assert.Empty(Messages)
        ' The NULL parent survives the move; it is not rewritten.
        Assert.Equal(1, Count("SELECT * FROM master_branch WHERE branch_id = 'B02' AND branch_parent IS NULL"))
        Click(screen, "tbtnNew")
        Type(screen, "obj_Branch_name", "Cabang Tanpa Induk")
        Answer()
        Click(screen, "tbtnSave")
        Dim id As String = CType(Member(screen, "obj_Branch_id"), TextBox).Text.Trim
        ' Switches back to the list tab before reloading and reopening the branch just saved.
        CType(Member(screen, "ftabMain"), TabControl).SelectedIndex = 0
        Click(screen, "tbtnLoad")
        OpenRecord(screen, "DgvMstBranch", "branch_id", id)
        Answer(DialogResult.Yes)
        Click(screen, "tbtnNext")
        Assert.Empty(Messages)
        ' The new branch keeps '' as parent and an empty modifyby, showing no update was written
        ' on the move.
        Assert.Equal(1, Count("SELECT * FROM master_branch WHERE branch_id = ? AND branch_parent = '' AND branch_modifyby = ''", id))
        screen.Close()
    End Sub

    <Fact>
    Public Sub TypedBranchIdThatExistsIsRefused()
        Dim screen As Form = OpenList("uiMstBranch")
        Click(screen, "tbtnNew")
        ' B04 already exists, so typing it as the new id must make the save fail.
        Type(screen, "obj_Branch_id", "B04")
        Type(screen, "obj_Branch_name", "Dobel")
        Answer()
        Click(screen, "tbtnSave")
        Assert.StartsWith("Data Cannot Be Saved", Messages.Single)
        ' The refused save leaves no row behind under the typed name.
        Assert.Equal(0, Count("SELECT * FROM master_branch WHERE branch_name = 'Dobel'"))
        screen.Close()
    End Sub

    <Fact>
    Public Sub NewRegionIsSavedWithPropertyAndBranchThenDeleted()
        Dim screen As Form = OpenList("uiMstRegion")
        Click(screen, "tbtnNew")
        Type(screen, "obj_Region_name", "Malang")
        Enter(screen, "obj_Region_parent", Sub(c) CType(c, ComboBox).SelectedValue = "RG1")
        DetailTab(screen, "ftabDataDetil_Properties")
        AddRow(screen, "tbl_MstRegionprop", "regionprop_name", "Zona", "regionprop_value", "Barat")
        Tick(screen, "tbl_MstRegionbranch", "branch_id", "B04")
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Single)
        Dim id As String = CType(Member(screen, "obj_Region_id"), TextBox).Text.Trim
        ' Region ids are generated as R followed by four digits.
        Assert.Matches("^R[0-9]{4}$", id)
        Assert.Equal(1, Count("SELECT * FROM master_region WHERE region_id = ? AND region_name = 'Malang' AND region_parent = 'RG1' AND region_createby = 'admin'", id))
        Assert.Equal(1, Count("SELECT * FROM master_regionprop WHERE region_id = ? AND regionprop_line = 10 AND regionprop_value = 'Barat'", id))
        Assert.Equal(1, Count("SELECT * FROM master_regionbranch WHERE region_id = ? AND branch_id = 'B04'", id))
        ' Row Delete and an edit, saved by Yes on a move.
        DeleteFirstRow(screen, "DgvMstRegionprop")
        Type(screen, "obj_Region_nameshort", "MLG")
        Answer(DialogResult.Yes)
        Click(screen, "tbtnFirst")
        Assert.Equal("Data Saved", Messages(1))
        Assert.Equal(0, Count("SELECT * FROM master_regionprop WHERE region_id = ?", id))
        Assert.Equal(1, Count("SELECT * FROM master_region WHERE region_id = ? AND region_nameshort = 'MLG'", id))
        ' The record is reopened by id because tbtnFirst moved away from it.
        OpenRecord(screen, "DgvMstRegion", "region_id", id)
        Answer(DialogResult.Yes)
        Click(screen, "tbtnDel")
        Assert.Equal(0, Count("SELECT * FROM master_region WHERE region_id = ?", id))
        screen.Close()
    End Sub

    <Fact>
    Public Sub RegionOpensWithItsBranchesAndALinkIsSaved()
        Dim screen As Form = OpenList("uiMstRegion")
        OpenRecord(screen, "DgvMstRegion", "region_id", "R03")
        Dim branches As DataTable = CType(Member(screen, "tbl_MstRegionbranch"), DataTable)
        ' Seed data links R03 to B03 only; ticking B01 must add a second link.
        Assert.Equal({"B03"}, branches.Select("selected").Select(Function(r) CStr(r("branch_id")).Trim))
        Assert.Equal("Timur", CType(Member(screen, "tbl_MstRegionprop"), DataTable).Rows(0)("regionprop_value"))
        Tick(screen, "tbl_MstRegionbranch", "branch_id", "B01")
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal(1, Count("SELECT * FROM master_regionbranch WHERE region_id = 'R03' AND branch_id = 'B01'"))
        ' Saving the link also stamps modifyby on the region header.
        Assert.Equal(1, Count("SELECT * FROM master_region WHERE region_id = 'R03' AND region_modifyby = 'admin'"))
        screen.Close()
    End Sub

    <Fact>
    Public Sub NewUnitIsSavedWithLevelAndApprovalThenDeleted()
        Dim screen As Form = OpenList("uiMstStrukturunit")
        Click(screen, "tbtnNew")
        Type(screen, "obj_Strukturunit_name", "Divisi Umum Baru")
        Enter(screen, "obj_Strukturunit_parent", Sub(c) CType(c, ComboBox).SelectedValue = "100")
        Enter(screen, "obj_Strukturunitlevel_id", Sub(c) CType(c, ComboBox).SelectedValue = "L2")
        Enter(screen, "obj_Strukturunitcostcenter_id", Sub(c) CType(c, ComboBox).SelectedValue = "CC01")
        DetailTab(screen, "ftabDataDetil_Detil")
        AddRow(screen, "tbl_MstStrukturunitprop", "strukturunitprop_name", "Lokasi", "strukturunitprop_value", "Gedung B")
        DetailTab(screen, "ftabDataDetil_Approval")
        ' VB date literals are month/day/year, so #3/1/2024# is 1 March 2024. That matches the
        ' '2024-03-01' checked below.
        AddRow(screen, "tbl_MstStrukturunitApproval", "strukturunitapprovalauth_name", "Kepala", "username", "admin", "strukturunitapprovalauth_date", #3/1/2024#)
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Single)
        Dim id As String = CType(Member(screen, "obj_Strukturunit_id"), TextBox).Text.Trim
        Assert.Matches("^[0-9]+$", id)
        Assert.Equal(1, Count("SELECT * FROM master_strukturunit WHERE strukturunit_id = ? AND strukturunit_parent = '100' AND strukturlevel_id = 'L2' AND costcenter_id = 'CC01'", id))
        Assert.Equal(1, Count("SELECT * FROM master_strukturunitapprovalauth WHERE strukturunit_id = ? AND username = 'admin' AND strukturunitapprovalauth_date = '2024-03-01'", id))
        Assert.Equal(1, Count("SELECT * FROM master_strukturunitprop WHERE strukturunit_id = ? AND strukturunitprop_value = 'Gedung B'", id))
        ' Row Delete on each tab's grid, then Save.
        DeleteFirstRow(screen, "DgvMstStrukturunitApproval")
        DetailTab(screen, "ftabDataDetil_Detil")
        DeleteFirstRow(screen, "DgvMstStrukturunitprop")
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal(0, Count("SELECT * FROM master_strukturunitapprovalauth WHERE strukturunit_id = ?", id))
        Assert.Equal(0, Count("SELECT * FROM master_strukturunitprop WHERE strukturunit_id = ?", id))
        Answer(DialogResult.Yes)
        Click(screen, "tbtnDel")
        Assert.Equal(0, Count("SELECT * FROM master_strukturunit WHERE strukturunit_id = ?", id))
        screen.Close()
    End Sub

    <Fact>
    Public Sub SeededUnitIsDeleted()
        Dim screen As Form = OpenList("uiMstStrukturunit")
        OpenRecord(screen, "DgvMstStrukturunit", "strukturunit_id", "20")
        Answer(DialogResult.Yes)
        Click(screen, "tbtnDel")
        ' Deleting the seeded unit 20 records exactly one message.
        Assert.Equal(1, Messages.Count)
        Assert.Equal(0, Count("SELECT * FROM master_strukturunit WHERE strukturunit_id = '20'"))
        screen.Close()
    End Sub

    <Fact>
    Public Sub UnitOpensWithItsApprovalsAndIsSavedOnMoveAfterCancel()
        Dim screen As Form = OpenList("uiMstStrukturunit")
        OpenRecord(screen, "DgvMstStrukturunit", "strukturunit_id", "110")
        Dim approvals As DataTable = CType(Member(screen, "tbl_MstStrukturunitApproval"), DataTable)
        Assert.Equal("Kepala Divisi", approvals.Rows(0)("strukturunitapprovalauth_name"))
        Assert.Equal("L2", CStr(CType(Member(screen, "obj_Strukturunitlevel_id"), ComboBox).SelectedValue).Trim)
        Type(screen, "obj_Strukturunit_nameshort", "Produksi")
        ' Cancel on the move question keeps unit 110 open with the edit unsaved. The check below
        ' confirms the id did not change.
        Answer(DialogResult.Cancel)
        Click(screen, "tbtnNext")
        Assert.Equal("110", CType(Member(screen, "obj_Strukturunit_id"), TextBox).Text.Trim)
        ' Moving again, this time with Yes, saves the pending short name and then leaves unit 110.
        Answer(DialogResult.Yes)
        Click(screen, "tbtnNext")
        Assert.Equal("Data Saved", Messages(1))
        Assert.Equal(1, Count("SELECT * FROM master_strukturunit WHERE strukturunit_id = '110' AND strukturunit_nameshort = 'Produksi'"))
        Assert.NotEqual("110", CType(Member(screen, "obj_Strukturunit_id"), TextBox).Text.Trim)
        screen.Close()
    End Sub

    <Fact>
    Public Sub ApprovalUserCellShowsTheNameAndKeepsTheUser()
        Dim screen As Form = OpenList("uiMstStrukturunit")
        OpenRecord(screen, "DgvMstStrukturunit", "strukturunit_id", "110")
        DetailTab(screen, "ftabDataDetil_Approval")
        Dim g As DataGridView = CType(Member(screen, "DgvMstStrukturunitApproval"), DataGridView)
        g.CurrentCell = g.Rows(0).Cells("username")
        g.BeginEdit(True)
        ' The cell's combo editor is set by value. The table must store the user value "staff",
        ' while the formatted cell shows the display name "Staff HR".
        CType(g.EditingControl, ComboBox).SelectedValue = "staff"
        g.EndEdit()
        Assert.Equal("staff", CType(Member(screen, "tbl_MstStrukturunitApproval"), DataTable).Rows(0)("username"))
        Assert.Equal("Staff HR", g.Rows(0).Cells("username").FormattedValue)
        screen.Close()
    End Sub

    ' The approval Date cell opens its date picker, and the date picked is the row's.
    <Fact>
    Public Sub ApprovalDateIsEditedWithThePicker()
        Dim screen As Form = OpenList("uiMstStrukturunit")
        OpenRecord(screen, "DgvMstStrukturunit", "strukturunit_id", "110")
        DetailTab(screen, "ftabDataDetil_Approval")
        Dim g As DataGridView = CType(Member(screen, "DgvMstStrukturunitApproval"), DataGridView)
        g.CurrentCell = g.Rows(0).Cells("strukturunitapprovalauth_date")
        ' BeginEdit must succeed, and the editing control must be a DateTimePicker. #4/2/2024# is
        ' 2 April 2024, which must reach the row's date column on EndEdit.
        Assert.True(g.BeginEdit(True))
        CType(g.EditingControl, DateTimePicker).Value = #4/2/2024#
        g.EndEdit()
        Assert.Equal(#4/2/2024#, CType(Member(screen, "tbl_MstStrukturunitApproval"), DataTable).Rows(0)("strukturunitapprovalauth_date"))
        screen.Close()
    End Sub
End Class
