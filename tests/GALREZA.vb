Imports System.Reflection
Imports C1.Win.C1FlexGrid
Imports Xunit

''' <summary>010_GALREZA: uiTrnMaster_Project and its stage screens, the project budget tree.</summary>
Public Class GALREZA
    ''' <summary>Opens a stage screen and loads the seeded project's tree.</summary>
    Private Shared Function OpenProject(ByVal program As String, Optional ByVal id As String = "PJ00000000001") As Form
        ' id defaults to the seeded root PJ00000000001. The id box is set before Load, which then
        ' loads that project's tree.
        Dim screen As Form = Open(program)
        CType(Member(screen, "obj_Project_id"), TextBox).Text = id
        Click(screen, "tbtnLoad")
        Return screen
    End Function

    Private Shared Function Grid(ByVal screen As Form) As C1FlexGrid
        Return CType(Member(screen, "DgvMstProject"), C1FlexGrid)
    End Function

    ''' <summary>
    ''' Starts at row 1 because row 0 is the header. Column 1 holds the id, compared trimmed, and -1
    ''' means the id is not shown.
    ''' </summary>
    Private Shared Function RowOf(ByVal screen As Form, ByVal id As String) As Integer
        For i As Integer = 1 To Grid(screen).Rows.Count - 1
            If CStr(Grid(screen)(i, 1)).Trim = id Then Return i
        Next
        Return -1
    End Function

    ''' <summary>Types value into the cell of the project's row, as the grid's editor ends (AfterEdit).</summary>
    Private Shared Sub Edit(ByVal screen As Form, ByVal id As String, ByVal col As Integer, ByVal value As Object)
        ' The row is made current first, then the cell is written, then AfterEdit runs, so the
        ' handler finds the edited row current as after a real edit.
        Grid(screen).Row = RowOf(screen, id)
        Grid(screen)(Grid(screen).Row, col) = value
        ' RowColEventArgs is built by Activator with NonPublic binding from (row, col), since the
        ' constructor it needs is not public.
        Invoke(screen, "DgvMstProject_AfterEdit", Grid(screen), Activator.CreateInstance(GetType(RowColEventArgs),
            BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, New Object() {Grid(screen).Row, col}, Nothing))
    End Sub

    ''' <summary>Runs click while a timer acts on the one visible form that match picks; the timer is gone after.</summary>
    Private Shared Sub WithDialog(ByVal match As Func(Of Form, Boolean), ByVal action As Action(Of Form), ByVal click As Action)
        Dim failure As Exception = Nothing
        ' The 50 ms timer ticks while click pumps messages, which is how it reaches a modal form
        ' that click opened and is waiting on.
        Using t As New Timer With {.Interval = 50}
            AddHandler t.Tick, Sub()
                                   Dim f As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Visible AndAlso match(x))
                                   If f Is Nothing Then Return
                                   ' Stopped before the action runs, so the action runs only once
                                   ' even if the form stays open while it works.
                                   t.Stop()
                                   Try
                                       action(f)
                                   Catch ex As Exception
                                       ' The exception is kept and thrown after click returns, so
                                       ' it fails the test instead of escaping from the tick.
                                       ' Closing the form lets click return.
                                       failure = ex
                                       f.Close()
                                   End Try
                               End Sub
            t.Start()
            click()
            ' Stops the timer when no form matched, before Using disposes of it.
            t.Stop()
        End Using
        If failure IsNot Nothing Then Throw failure
    End Sub

    ''' <summary>Stores this test's own nodes: (id, sibling index, name, path, parent, is group) rows.</summary>
    Private Shared Sub AddProjects(ByVal rows As String)
        ' Each tuple supplies the first six columns in order. The rest get fixed values: now() for
        ' both dates, 5, 0, IDR, unit '10', HO, and empty requirement and type. A child's path is
        ' its ancestors' ids and its own id joined, for example 'PJ00000000001PJ00000000009', and
        ' a root has parent '0'.
        Query("INSERT INTO master_project (project_id, project_idext, project_name, project_path, project_parent, project_isgroup, project_date, project_datestart, " &
              "project_duration, project_idr, currency_id, strukturunit_id, channel_id, project_requirement, project_type) SELECT v.*, now(), now(), 5, 0, 'IDR', '10', 'HO', '', '' " &
              "FROM (VALUES " & rows & ") v RETURNING project_id")
    End Sub

    Private Shared Function Stage(ByVal id As String) As Integer
        ' project_isclosed read as an integer; the stage tests expect values from 0 to 3.
        Return CInt(Query("SELECT project_isclosed FROM master_project WHERE project_id = ?", id).Rows(0)(0))
    End Function

    <Fact>
    Public Sub LoadShowsTheProjectTree()
        Answer()
        Dim screen As Form = OpenProject("uiTrnMaster_Project")
        Assert.Empty(Messages)
        Dim ids As New List(Of String)
        ' Reads column 1 of each row after the header, in the order the tree shows.
        For i As Integer = 1 To Grid(screen).Rows.Count - 1
            ids.Add(Grid(screen)(i, 1).ToString.Trim)
        Next
        ' Paths start with the root id, so the LIKE prefix matches the root and all of its
        ' descendants.
        Dim saved As DataTable = Query("SELECT project_id FROM master_project WHERE project_path LIKE ? ORDER BY project_id", "PJ00000000001%")
        Assert.Equal("PJ00000000001", ids(0))
        ' Both sides are sorted, so this checks which ids are shown, not their tree order. That
        ' the root comes first is checked separately.
        Assert.Equal((From r As DataRow In saved.Rows Select r(0).ToString.Trim).ToList, ids.OrderBy(Function(x) x).ToList)
        screen.Close()
    End Sub

    <Fact>
    Public Sub RowAddedUnderTheRootIsSaved()
        Dim screen As Form = OpenProject("uiTrnMaster_Project")
        ' With the root (row 1) current, the added row lands at row 2 under it, where its new id
        ' is read and its name written.
        Grid(screen).Row = 1
        Click(screen, "tbtnRowAdd")
        Dim id As String = Grid(screen)(2, 1).ToString
        Grid(screen)(2, 0) = "Instalasi listrik"
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Last)
        Dim saved As DataTable = Query("SELECT project_name, project_parent, currency_id FROM master_project WHERE project_id = ?", id)
        Assert.Equal("PJ00000000001", saved.Rows(0)("project_parent").ToString.Trim)
        ' A new node takes the domestic currency (setting currency_id).
        Assert.Equal("IDR", saved.Rows(0)("currency_id").ToString.Trim)
        ' An edit leaves the creation stamps as stored: the new line's, and a seeded line's (none).
        Dim stamps As Func(Of String, String) = Function(p) String.Join("|", Query("SELECT project_createby, project_createdate FROM master_project WHERE project_id = ?", p).Rows(0).ItemArray)
        ' Joins creator and create date; a seeded line with neither gives "|".
        Dim created As String = stamps(id)
        ' Column 13 is edited on the new line and on a seeded line, so both lines are part of the
        ' next save.
        Edit(screen, id, 13, 7)
        Edit(screen, "PJ00000000003", 13, 5)
        Click(screen, "tbtnSave")
        ' Both stamps are unchanged by the edit save: the new line keeps its own and the seeded
        ' line still has none.
        Assert.Equal({created, "|"}, {stamps(id), stamps("PJ00000000003")})
        Assert.StartsWith("admin|", created)
        screen.Close()
    End Sub

    <Fact>
    Public Sub RowDeletedIsRemovedOnSave()
        AddProjects("('PJ00000000009', '9', 'Pagar sementara', 'PJ00000000001PJ00000000009', 'PJ00000000001', false)")
        Dim screen As Form = OpenProject("uiTrnMaster_Project")
        Grid(screen).Row = RowOf(screen, "PJ00000000009")
        Click(screen, "tbtnRowDel")
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal(0, Query("SELECT * FROM master_project WHERE project_id = ?", "PJ00000000009").Rows.Count)
        screen.Close()
    End Sub

    <Fact>
    Public Sub CloseSetsTheBudgetStage()
        Dim screen As Form = OpenProject("uiTrnMaster_Project_budget_Close")
        ' Three answers are queued for the close, in the order its message boxes appear.
        Answer(DialogResult.Yes, DialogResult.OK, DialogResult.OK)
        ' PerformClick on the ToolStripItem, then DoEvents so that queued work finishes before the
        ' database is read.
        CType(Member(screen, "btnClosed"), ToolStripItem).PerformClick()
        Application.DoEvents()
        ' Closing from the close screen with the root loaded sets stage 1 on PJ00000000002.
        Assert.Equal(1, CInt(Query("SELECT project_isclosed FROM master_project WHERE project_id = ?", "PJ00000000002").Rows(0)(0)))
        screen.Close()
    End Sub

    <Fact>
    Public Sub NewProjectIsSavedAsARoot()
        Dim screen As Form = OpenProject("uiTrnMaster_Project")
        Click(screen, "tbtnNew")
        ' New leaves only the header row and an empty id box.
        Assert.Equal(1, Grid(screen).Rows.Count)
        Assert.Equal("", CType(Member(screen, "obj_Project_id"), TextBox).Text)
        Click(screen, "tbtnRowAdd")
        Dim id As String = Grid(screen)(1, 1).ToString
        Grid(screen)(1, 0) = "Jembatan"
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Last)
        ' A row added to an empty tree is saved as a root, with parent "0".
        Assert.Equal("0", Query("SELECT project_parent FROM master_project WHERE project_id = ?", id).Rows(0)(0).ToString.Trim)
        screen.Close()
    End Sub

    <Fact>
    Public Sub UpAndDownReorderSiblingsThatStaySaved()
        ' A group PJ00000000004 with two children: 05 as sibling 1 and 06 as sibling 2.
        AddProjects("('PJ00000000004', '1', 'Pos jaga', 'PJ00000000004', '0', true), ('PJ00000000005', '1', 'Lantai', 'PJ00000000004PJ00000000005', 'PJ00000000004', false), " &
                    "('PJ00000000006', '2', 'Atap', 'PJ00000000004PJ00000000006', 'PJ00000000004', false)")
        Dim screen As Form = OpenProject("uiTrnMaster_Project", "PJ00000000004")
        For Each move In {"btnUp_Click", "btnDown_Click"}
            ' Reselected on each pass because the reload after the save rebuilds the rows.
            Grid(screen).Row = RowOf(screen, "PJ00000000006")
            Invoke(screen, move, Nothing, EventArgs.Empty)
            Answer()
            Click(screen, "tbtnSave")
            Click(screen, "tbtnLoad")
            ' Up must put 06 above 05 after the save and reload, and Down must put it back below,
            ' so the order must be kept in the database and not only on screen.
            Assert.Equal(move = "btnUp_Click", RowOf(screen, "PJ00000000006") < RowOf(screen, "PJ00000000005"))
        Next
        screen.Close()
    End Sub

    <Fact>
    Public Sub SaveTemplateStoresTheTree()
        Dim screen As Form = OpenProject("uiTrnMaster_Project", "PJ00000000011")
        Answer()
        Click(screen, "btnsavetemplate")
        Assert.Equal("Template Saved", Messages.Last)
        ' The saved template keeps the node ids and links, with PJ00000000012 under PJ00000000011.
        Assert.Equal("PJ00000000011", Query("SELECT projecttemplate_parent FROM master_projecttemplate WHERE projecttemplate_id = ?", "PJ00000000012").Rows(0)(0).ToString.Trim)
        screen.Close()
    End Sub

    <Fact>
    Public Sub RestoreTemplateAddsItsTreeWithNewIds()
        Dim screen As Form = Open("uiTrnMaster_Project")
        ' The dialog is matched only once its grid has rows, so the action runs after its Load has
        ' filled it.
        WithDialog(Function(f) f.GetType.Name = "dlg_template" AndAlso CType(Member(f, "Dgv"), DataGridView).Rows.Count > 0,
                   Sub(f)
                       Dim dgv As DataGridView = CType(Member(f, "Dgv"), DataGridView)
                       Dim i As Integer = dgv.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("projecttemplate_id").Value).Trim = "TP00000000001").Index
                       Invoke(f, "Dgv_CellClick", dgv, New DataGridViewCellEventArgs(0, i))
                       Invoke(f, "btnclose_Click", Nothing, EventArgs.Empty)
                   End Sub,
                   Sub() Click(screen, "btnrestoretemplate"))
        ' Restoring template TP00000000001 gives two rows, Rumah then Pagar.
        Assert.Equal({"Rumah", "Pagar"}, {Grid(screen)(1, 0), Grid(screen)(2, 0)})
        ' The second row's column 25 holds the first row's new id, which links the nodes under
        ' their new ids.
        Assert.Equal(Grid(screen)(1, 1), Grid(screen)(2, 25))
        Answer()
        Click(screen, "tbtnSave")
        ' Pagar is stored under the id the grid gave it.
        Assert.Equal("Pagar", Query("SELECT project_name FROM master_project WHERE project_id = ?", Grid(screen)(2, 1)).Rows(0)(0))
        screen.Close()
    End Sub

    <Fact>
    Public Sub PrintPreviewShowsTheSelectedProjectTree()
        Dim screen As Form = OpenProject("uiTrnMaster_Project", "PJ00000000011")
        ' Row 1 is the loaded root, so the preview covers the whole tree.
        Grid(screen).Row = 1
        Dim rows As ArrayList = Nothing
        ' Matches a form owned by the screen that holds a ReportViewer. The rows are taken from
        ' its first data source and the form is closed so the click can return.
        WithDialog(Function(f) f.Owner Is screen AndAlso f.Controls.OfType(Of Microsoft.Reporting.WinForms.ReportViewer).Any,
                   Sub(f)
                       rows = CType(f.Controls.OfType(Of Microsoft.Reporting.WinForms.ReportViewer).Single.LocalReport.DataSources(0).Value, ArrayList)
                       f.Close()
                   End Sub,
                   Sub() Click(screen, "tbtnPrintPreview"))
        ' The root and its two descendants, in that order.
        Assert.Equal({"PJ00000000011", "PJ00000000012", "PJ00000000013"}, (From r As Object In rows Select CStr(r.project_id).Trim).ToArray)
        screen.Close()
    End Sub

    <Fact>
    Public Sub PrintPreviewOfAChildShowsItsSubtree()
        Dim screen As Form = OpenProject("uiTrnMaster_Project", "PJ00000000011")
        Grid(screen).Row = RowOf(screen, "PJ00000000012")
        Dim rows As ArrayList = Nothing
        WithDialog(Function(f) f.Owner Is screen AndAlso f.Controls.OfType(Of Microsoft.Reporting.WinForms.ReportViewer).Any,
                   Sub(f)
                       rows = CType(f.Controls.OfType(Of Microsoft.Reporting.WinForms.ReportViewer).Single.LocalReport.DataSources(0).Value, ArrayList)
                       f.Close()
                   End Sub,
                   Sub() Click(screen, "tbtnPrintPreview"))
        ' A selected child gives only its own subtree, here PJ00000000012 alone.
        Assert.Equal({"PJ00000000012"}, (From r As Object In rows Select CStr(r.project_id).Trim).ToArray)
        screen.Close()
    End Sub

    <Fact>
    Public Sub ApprovalProposeMarksTheProject()
        Dim screen As Form = OpenProject("uiTrnMaster_Project_budget", "PJ00000000011")
        Answer()
        Click(screen, "btnApprovalPropose")
        Assert.Equal("Success", Messages.Last)
        ' Propose on root 11 marks its descendant PJ00000000013 as approved.
        Assert.True(CBool(Query("SELECT project_isapproved FROM master_project WHERE project_id = ?", "PJ00000000013").Rows(0)(0)))
        screen.Close()
    End Sub

    ''' <summary>Revision 1 and 2 amounts roll up to the parent and are saved.</summary>
    <Fact>
    Public Sub RevisionAmountsAreSavedWithTheirTotals()
        ' Each entry gives the screen, the column edited and the field that must hold the amount.
        For Each revision As Object() In {New Object() {"uiTrnMaster_project_revisi1", 18, "project_idr_rev1"}, New Object() {"uiTrnMaster_project_revisi2", 21, "project_idr_rev2"}}
            Dim screen As Form = OpenProject(CStr(revision(0)), "PJ00000000021")
            Edit(screen, "PJ00000000022", CInt(revision(1)), 45000000D)
            Answer()
            Click(screen, "tbtnSave")
            Assert.Equal("Data Saved", Messages.Last)
            Dim saved As DataTable = Query("SELECT " & CStr(revision(2)) & " FROM master_project WHERE project_id IN ('PJ00000000021', 'PJ00000000022')")
            ' PJ00000000022 is the only child of PJ00000000021, so both hold 45,000,000 after the
            ' roll-up.
            Assert.Equal({45000000D, 45000000D}, {CDec(saved.Rows(0)(0)), CDec(saved.Rows(1)(0))})
            screen.Close()
        Next
    End Sub

    ''' <summary>On a saved US$ line, each stage's foreign amount and rate give the line's IDR, which is saved with the parent's total; a quantity edit is saved too.</summary>
    <Fact>
    Public Sub ForeignAmountAndRateEditsAreSavedWithTheirTotals()
        ' Each entry gives the screen, the stage it needs, the parent and child ids, the foreign
        ' amount and rate columns, and the field suffix.
        For Each stage As Object() In {New Object() {"uiTrnMaster_Project_budget", 0, "PJ00000000051", "PJ00000000052", 16, 17, ""},
                                      New Object() {"uiTrnMaster_project_revisi1", 1, "PJ00000000053", "PJ00000000054", 19, 20, "_rev1"},
                                      New Object() {"uiTrnMaster_project_revisi2", 2, "PJ00000000055", "PJ00000000056", 22, 23, "_rev2"}}
            Dim parent As String = CStr(stage(2)), child As String = CStr(stage(3)), suffix As String = CStr(stage(6))
            AddProjects("('" & parent & "', '1', 'Pembangkit', '" & parent & "', '0', true), ('" & child & "', '1', 'Genset', '" & parent & child & "', '" & parent & "', false)")
            ' The stage and USD are set on both lines, so each screen opens them at its own stage
            ' with a foreign currency.
            Query("UPDATE master_project SET project_isclosed = CAST(? AS smallint), currency_id = 'USD' WHERE project_id IN (?, ?)", CStr(stage(1)), parent, child)
            Dim screen As Form = OpenProject(CStr(stage(0)), parent)
            ' A foreign amount of 1,000 at a rate of 15,000 gives the child 15,000,000 IDR. As the
            ' only child, it gives the parent the same total.
            Edit(screen, child, CInt(stage(4)), 1000D)
            Edit(screen, child, CInt(stage(5)), 15000D)
            ' Column 36 holds the quantity, which is checked as project_qty.
            Edit(screen, child, 36, 2D)
            Answer()
            Click(screen, "tbtnSave")
            Assert.Equal("Data Saved", Messages.Last)
            Dim saved As DataTable = Query("SELECT project_id, project_foreign" & suffix & ", project_foreignrate" & suffix & ", project_idr" & suffix & ", project_qty FROM master_project WHERE project_id IN (?, ?) ORDER BY project_id", parent, child)
            ' Rows are ordered by id, so Rows(1) is the child and Rows(0) is the parent.
            Assert.Equal({1000D, 15000D, 15000000D, 2D}, {CDec(saved.Rows(1)(1)), CDec(saved.Rows(1)(2)), CDec(saved.Rows(1)(3)), CDec(saved.Rows(1)(4))})
            Assert.Equal(15000000D, CDec(saved.Rows(0)(3)))
            screen.Close()
        Next
    End Sub

    ''' <summary>Each stage's Close screen closes its stage and reopens it (UnClose), from stage 1 up to 3 and back to 0.</summary>
    <Fact>
    Public Sub StagesCloseAndUnclose()
        ' Order matters because each step starts from the stage the one before left: 2, then 3,
        ' then back to 2, 1 and 0.
        For Each [step] As Object() In {New Object() {"uiTrnMaster_project_revisi1_Close", "btnClosed", 2}, New Object() {"uiTrnMaster_project_revisi2_Close", "btnClosed", 3},
                                       New Object() {"uiTrnMaster_project_revisi2_Close", "btnUnClosed", 2}, New Object() {"uiTrnMaster_project_revisi1_Close", "btnUnClosed", 1},
                                       New Object() {"uiTrnMaster_Project_budget_Close", "btnUnClosed", 0}}
            Dim screen As Form = OpenProject(CStr([step](0)), "PJ00000000031")
            Answer()
            Click(screen, CStr([step](1)))
            Assert.Equal(CInt([step](2)), Stage("PJ00000000032"))
            screen.Close()
        Next
    End Sub

    Private Shared Sub ClickCellButton(ByVal screen As Form, ByVal row As Integer, ByVal col As Integer)
        ' Builds the non-public RowColEventArgs as Edit does and runs the cell-button handler for
        ' (row, col).
        Invoke(screen, "DgvMstProject_CellButtonClick", Grid(screen), Activator.CreateInstance(GetType(RowColEventArgs),
            BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, New Object() {row, col}, Nothing))
    End Sub

    ''' <summary>Whether the cell (a data row) shows dark text pixels where the grid draws it.</summary>
    Private Shared Function ShowsText(ByVal grid As C1FlexGrid, ByVal col As Integer, ByVal row As Integer) As Boolean
        Dim r As Rectangle = grid.GetCellDisplayRectangle(col, row - 1, False)
        Using b As New Bitmap(grid.Width, grid.Height)
            ' The whole grid is drawn to a bitmap of its own size, so the cell's pixels can be
            ' read at its display coordinates.
            grid.DrawToBitmap(b, New Rectangle(0, 0, b.Width, b.Height))
            ' The 3-pixel inset keeps the edges out, so only pixels inside the cell count. For
            ' example, a 100 by 20 cell scans 94 by 14 pixels, and one pixel below brightness 0.3
            ' counts as text.
            For x As Integer = r.Left + 3 To r.Right - 4
                For y As Integer = r.Top + 3 To r.Bottom - 4
                    If b.GetPixel(x, y).GetBrightness < 0.3 Then Return True
                Next
            Next
        End Using
        Return False
    End Function

    ''' <summary>The picker is used once its Load has filled its tree (its list load pumps messages).</summary>
    <Fact>
    Public Sub RequirementPickerSetsTheRequirementAndStart()
        Dim screen As Form = OpenProject("uiTrnMaster_Project", "PJ00000000011")
        Dim row As Integer = RowOf(screen, "PJ00000000013")
        WithDialog(Function(f) f.GetType.Name = "dlgRequirement" AndAlso CType(Member(f, "DgvMstProject"), C1FlexGrid).Rows.Count > 1,
                   Sub(f)
                       Dim tree As C1FlexGrid = CType(Member(f, "DgvMstProject"), C1FlexGrid)
                       ' Checks that the dialog's tree actually draws the name in column 2 of row
                       ' 2, not only that it holds data.
                       Assert.True(ShowsText(tree, 2, 2), "name not shown")
                       For i As Integer = 1 To tree.Rows.Count - 1
                           ' In this tree the id is in column 0; ticking column 18 picks
                           ' PJ00000000012.
                           If CStr(tree(i, 0)).Trim = "PJ00000000012" Then tree(i, 18) = True
                       Next
                       Invoke(f, "btnclose_Click", Nothing, EventArgs.Empty)
                   End Sub,
                   Sub() ClickCellButton(screen, row, 26))
        ' The main row gets the picked id in column 27 and its name, Lantai, in column 26.
        Assert.Equal({"PJ00000000012", "Lantai"}, {CStr(Grid(screen)(row, 27)).Trim, CStr(Grid(screen)(row, 26)).Trim})
        ' Column 12 of the picked row is copied to the row that asked.
        Assert.Equal(Grid(screen)(RowOf(screen, "PJ00000000012"), 12), Grid(screen)(row, 12))
        screen.Close()
    End Sub

    ''' <summary>The scroll bar's end shows the Progress(%) column whole; a click on its button lists the row's progress.</summary>
    <Fact>
    Public Sub ProgressPickerListsTheRowsProgress()
        Dim screen As Form = OpenProject("uiTrnMaster_Project")
        Dim shown As New List(Of String)
        Dim g As C1FlexGrid = Grid(screen)
        Dim bar As HScrollBar = g.Controls.OfType(Of HScrollBar).Single
        ' Maximum - LargeChange + 1 is the highest value a user can scroll to. OnScroll is run so
        ' the grid scrolls as it would for a thumb drag.
        bar.Value = bar.Maximum - bar.LargeChange + 1
        Invoke(bar, "OnScroll", New ScrollEventArgs(ScrollEventType.ThumbPosition, bar.Value))
        Dim row As Integer = RowOf(screen, "PJ00000000002")
        Dim cell As Rectangle = g.GetCellDisplayRectangle(39, row - 1, False)
        ' Column 39 must be shown whole and inside the client area, so the click below lands on
        ' it.
        Assert.True(cell.Width = g.Columns(39).Width AndAlso cell.Right <= g.ClientSize.Width, cell.ToString)
        WithDialog(Function(f) f.GetType.Name = "dlgSelect_ProjectProgress",
                   Sub(f)
                       For Each r As DataGridViewRow In CType(Member(f, "DgvMstProjectProgress"), DataGridView).Rows
                           shown.Add(CStr(r.Cells("projectprogress_descr").Value))
                       Next
                       f.Close()
                   End Sub,
                   Sub() Invoke(g, "OnCellMouseClick", New DataGridViewCellMouseEventArgs(39, row - 1, cell.Width - 5, 5,
                                New MouseEventArgs(MouseButtons.Left, 1, cell.Right - 5, cell.Top + 5, 0))))
        Assert.Equal({"Galian selesai"}, shown)
        screen.Close()
    End Sub

    ''' <summary>Picks the row of id in the lookup (dlg) that click opens.</summary>
    Private Shared Sub PickInDlg(ByVal column As String, ByVal id As String, ByVal click As Action)
        ' Matched once its grid has rows. The row holding id is clicked, then the dialog is closed
        ' through btnclose.
        WithDialog(Function(f) f.GetType.Name = "dlg" AndAlso CType(Member(f, "Dgv"), DataGridView).Rows.Count > 0,
                   Sub(f)
                       Dim dgv As DataGridView = CType(Member(f, "Dgv"), DataGridView)
                       Dim i As Integer = dgv.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(column).Value).Trim = id).Index
                       Invoke(f, "DgvTrnuom_CellClick", dgv, New DataGridViewCellEventArgs(0, i))
                       Invoke(f, "btnclose_Click", Nothing, EventArgs.Empty)
                   End Sub, click)
    End Sub

    <Theory>
    <InlineData("obj_btn_project_Click", "project_id", "PJ00000000011", "obj_Project_id")>
    <InlineData("obj_btn_strukturunittarget_Click", "strukturunit_id", "10", "obj_Strukturunit_id")>
    Public Sub LookupButtonShowsThePickedId(ByVal handler As String, ByVal column As String, ByVal id As String, ByVal box As String)
        Dim screen As Form = Open("uiTrnMaster_Project")
        ' The handler runs inside PickInDlg, so the timer is running while the lookup is shown.
        PickInDlg(column, id, Sub() Invoke(screen, handler, Nothing, EventArgs.Empty))
        Assert.Equal(id, CType(Member(screen, box), TextBox).Text.Trim)
        screen.Close()
    End Sub

    ''' <summary>
    ''' The Name column's item picker lists the program's item type; the picked item names the row. The
    ''' picker is used once its Load has ticked the type filter (its list loads pump messages).
    ''' </summary>
    <Fact>
    Public Sub ItemPickedForARowNamesIt()
        Dim screen As Form = OpenProject("uiTrnMaster_Project", "PJ00000000011")
        Dim row As Integer = RowOf(screen, "PJ00000000012")
        Dim types() As String = Nothing
        ' Matched only once chkItemType is ticked, so the type filter is already set when Load
        ' Filter runs.
        WithDialog(Function(f) f.GetType.Name = "dlgSelect_ItemInventory" AndAlso CType(Member(f, "chkItemType"), CheckBox).Checked,
                   Sub(f)
                       Invoke(f, "btnLoadFilter_Click", Nothing, EventArgs.Empty)
                       Dim dgv As DataGridView = CType(Member(f, "DgvMstItemInventory"), DataGridView)
                       ' Collects the distinct type ids of the listed items; the test expects only
                       ' AST.
                       types = (From r As DataGridViewRow In dgv.Rows Where Not r.IsNewRow Select CType(r.DataBoundItem, DataRowView)("iteminventorytype_id").ToString.Trim).Distinct.ToArray
                       Dim i As Integer = dgv.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("iteminventory_id").Value).Trim = "PC0002").Index
                       Invoke(f, "DgvMstItemInventory_CellClick", dgv, New DataGridViewCellEventArgs(0, i))
                       Invoke(f, "btnOK_Click", Member(f, "btnOK"), EventArgs.Empty)
                   End Sub,
                   Sub() ClickCellButton(screen, row, 0))
        Assert.Equal({"AST"}, types)
        Assert.Equal(Query("SELECT iteminventory_name FROM master_iteminventory WHERE iteminventory_id = 'PC0002'").Rows(0)(0).ToString, CStr(Grid(screen)(row, 0)))
        screen.Close()
    End Sub

    <Fact>
    Public Sub CurrencyPickedForARowIsSet()
        Dim screen As Form = OpenProject("uiTrnMaster_Project", "PJ00000000011")
        Dim row As Integer = RowOf(screen, "PJ00000000012")
        ' Button column 29 opens the lookup, and the picked id lands in that same column.
        PickInDlg("currency_id", "USD", Sub() ClickCellButton(screen, row, 29))
        Assert.Equal("USD", CStr(Grid(screen)(row, 29)).Trim)
        screen.Close()
    End Sub

    ''' <summary>Approval Propose and Close with no project loaded (an empty id) change no project.</summary>
    <Fact>
    Public Sub ProposeAndCloseWithNoProjectLoadedChangeNothing()
        ' Takes a snapshot of every project's id, approval and stage, compared whole before and
        ' after.
        Dim projects As Func(Of String) = Function() String.Join(";", From r As DataRow In Query("SELECT project_id, project_isapproved, project_isclosed FROM master_project ORDER BY project_id").Rows Select String.Join(",", r.ItemArray))
        Dim before As String = projects()
        For Each [step] As String() In {New String() {"uiTrnMaster_Project_budget", "btnApprovalPropose"}, New String() {"uiTrnMaster_Project_budget_Close", "btnClosed"}}
            ' No project is loaded, so both actions run with an empty id.
            Dim screen As Form = Open([step](0))
            Answer()
            Click(screen, [step](1))
            screen.Close()
        Next
        Assert.Equal(before, projects())
    End Sub
End Class
