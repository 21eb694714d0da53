Imports Xunit

''' <summary>004_ADM03ITEMCLASSWS: the item, item group and item sub-group masters.</summary>
Public Class ADM03ITEMCLASSWS
    Private Shared Function Grid(ByVal screen As Form, ByVal name As String) As DataGridView
        Return CType(Member(screen, name), DataGridView)
    End Function

    ''' <summary>Opens the list row holding id on the data tab, as a double-click does.</summary>
    Private Shared Sub OpenRecord(ByVal screen As Form, ByVal gridName As String, ByVal handler As String, ByVal column As String, ByVal id As String)
        Dim g As DataGridView = Grid(screen, gridName)
        Dim i As Integer = g.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(column).Value).Trim = id).Index
        g.CurrentCell = g.Rows(i).Cells(column)
        Invoke(screen, handler, g, New DataGridViewCellEventArgs(g.CurrentCell.ColumnIndex, i))
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub GroupListShowsTheSubtypesGroups()
        Dim screen As Form = Open("uiMstIteminventorygroup")
        Click(screen, "tbtnLoad")
        Dim ids = Grid(screen, "DgvMstIteminventorygroup").Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("iteminventorygroup_id").Value).Trim).ToList
        Assert.Contains("PC", ids)
        Assert.DoesNotContain("G1", ids)
        screen.Close()
    End Sub

    <Fact>
    Public Sub EditedSubgroupIsSaved()
        Dim screen As Form = Open("uiMstIteminventorysubgroup")
        Click(screen, "tbtnLoad")
        OpenRecord(screen, "DgvMstIteminventorysubgroup", "DgvMstIteminventorysubgroup_CellDoubleClick", "iteminventorysubgroup_id", "PCNOTE")
        Enter(screen, "obj_Iteminventorysubgroup_name", Sub(c) c.Text = "Laptop")
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Single)
        Dim row As DataRow = Query("SELECT * FROM master_iteminventorysubgroup WHERE iteminventorysubgroup_id = ?", "PCNOTE").Rows(0)
        Assert.Equal("Laptop", row("iteminventorysubgroup_name").ToString)
        Assert.Equal("admin", row("iteminventorysubgroup_modifyby").ToString.Trim)
        screen.Close()
    End Sub

    <Fact>
    Public Sub ItemListPagesAndAnEditedItemIsSaved()
        Dim screen As Form = Open("uiMstIteminventory")
        CType(Member(screen, "chkSearchRegion"), CheckBox).Checked = False
        Click(screen, "tbtnLoad")
        Assert.Equal(CInt(Query("SELECT count(*) AS n FROM master_iteminventory").Rows(0)("n")), Grid(screen, "DgvMstIteminventory").Rows.Count)
        OpenRecord(screen, "DgvMstIteminventory", "DgvMstIteminventory_CellDoubleClick", "iteminventory_id", "PC0001")
        Assert.Equal("PC0001", CType(Member(screen, "obj_Iteminventory_id"), TextBox).Text.Trim)
        Assert.Equal(1, Grid(screen, "DgvMstIteminventoryprop").Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
        Enter(screen, "obj_Season_id", Sub(c) c.Text = "S2")
        Answer()
        Click(screen, "tbtnSave")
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
End Class
