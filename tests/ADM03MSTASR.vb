Imports Xunit

''' <summary>023_ADM03MSTASR: uiMstAsuransi, the insurance rates master.</summary>
Public Class ADM03MSTASR
    ''' <summary>
    ''' Each test but the panel toggle starts here, with the insurance rates screen opened and its
    ''' first page loaded.
    ''' </summary>
    Private Shared Function OpenList() As Form
        Dim screen As Form = Open("uiMstAsuransi")
        Click(screen, "tbtnLoad")
        Return screen
    End Function

    Private Shared Function Grid(ByVal screen As Form) As DataGridView
        Return CType(Member(screen, "DgvMstAsuransi"), DataGridView)
    End Function

    ''' <summary>Opens grid row i on the data tab, as a double-click does.</summary>
    Private Shared Sub OpenRecord(ByVal screen As Form, ByVal i As Integer)
        ' Selects the cell the handler is told about, then calls that handler by name, as the grid
        ' would on a real double-click.
        Grid(screen).CurrentCell = Grid(screen).Item(1, i)
        Invoke(screen, "DgvMstPkp_CellDoubleClick", Grid(screen), New DataGridViewCellEventArgs(1, i))
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Takes the id as Object because callers pass text; CInt converts it, and Nothing comes back
    ''' when the rate is not stored.
    ''' </summary>
    Private Shared Function Rate(ByVal id As Object) As DataRow
        Dim rows As DataTable = Query("SELECT * FROM master_asuransi WHERE asuransi_id = ?", CInt(id))
        Return If(rows.Rows.Count = 0, Nothing, rows.Rows(0))
    End Function

    <Fact>
    Public Sub ListShowsPagesOfTheSeededRates()
        Dim total As Integer = CInt(Query("SELECT count(*) AS n FROM master_asuransi").Rows(0)("n"))
        Dim screen As Form = OpenList()
        Assert.Equal(10, Grid(screen).Rows.Count)
        ' The page count is the total divided by ten and rounded up: 17 rates give 1.7, shown as
        ' 2.
        Assert.Equal(CStr(Math.Ceiling(total / 10)), CType(Member(screen, "bntotalPages"), ToolStripItem).Text)
        Click(screen, "bnMoveNextItem")
        Assert.Equal("2", CType(Member(screen, "bnpage"), ToolStripItem).Text)
        ' Page two holds all the remaining rows only when the total is between 11 and 20.
        Assert.Equal(total - 10, Grid(screen).Rows.Count)
        screen.Close()
    End Sub

    <Fact>
    Public Sub QueryButtonTogglesTheSearchPanel()
        ' Opened without Load, so the panel is shown to toggle whether or not rows are loaded.
        Dim screen As Form = Open("uiMstAsuransi")
        Click(screen, "tbtnQuery")
        Assert.True(CType(Member(screen, "PnlDfSearch"), Panel).Visible)
        Click(screen, "tbtnQuery")
        Assert.False(CType(Member(screen, "PnlDfSearch"), Panel).Visible)
        screen.Close()
    End Sub

    <Fact>
    Public Sub NewRateIsSavedWithItsMonthlyAmount()
        Dim screen As Form = OpenList()
        Click(screen, "tbtnNew")
        Enter(screen, "obj_Grade_id", Sub(c) CType(c, ComboBox).SelectedValue = "2")
        Enter(screen, "obj_Ptkp_id", Sub(c) CType(c, ComboBox).SelectedValue = "K1")
        Enter(screen, "obj_Employee_gender", Sub(c) c.Text = "Male")
        Enter(screen, "obj_Asuransi_pokok", Sub(c) c.Text = "1200000")
        ' The monthly amount is filled by pressing Enter in the base amount; the expected text is
        ' a twelfth of 1200000, with thousands separators and two decimals.
        Invoke(screen, "obj_Asuransi_pokok_KeyDown", Nothing, New KeyEventArgs(Keys.Enter))
        Assert.Equal("100,000.00", CType(Member(screen, "obj_Asuransi_bln"), TextBox).Text)
        Enter(screen, "obj_Employee_gender", Sub(c) c.Text = "Male")
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Single)
        Dim id As String = CType(Member(screen, "obj_Asuransi_id"), TextBox).Text
        Dim saved As DataRow = Rate(id)
        ' Stored amounts are compared as Decimal, so the column's numeric type does not affect the
        ' check.
        Assert.Equal(1200000D, CDec(saved("asuransi_pokok")))
        Assert.Equal(100000D, CDec(saved("asuransi_bln")))
        Assert.Equal("2", saved("grade_id").ToString)
        Assert.Equal("admin", saved("asuransi_createby").ToString)
        screen.Close()
    End Sub

    <Fact>
    Public Sub EditedRateIsSavedAndUnchangedSaveSaysSo()
        Dim screen As Form = OpenList()
        OpenRecord(screen, 0)
        Dim id As String = CType(Member(screen, "obj_Asuransi_id"), TextBox).Text
        Assert.Equal(Grid(screen).Rows(0).Cells("asuransi_id").Value.ToString, id)
        CType(Member(screen, "obj_Pa_pokok"), TextBox).Text = "720000"
        ' Setting Text in code raises no Validated event, so the handler is called directly; the
        ' saved monthly PA is expected as 60000, a twelfth of 720000.
        Invoke(screen, "obj_Pa_pokok_Validated", Nothing, EventArgs.Empty)
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Single)
        Assert.Equal(60000D, CDec(Rate(id)("pa_bln")))
        Assert.Equal("admin", Rate(id)("asuransi_modifyby").ToString)
        ' A second Save with nothing changed since must give the no-changes message instead of
        ' writing.
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("All changes has been saved", Messages.Single)
        screen.Close()
    End Sub

    <Fact>
    Public Sub MovingFromAnEditedRateAsksAndSavesOnYes()
        Dim screen As Form = OpenList()
        OpenRecord(screen, 1)
        Dim id As String = CType(Member(screen, "obj_Asuransi_id"), TextBox).Text
        CType(Member(screen, "obj_Tl_pokok"), TextBox).Text = "360000"
        ' As above, Validated is raised by hand; 360000 should store a monthly 30000.
        Invoke(screen, "obj_Tl_pokok_Validated", Nothing, EventArgs.Empty)
        ' Cancel keeps the edited rate open, so the id box is unchanged after Next.
        Answer(DialogResult.Cancel)
        Click(screen, "tbtnNext")
        Assert.Equal(id, CType(Member(screen, "obj_Asuransi_id"), TextBox).Text)
        Answer(DialogResult.Yes)
        Click(screen, "tbtnNext")
        Assert.Equal("Data Saved", Messages(1))
        Assert.Equal(30000D, CDec(Rate(id)("tl_bln")))
        screen.Close()
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheRateOnlyWhenConfirmed()
        Dim screen As Form = OpenList()
        ' Index of the last row on the loaded page.
        Dim last As Integer = Grid(screen).Rows.Count - 1
        OpenRecord(screen, last)
        ' The id is taken from the grid row, so the check does not depend on what the data tab
        ' shows.
        Dim id As String = Grid(screen).Rows(last).Cells("asuransi_id").Value.ToString
        Answer(DialogResult.No)
        Click(screen, "tbtnDel")
        Assert.NotNull(Rate(id))
        Answer(DialogResult.Yes)
        Click(screen, "tbtnDel")
        Assert.Null(Rate(id))
        screen.Close()
    End Sub
End Class
