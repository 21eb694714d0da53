Imports Xunit

''' <summary>005_ADM03LOC: uiMstInstallment, the installment types master.</summary>
Public Class ADM03LOC
    ''' <summary>
    ''' Every test starts here, with the installment screen opened and its first page loaded; the
    ''' row indexes used below assume that page holds ten rows.
    ''' </summary>
    Private Shared Function OpenList() As Form
        Dim screen As Form = Open("uiMstInstallment")
        Click(screen, "tbtnLoad")
        Return screen
    End Function

    Private Shared Function Grid(ByVal screen As Form) As DataGridView
        Return CType(Member(screen, "DgvMstInstallment"), DataGridView)
    End Function

    Private Shared Function Text(ByVal screen As Form, ByVal name As String) As TextBox
        Return CType(Member(screen, name), TextBox)
    End Function

    ''' <summary>Opens grid row i on the data tab, as a double-click does.</summary>
    Private Shared Sub OpenRecord(ByVal screen As Form, ByVal i As Integer)
        ' The current cell is set to the same column and row that the event arguments name, so the
        ' grid's selection and the handler point at one record.
        Grid(screen).CurrentCell = Grid(screen).Item(1, i)
        Invoke(screen, "DgvMstArea_CellDoubleClick", Grid(screen), New DataGridViewCellEventArgs(1, i))
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Reads the stored row from the table itself and returns Nothing when no row has that id.
    ''' </summary>
    Private Shared Function Saved(ByVal id As String) As DataRow
        Dim rows As DataTable = Query("SELECT * FROM master_installment WHERE installment_id = ?", CInt(id))
        Return If(rows.Rows.Count = 0, Nothing, rows.Rows(0))
    End Function

    <Fact>
    Public Sub ListPagesAndSearchesById()
        ' The page-two check expects the total minus ten rows, so it holds for tables of 11 to 20
        ' rows: with 14 rows, page one shows 10 and page two shows 4.
        Dim total As Integer = CInt(Query("SELECT count(*) AS n FROM master_installment").Rows(0)("n"))
        Dim screen As Form = OpenList()
        Assert.Equal(10, Grid(screen).Rows.Count)
        Click(screen, "bnMoveNextItem")
        Assert.Equal(total - 10, Grid(screen).Rows.Count)
        Click(screen, "tbtnQuery")
        Assert.True(CType(Member(screen, "PnlDfSearch"), Panel).Visible)
        CType(Member(screen, "chkCategories"), CheckBox).Checked = True
        CType(Member(screen, "cboCategories"), ComboBox).SelectedItem = "ID"
        ' The assertion below expects exactly the rows with ids 3 and 5, in that order.
        Text(screen, "txtSearchID").Text = "3;5"
        ' No Load follows the search settings here; the filtered grid is read right after going to
        ' the first page.
        Click(screen, "bnMoveFirstItem")
        Assert.Equal({"3", "5"}, From r As DataGridViewRow In Grid(screen).Rows Select CStr(r.Cells("installment_id").Value))
        screen.Close()
    End Sub

    <Fact>
    Public Sub NewInstallmentIsSavedAndAnEmptyNameRefused()
        Dim screen As Form = OpenList()
        Click(screen, "tbtnNew")
        Answer()
        Click(screen, "tbtnSave")
        ' Messages.Single throws unless exactly one message was recorded, so the empty-name Save
        ' must show only this refusal.
        Assert.Equal("Section Name Can't be Empty!!!", Messages.Single)
        Enter(screen, "obj_Installment_name", Sub(c) c.Text = "Motor")
        Enter(screen, "obj_Installment_description", Sub(c) c.Text = "Motorcycle loan")
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Single)
        ' The id box is read after the save, when it holds the new record's id for Saved to look
        ' up.
        Dim row As DataRow = Saved(Text(screen, "obj_Installment_id").Text)
        Assert.Equal("Motorcycle loan", row("installment_description"))
        Assert.Equal("admin", row("installment_createby"))
        screen.Close()
    End Sub

    <Fact>
    Public Sub OpenedInstallmentIsSavedOnlyWhenEdited()
        Dim screen As Form = OpenList()
        OpenRecord(screen, 1)
        Dim id As String = Text(screen, "obj_Installment_id").Text
        ' Confirms that the data tab shows the double-clicked row before any save is tried.
        Assert.Equal(Grid(screen).Rows(1).Cells("installment_id").Value, id)
        Answer()
        Click(screen, "tbtnSave")
        ' A save with no edits gives this message instead of Data Saved; only the rename below
        ' leads to a write.
        Assert.Equal("All changes has been saved", Messages.Single)
        Enter(screen, "obj_Installment_name", Sub(c) c.Text = "Co-op")
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Single)
        Assert.Equal("Co-op", Saved(id)("installment_name"))
        screen.Close()
    End Sub

    <Fact>
    Public Sub MovingFromAnEditedInstallmentAsksAndSavesOnYes()
        Dim screen As Form = OpenList()
        OpenRecord(screen, 2)
        Dim id As String = Text(screen, "obj_Installment_id").Text
        Enter(screen, "obj_Installment_description", Sub(c) c.Text = "Car or motorcycle")
        ' Cancel keeps the edited record open, so the id box is unchanged after Next.
        Answer(DialogResult.Cancel)
        Click(screen, "tbtnNext")
        Assert.Equal(id, Text(screen, "obj_Installment_id").Text)
        Answer(DialogResult.Yes)
        Click(screen, "tbtnNext")
        ' The save message is expected as the second recorded message of these moves.
        Assert.Equal("Data Saved", Messages(1))
        Assert.Equal("Car or motorcycle", Saved(id)("installment_description"))
        screen.Close()
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheInstallmentOnlyWhenConfirmed()
        Dim screen As Form = OpenList()
        ' The last of the page: the first type is the seeded loan's, which 013's tests need.
        OpenRecord(screen, 9)
        Dim id As String = Text(screen, "obj_Installment_id").Text
        Answer(DialogResult.No)
        Click(screen, "tbtnDel")
        ' The No answer left the row stored; Yes is then given for the same record.
        Assert.NotNull(Saved(id))
        Answer(DialogResult.Yes)
        Click(screen, "tbtnDel")
        Assert.Null(Saved(id))
        ' After the delete, the data tab shows whichever grid row became current.
        Assert.Equal(Grid(screen).CurrentRow.Cells("installment_id").Value, Text(screen, "obj_Installment_id").Text)
        screen.Close()
    End Sub
End Class
