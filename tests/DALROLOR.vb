Imports Xunit

''' <summary>041_DALROLOR: uiTrnBidder and its approval and winner screens, vendor proposals.</summary>
Public Class DALROLOR
    Private Shared Function Grid(ByVal screen As Form) As DataGridView
        Return CType(Member(screen, "DgvTrnBidder"), DataGridView)
    End Function

    ''' <summary>Opens the screen, loads the list and opens the proposal id on the data tab.</summary>
    Private Shared Function OpenProposal(ByVal program As String, ByVal id As String) As Form
        Dim screen As Form = Open(program)
        Answer()
        Click(screen, "tbtnLoad")
        Assert.Empty(Messages)
        Dim row As DataGridViewRow = (From r As DataGridViewRow In Grid(screen).Rows Where r.Cells("bidder_id").Value.ToString.Trim = id).Single
        Grid(screen).CurrentCell = row.Cells("bidder_id")
        row.Selected = True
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
        Answer(DialogResult.Yes, DialogResult.OK)
        Click(screen, "tbtnDel")
        Assert.Equal(0, Query("SELECT * FROM transaksi_bidder WHERE bidder_id = ?", "BD-SEED-3").Rows.Count)
        screen.Close()
    End Sub

    <Fact>
    Public Sub ApproveCommitsTheUsersApproval()
        Dim screen As Form = OpenProposal("uiTrnBidder_Approval", "BD-SEED-1")
        Answer(DialogResult.OK)
        CType(Member(screen, "btnApprove"), ToolStripItem).PerformClick()
        Assert.Equal(1, CInt(Query("SELECT bidderapproval_iscommited FROM transaksi_bidderapproval WHERE bidder_id = ? AND bidderapproval_username = 'admin'", "BD-SEED-1").Rows(0)(0)))
        screen.Close()
    End Sub

    <Fact>
    Public Sub WinnerLoadWithoutTenderIsRefused()
        Dim screen As Form = Open("uiTrnBidder_Winner")
        Answer()
        Click(screen, "tbtnLoad")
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
        Assert.Equal("Data Saved", Messages.Last)
        Assert.Equal("Penawaran atap baja", Query("SELECT bidder_descr FROM transaksi_bidder WHERE bidder_id = ?", "BD-SEED-2").Rows(0)(0))
        screen.Close()
    End Sub

    <Fact>
    Public Sub LineDeletedIsRemovedOnSave()
        Dim screen As Form = OpenProposal("uiTrnBidder", "BD-SEED-1")
        Dim lines As DataGridView = CType(Member(screen, "DgvTrnBidderdetil"), DataGridView)
        lines.CurrentCell = lines.Rows(0).Cells("bidderdetil_descr")
        Click(screen, "tbtnRowDel")
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Last)
        Assert.Equal(0, Query("SELECT * FROM transaksi_bidderdetil WHERE bidder_id = ?", "BD-SEED-1").Rows.Count)
        screen.Close()
    End Sub
End Class
