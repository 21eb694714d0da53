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

    Private Shared Function Count(ByVal sql As String, ParamArray args() As Object) As Integer
        Return CInt(Query(sql, args).Rows(0)(0))
    End Function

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

    ''' <summary>Edits the first listed record, then Next: Cancel stays on it, Yes saves it and moves on.</summary>
    Private Shared Sub EditAndMoveNext(ByVal program As String, ByVal gridName As String, ByVal handler As String, ByVal column As String, ByVal table As String)
        Dim screen As Form = Open(program)
        Click(screen, "tbtnLoad")
        Dim list As DataGridView = Grid(screen, gridName)
        Dim first As String = CStr(list.Rows(0).Cells(column).Value).Trim
        Dim second As String = CStr(list.Rows(1).Cells(column).Value).Trim
        OpenRecord(screen, gridName, handler, column, first)
        Dim nameColumn As String = column.Replace("_id", "_name")
        Enter(screen, "obj_" & Char.ToUpper(nameColumn(0)) & nameColumn.Substring(1), Sub(c) c.Text = "Moved " & first)
        Dim shown As Control = CType(Member(screen, "obj_" & Char.ToUpper(column(0)) & column.Substring(1)), Control)
        Answer(DialogResult.Cancel)
        Click(screen, "tbtnNext")
        Assert.StartsWith("Data has been changed.", Messages.Single)
        Assert.Equal(first, shown.Text.Trim)
        Answer(DialogResult.Yes)
        Click(screen, "tbtnNext")
        Assert.Equal("Data Saved", Messages.Last)
        Assert.Equal(second, shown.Text.Trim)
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
        Assert.True(CType(Member(screen, "chkSearchRegion"), CheckBox).Checked)
        CType(Member(screen, "cboSearchRegion"), ComboBox).SelectedValue = "R01"
        Click(screen, "tbtnLoad")
        Assert.Equal(Count("SELECT count(*) FROM master_iteminventory WHERE region_id = 'R01'"), Grid(screen, "DgvMstIteminventory").Rows.Count)
        screen.Close()
    End Sub
End Class
