Imports Xunit

''' <summary>041_DALROLOR: uiTrnBidder and its approval and winner screens, vendor proposals.</summary>
Public Class DALROLOR
    Implements IDisposable
    ''' <summary>
    ''' Declared WithEvents, so assigning a new timer to this field detaches the handler from the
    ''' old one and attaches DialogTimer_Tick to the new one; all fields here are Shared and persist
    ''' across test instances.
    ''' </summary>
    Private Shared WithEvents DialogTimer As Timer
    ''' <summary>
    ''' Type name of the dialog the pending action waits for; it is also kept for the failure text
    ''' in AssertDialogDone.
    ''' </summary>
    Private Shared PendingDialog As String
    ''' <summary>
    ''' Nothing means no dialog action is queued; the tick handler does nothing until this is set.
    ''' </summary>
    Private Shared Pending As Action(Of Form)
    ''' <summary>
    ''' Predicate that must hold for the dialog before the action runs, so the action does not act
    ''' on a dialog still filling itself.
    ''' </summary>
    Private Shared Ready As Func(Of Form, Boolean)
    ''' <summary>
    ''' Exception thrown by the dialog action, held until AssertDialogDone rethrows it on the test's
    ''' own code path.
    ''' </summary>
    Private Shared Failure As Exception

    ''' <summary>The running test's action on the next visible modal dialog of this class once ready; taken before it runs.</summary>
    Private Shared Sub OnDialog(ByVal dialog As String, ByVal action As Action(Of Form), Optional ByVal isReady As Func(Of Form, Boolean) = Nothing)
        ' Pending is assigned after the dialog name and predicate, so a tick that sees Pending set
        ' also sees the matching name and Ready.
        PendingDialog = dialog
        ' With no predicate given, the dialog counts as ready as soon as it is visible.
        Ready = If(isReady, Function(f) True)
        Pending = action
        DialogTimer = OnThisThread(DialogTimer)
    End Sub

    Private Shared Sub DialogTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles DialogTimer.Tick
        If Pending Is Nothing Then Return
        ' A dialog shown with ShowDialog blocks the test's click until it closes, but its modal
        ' message loop still raises this timer's Tick; it is found by type name and must be both
        ' visible and modal.
        Dim dlg As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType.Name = PendingDialog AndAlso f.Visible AndAlso f.Modal)
        Try
            ' Not found yet or not ready: return and try again on a later tick.
            If dlg Is Nothing OrElse Not Ready(dlg) Then Return
            Dim action As Action(Of Form) = Pending
            ' Pending is cleared before the action runs, so a tick raised while the action is
            ' working, for example inside a nested dialog, cannot run it a second time.
            Pending = Nothing
            action(dlg)
        Catch ex As Exception
            ' On failure the exception is stored and the dialog closed, so ShowDialog returns, the
            ' test continues to AssertDialogDone and the error surfaces there.
            Pending = Nothing
            Failure = ex
            dlg.Close()
        End Try
    End Sub

    ''' <summary>Asserts the dialog action ran, dropping it if not so nothing stays queued for other tests.</summary>
    Private Shared Sub AssertDialogDone()
        ' Both values are read before they are cleared, so the assertions below still see this
        ' test's outcome.
        Dim left As Boolean = Pending IsNot Nothing, ex As Exception = Failure
        Pending = Nothing
        Failure = Nothing
        ' The action's exception is rethrown wrapped, with the dialog name in the message.
        If ex IsNot Nothing Then Throw New Exception("in " & PendingDialog, ex)
        ' A queued action that is still present means the dialog never appeared or never became
        ' ready.
        Assert.False(left, PendingDialog & " was not shown")
    End Sub

    ''' <summary>After each test: no dialog action is left for the next one.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' xUnit makes a new class instance for each test and disposes it afterwards, but these
        ' fields are Shared, so they are reset here to keep a failed test's action from firing in
        ' the next one.
        Pending = Nothing
        Failure = Nothing
    End Sub

    ''' <summary>Index of the first grid row whose column holds this value.</summary>
    Private Shared Function RowOf(ByVal dgv As DataGridView, ByVal column As String, ByVal value As String) As Integer
        ' First throws when no row matches; values are compared trimmed, and an empty value is
        ' used elsewhere to find a newly added blank line.
        Return (From r As DataGridViewRow In dgv.Rows Where CStr(r.Cells(column).Value).Trim = value).First.Index
    End Function

    Private Shared Function Grid(ByVal screen As Form) As DataGridView
        Return CType(Member(screen, "DgvTrnBidder"), DataGridView)
    End Function

    ''' <summary>Opens the screen, loads the list and opens the proposal id on the data tab.</summary>
    Private Shared Function OpenProposal(ByVal program As String, ByVal id As String) As Form
        Dim screen As Form = Open(program)
        ' Answer is set before Load, and the next line requires that loading recorded no messages.
        Answer()
        Click(screen, "tbtnLoad")
        Assert.Empty(Messages)
        ' Single also asserts that the proposal id appears exactly once in the loaded list.
        Dim row As DataGridViewRow = (From r As DataGridViewRow In Grid(screen).Rows Where r.Cells("bidder_id").Value.ToString.Trim = id).Single
        Grid(screen).CurrentCell = row.Cells("bidder_id")
        row.Selected = True
        ' The current cell and selection are set first, as a real double-click would leave them,
        ' and the event args carry the bidder_id column index and the row index.
        Invoke(screen, "DgvTrnBidder_CellDoubleClick", Grid(screen), New DataGridViewCellEventArgs(row.Cells("bidder_id").ColumnIndex, row.Index))
        Application.DoEvents()
        Return screen
    End Function

    <Fact>
    Public Sub ListShowsTheSeededProposals()
        Dim screen As Form = OpenProposal("uiTrnBidder", "BD-SEED-2")
        Assert.Equal("BD-SEED-2", CType(Member(screen, "obj_Bidder_id"), TextBox).Text.Trim)
        screen.Close()
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheProposalWhenConfirmed()
        Dim screen As Form = OpenProposal("uiTrnBidder", "BD-SEED-3")
        ' Two answers are queued: one for the delete confirmation and one for the message that
        ' follows.
        Answer(DialogResult.Yes, DialogResult.OK)
        Click(screen, "tbtnDel")
        Assert.Equal(0, Query("SELECT * FROM transaksi_bidder WHERE bidder_id = ?", "BD-SEED-3").Rows.Count)
        screen.Close()
    End Sub

    <Fact>
    Public Sub ApproveCommitsTheUsersApproval()
        Dim screen As Form = OpenProposal("uiTrnBidder_Approval", "BD-SEED-1")
        Answer(DialogResult.OK)
        ' PerformClick raises the ToolStripItem's Click event as a user click would.
        CType(Member(screen, "btnApprove"), ToolStripItem).PerformClick()
        ' A committed flag of 1 on the admin user's approval row is the approval's effect.
        Assert.Equal(1, CInt(Query("SELECT bidderapproval_iscommited FROM transaksi_bidderapproval WHERE bidder_id = ? AND bidderapproval_username = 'admin'", "BD-SEED-1").Rows(0)(0)))
        screen.Close()
    End Sub

    <Fact>
    Public Sub WinnerLoadWithoutTenderIsRefused()
        Dim screen As Form = Open("uiTrnBidder_Winner")
        Answer()
        Click(screen, "tbtnLoad")
        ' Without a tender picked, Load must report something and leave the grid empty.
        Assert.NotEmpty(Messages)
        Assert.Equal(0, Grid(screen).Rows.Count)
        screen.Close()
    End Sub

    <Fact>
    Public Sub OpenShowsTheProposalAndSaveStoresAnEdit()
        Dim screen As Form = OpenProposal("uiTrnBidder", "BD-SEED-2")
        Assert.Empty(Messages)
        Assert.Equal("Penawaran atap", CType(Member(screen, "obj_Bidder_descr"), TextBox).Text)
        Enter(screen, "obj_Bidder_descr", Sub(c) c.Text = "Penawaran atap baja")
        Answer()
        Click(screen, "tbtnSave")
        ' Last is used because other messages may come before the save confirmation.
        Assert.Equal("Data Saved", Messages.Last)
        Assert.Equal("Penawaran atap baja", Query("SELECT bidder_descr FROM transaksi_bidder WHERE bidder_id = ?", "BD-SEED-2").Rows(0)(0))
        screen.Close()
    End Sub

    <Fact>
    Public Sub LineDeletedIsRemovedOnSave()
        Dim screen As Form = OpenProposal("uiTrnBidder", "BD-SEED-1")
        Dim lines As DataGridView = CType(Member(screen, "DgvTrnBidderdetil"), DataGridView)
        lines.CurrentCell = lines.Rows(0).Cells("bidderdetil_descr")
        ' Row Delete acts on the current line, so row 0 is made current first; the count check
        ' below expects BD-SEED-1 to have no lines left after the save.
        Click(screen, "tbtnRowDel")
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Last)
        Assert.Equal(0, Query("SELECT * FROM transaksi_bidderdetil WHERE bidder_id = ?", "BD-SEED-1").Rows.Count)
        screen.Close()
    End Sub

    <Fact>
    Public Sub NewProposalForAPickedTenderIsSavedWithItsLine()
        Dim screen As Form = Open("uiTrnBidder")
        ' The action must be queued before the click, because the click blocks in the modal dialog
        ' until the action's tender double-click closes it.
        OnDialog("dlgTrnBidderNew", Sub(f)
                                        Invoke(f, "btnLoad_Click", Nothing, EventArgs.Empty)
                                        Dim dgv As DataGridView = CType(Member(f, "DgvMstTender"), DataGridView)
                                        Invoke(f, "DgvMstTender_CellDoubleClick", dgv, New DataGridViewCellEventArgs(0, RowOf(dgv, "tender_id", "TD001")))
                                    End Sub)
        Answer()
        Click(screen, "tbtnNew")
        AssertDialogDone()
        Assert.Equal("TD001", CType(Member(screen, "obj_Tender_id"), TextBox).Text.Trim)
        Enter(screen, "obj_Bidder_descr", Sub(c) c.Text = "Penawaran baru")
        Click(screen, "tbtnRowAdd")
        Dim lines As DataGridView = CType(Member(screen, "DgvTrnBidderdetil"), DataGridView)
        lines.CurrentCell = lines.Rows(0).Cells("bidderdetil_descr")
        lines.CurrentCell.Value = "Besi 12mm"
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Last)
        Dim saved As DataTable = Query("SELECT b.tender_id, b.project_id, d.bidderdetil_line, d.bidderdetil_descr FROM transaksi_bidder b " & _
                                       "JOIN transaksi_bidderdetil d ON d.bidder_id = b.bidder_id WHERE b.bidder_descr = ?", "Penawaran baru")
        ' The tender's project and line number 10 are expected for the first line of a new
        ' proposal.
        Assert.Equal("TD001|PJ00000000001|10|Besi 12mm", String.Join("|", saved.Rows.Cast(Of DataRow).Single.ItemArray.Select(Function(v) v.ToString.Trim)))
        screen.Close()
    End Sub

    <Fact>
    Public Sub LineAddedToAnOpenedProposalGetsTheNextNumber()
        Dim screen As Form = OpenProposal("uiTrnBidder", "BD-SEED-2")
        Click(screen, "tbtnRowAdd")
        Dim lines As DataGridView = CType(Member(screen, "DgvTrnBidderdetil"), DataGridView)
        ' The added line is the one whose description is still empty.
        lines.CurrentCell = lines.Rows(RowOf(lines, "bidderdetil_descr", "")).Cells("bidderdetil_descr")
        lines.CurrentCell.Value = "Genteng"
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Last)
        Assert.Equal("20", Query("SELECT bidderdetil_line FROM transaksi_bidderdetil WHERE bidder_id = ? AND bidderdetil_descr = 'Genteng'", "BD-SEED-2").Rows(0)(0).ToString)
        screen.Close()
    End Sub

    <Fact>
    Public Sub VendorPickedInThePagedLookupShowsItsRating()
        Dim screen As Form = OpenProposal("uiTrnBidder", "BD-SEED-2")
        OnDialog("dlgPage", Sub(f)
                                Dim dgv As DataGridView = CType(Member(f, "Dgv"), DataGridView)
                                Invoke(f, "DgvTrnuom_CellClick", dgv, New DataGridViewCellEventArgs(0, RowOf(dgv, "rekanan_id", "RK001")))
                                Invoke(f, "btnclose_Click", Nothing, EventArgs.Empty)
                            End Sub, Function(f) CType(Member(f, "Dgv"), DataGridView).Rows.Count > 0)
        Invoke(screen, "btn_Rekanan_id_Click", Nothing, EventArgs.Empty)
        AssertDialogDone()
        Assert.Equal("RK001", CType(Member(screen, "obj_Rekanan_id"), TextBox).Text.Trim)
        ' Picking vendor RK001 is expected to show its rating "Good" in the label.
        Assert.Equal("Good", CType(Member(screen, "lblValue"), Label).Text)
        screen.Close()
    End Sub

    ''' <summary>Opens a winner screen, picks tender TD002 in the tender lookup, loads and marks BD-SEED-2 with its button.</summary>
    Private Shared Sub MarkForTender2(ByVal program As String, ByVal button As String)
        Dim screen As Form = Open(program)
        ' The tender lookup is matched by the type name "dlg".
        OnDialog("dlg", Sub(f)
                            Dim dgv As DataGridView = CType(Member(f, "Dgv"), DataGridView)
                            Invoke(f, "DgvTrnuom_CellClick", dgv, New DataGridViewCellEventArgs(0, RowOf(dgv, "tender_id", "TD002")))
                            Invoke(f, "btnclose_Click", Nothing, EventArgs.Empty)
                        End Sub, Function(f) CType(Member(f, "Dgv"), DataGridView).Rows.Count > 0)
        Invoke(screen, "btnSearchTender_Click", Nothing, EventArgs.Empty)
        AssertDialogDone()
        Answer()
        Click(screen, "tbtnLoad")
        Assert.Empty(Messages)
        ' Every loaded row must belong to the picked tender TD002.
        Assert.All(Grid(screen).Rows.Cast(Of DataGridViewRow), Sub(r) Assert.Equal("TD002", CStr(r.Cells("tender_id").Value).Trim))
        ' Selection is cleared first so the button acts only on BD-SEED-2 and not on a row
        ' selected by default.
        Grid(screen).ClearSelection()
        Grid(screen).Rows(RowOf(Grid(screen), "bidder_id", "BD-SEED-2")).Selected = True
        CType(Member(screen, button), ToolStripItem).PerformClick()
        screen.Close()
    End Sub

    <Fact>
    Public Sub WinnerAndUnwinnerMarkAndClearAProposalOfThePickedTender()
        ' Each call opens a fresh screen; the second call clears the flag the first one set.
        MarkForTender2("uiTrnBidder_Winner", "btnWinner")
        Assert.Equal(True, Query("SELECT bidder_iswinner FROM transaksi_bidder WHERE bidder_id = ?", "BD-SEED-2").Rows(0)(0))
        MarkForTender2("uiTrnBidder_Unwinner", "btnUnWinner")
        Assert.Equal(False, Query("SELECT bidder_iswinner FROM transaksi_bidder WHERE bidder_id = ?", "BD-SEED-2").Rows(0)(0))
    End Sub

    ''' <summary>The item ticked in the picker names the line; a tick cleared before it doesn't count.</summary>
    <Fact>
    Public Sub ItemPickedForALineNamesIt()
        Dim screen As Form = OpenProposal("uiTrnBidder", "BD-SEED-2")
        Dim lines As DataGridView = CType(Member(screen, "DgvTrnBidderdetil"), DataGridView)
        OnDialog("dlgSelect_ItemInventory", Sub(f)
                                                Invoke(f, "btnLoadFilter_Click", Nothing, EventArgs.Empty)
                                                Dim dgv As DataGridView = CType(Member(f, "DgvMstItemInventory"), DataGridView)
                                                Invoke(f, "DgvMstItemInventory_CellClick", dgv, New DataGridViewCellEventArgs(0, RowOf(dgv, "iteminventory_id", "IT001")))
                                                ' The clear link runs between the two ticks, so
                                                ' IT001 must not count and only IT002 stays ticked.
                                                Invoke(f, "LinkClearheader_LinkClicked", Nothing, Nothing)
                                                Invoke(f, "DgvMstItemInventory_CellClick", dgv, New DataGridViewCellEventArgs(0, RowOf(dgv, "iteminventory_id", "IT002")))
                                                ' The OK button itself is passed as the sender,
                                                ' unlike the other handlers invoked with Nothing.
                                                Invoke(f, "btnOK_Click", Member(f, "btnOK"), EventArgs.Empty)
                                            End Sub, Function(f) Not CType(Member(f, "DgvMstItemInventory"), DataGridView).AutoGenerateColumns AndAlso Not CType(Member(f, "cmbItemType"), ComboBox).Enabled)
        Dim row As Integer = RowOf(lines, "bidderdetil_line", "10")
        Invoke(screen, "DgvTrnBidderdetil_CellClick", lines, New DataGridViewCellEventArgs(lines.Columns("btn_iteminventory_id").Index, row))
        AssertDialogDone()
        ' The line's description must become the name of the item ticked last, IT002.
        Assert.Equal("Besi 12mm", CStr(lines.Rows(row).Cells("bidderdetil_descr").Value))
        ' Answer is set before Close, since the changed line may raise a prompt on closing.
        Answer()
        screen.Close()
    End Sub

    ''' <summary>The list searched by a vendor or a tender picked in its lookup shows just that one's proposals.</summary>
    <Theory>
    <InlineData("btnSearchRekanan_Click", "dlgPage", "rekanan_id", "RK002")>
    <InlineData("btnSearchTender_Click", "dlg", "tender_id", "TD001")>
    Public Sub SearchListsOnlyTheMatchingProposals(ByVal button As String, ByVal dialog As String, ByVal column As String, ByVal value As String)
        Dim screen As Form = Open("uiTrnBidder")
        ' Query mode is entered before the search lookup is opened.
        Click(screen, "tbtnQuery")
        OnDialog(dialog, Sub(f)
                             Dim dgv As DataGridView = CType(Member(f, "Dgv"), DataGridView)
                             Invoke(f, "DgvTrnuom_CellClick", dgv, New DataGridViewCellEventArgs(0, RowOf(dgv, column, value)))
                             Invoke(f, "btnclose_Click", Nothing, EventArgs.Empty)
                         End Sub, Function(f) CType(Member(f, "Dgv"), DataGridView).Rows.Count > 0)
        Invoke(screen, button, Nothing, EventArgs.Empty)
        AssertDialogDone()
        ' In VB the first = assigns and the second compares, so only the checkbox for the searched
        ' column is ticked.
        CType(Member(screen, "chkSearchRekanan"), CheckBox).Checked = column = "rekanan_id"
        CType(Member(screen, "chkSearchTender"), CheckBox).Checked = column = "tender_id"
        Answer()
        Click(screen, "tbtnLoad")
        Assert.Empty(Messages)
        ' The expected ids are ordered by bidder_id, so the grid must list them in that same
        ' order.
        Dim expected As DataTable = Query("SELECT bidder_id FROM transaksi_bidder WHERE " & column & " = ? ORDER BY bidder_id", value)
        ' A non-empty expectation keeps an empty grid from passing against an empty query.
        Assert.NotEqual(0, expected.Rows.Count)
        Assert.Equal((From r As DataRow In expected.Rows Select CStr(r(0)).Trim).ToList, (From g As DataGridViewRow In Grid(screen).Rows Select CStr(g.Cells("bidder_id").Value).Trim).ToList)
        screen.Close()
    End Sub

    <Fact>
    Public Sub PagerWalksPagesOfOneRow()
        Dim screen As Form = Open("uiTrnBidder")
        ' A limit of one row per page makes the page count equal to the number of proposals.
        CType(Member(screen, "bnrow"), ToolStripTextBox).Text = "1"
        Answer()
        Click(screen, "tbtnLoad")
        Dim ids As List(Of String) = (From r As DataRow In Query("SELECT bidder_id FROM transaksi_bidder ORDER BY bidder_id").Rows Select CStr(r(0)).Trim).ToList
        Assert.Equal(ids.Count.ToString, CType(Member(screen, "bntotalPages"), ToolStripItem).Text)
        Dim shown As New List(Of String)
        ' With ids a, b, c, d the clicks go from page a: Next shows b, Last d, Previous c, First
        ' a, matching the expected array below.
        For Each button As String In {"bnMoveNextItem", "bnMoveLastItem", "bnMovePreviousItem", "bnMoveFirstItem"}
            Click(screen, button)
            shown.Add(CStr(Grid(screen).Rows.Cast(Of DataGridViewRow).Single.Cells("bidder_id").Value).Trim)
        Next
        Assert.Equal({ids(1), ids.Last, ids(ids.Count - 2), ids(0)}, shown)
        Assert.Empty(Messages)
        screen.Close()
    End Sub

    <Fact>
    Public Sub LoadWithTheRowLimitClearedStillListsTheProposals()
        Dim screen As Form = Open("uiTrnBidder")
        ' A cleared row limit must give exactly one warning while the load still fills the grid.
        CType(Member(screen, "bnrow"), ToolStripTextBox).Text = ""
        Answer()
        Click(screen, "tbtnLoad")
        Assert.StartsWith("Batasan hanya bisa diisi bilangan bulat", Messages.Single)
        Assert.NotEqual(0, Grid(screen).Rows.Count)
        screen.Close()
    End Sub

    ''' <summary>First/Prev/Next/Last on an opened proposal open the list row they move to.</summary>
    <Theory>
    <InlineData("tbtnFirst")>
    <InlineData("tbtnPrev")>
    <InlineData("tbtnNext")>
    <InlineData("tbtnLast")>
    Public Sub NavigatorOpensTheRowMovedTo(ByVal button As String)
        Dim screen As Form = OpenProposal("uiTrnBidder", "BD-SEED-2")
        Dim i As Integer = RowOf(Grid(screen), "bidder_id", "BD-SEED-2"), last As Integer = Grid(screen).Rows.Count - 1
        ' For example, with BD-SEED-2 at i = 1 among 3 rows: First 0, Prev 0, Next min(2, 2) = 2,
        ' Last 2; Prev assumes i is above 0.
        Dim target As Integer = If(button = "tbtnFirst", 0, If(button = "tbtnPrev", i - 1, If(button = "tbtnNext", Math.Min(i + 1, last), last)))
        Answer()
        Click(screen, button)
        Assert.Empty(Messages)
        Assert.Equal(CStr(Grid(screen).Rows(target).Cells("bidder_id").Value).Trim, CType(Member(screen, "obj_Bidder_id"), TextBox).Text.Trim)
        screen.Close()
    End Sub

    <Fact>
    Public Sub UnapproveWithdrawsTheUsersApproval()
        Dim screen As Form = Open("uiTrnBidder_Unapproval")
        Answer()
        Click(screen, "tbtnLoad")
        Grid(screen).ClearSelection()
        ' Only BD-SEED-2 is selected, so the unapproval applies to that one proposal.
        Grid(screen).Rows(RowOf(Grid(screen), "bidder_id", "BD-SEED-2")).Selected = True
        Click(screen, "btnUnApprove")
        Assert.Equal("ID(s) has been UnApproved.", Messages.Last)
        ' A committed flag of 0 on the admin user's approval row is the withdrawal's effect.
        Assert.Equal(0, CInt(Query("SELECT bidderapproval_iscommited FROM transaksi_bidderapproval WHERE bidder_id = ? AND bidderapproval_username = 'admin'", "BD-SEED-2").Rows(0)(0)))
        screen.Close()
    End Sub

    <Fact>
    Public Sub SavingAnEditedLineKeepsEveryLineShown()
        ' A fresh proposal with two lines is inserted directly; RETURNING makes each statement
        ' return a row set.
        Query("INSERT INTO transaksi_bidder (bidder_id, bidder_date, bidder_descr, project_id, rekanan_id, tender_id, strukturunit_id) VALUES ('BD-TEST-LN', now(), 'Dua baris', 'PJ00000000001', 'RK001', 'TD001', '10') RETURNING bidder_id")
        Query("INSERT INTO transaksi_bidderdetil (bidder_id, bidderdetil_line, bidderdetil_descr, bidderdetil_qty) VALUES ('BD-TEST-LN', 10, 'Rangka', 1), ('BD-TEST-LN', 20, 'Genteng', 2) RETURNING bidder_id")
        Dim screen As Form = OpenProposal("uiTrnBidder", "BD-TEST-LN")
        Dim lines As DataGridView = CType(Member(screen, "DgvTrnBidderdetil"), DataGridView)
        lines.CurrentCell = lines.Rows(RowOf(lines, "bidderdetil_descr", "Genteng")).Cells("bidderdetil_qty")
        lines.CurrentCell.Value = 5D
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Last)
        ' After saving, both lines must still be shown in their order, with only Genteng's
        ' quantity changed to 5.
        Assert.Equal({"Rangka 1", "Genteng 5"}, From r As DataGridViewRow In lines.Rows Select CStr(r.Cells("bidderdetil_descr").Value) & " " & CInt(r.Cells("bidderdetil_qty").Value))
        screen.Close()
        ' Cleanup removes the lines before their proposal, but it runs only when every assertion
        ' above has passed.
        Query("DELETE FROM transaksi_bidderdetil WHERE bidder_id = 'BD-TEST-LN'; DELETE FROM transaksi_bidder WHERE bidder_id = 'BD-TEST-LN' RETURNING bidder_id")
    End Sub
End Class
