Imports Xunit

''' <summary>007_ADM03MSTTRAINING: the group schema master (its component and training type screens are 028's and 006's).</summary>
Public Class ADM03MSTTRAINING
    ''' <summary>Opens a screen of the part ns (by program id: 006 and 028 both hold a uiMstTraining) with its list loaded.</summary>
    Friend Shared Function OpenList(ByVal ns As String, ByVal instance As String) As Form
        Dim screen As Form = Open(Query("SELECT program_id FROM master_program WHERE program_ns = ? AND program_instance = ?", ns, instance).Rows(0)(0).ToString)
        Click(screen, "tbtnLoad")
        Return screen
    End Function

    ''' <summary>Opens list row i on the data tab, as a double-click on grid does.</summary>
    Friend Shared Sub OpenRecord(ByVal screen As Form, ByVal grid As String, ByVal handler As String, ByVal i As Integer)
        Dim dgv As DataGridView = CType(Member(screen, grid), DataGridView)
        dgv.CurrentCell = dgv.Item(1, i)
        Invoke(screen, handler, dgv, New DataGridViewCellEventArgs(1, i))
        Application.DoEvents()
    End Sub

    Friend Shared Function Text(ByVal screen As Form, ByVal name As String) As String
        Return CType(Member(screen, name), Control).Text
    End Function

    ''' <summary>Searches the list by a category, as the search box and the first-page button do; the column's values of the rows found in table.</summary>
    Friend Shared Function Search(ByVal screen As Form, ByVal category As String, ByVal text As String, ByVal table As String, ByVal column As String) As String()
        CType(Member(screen, "chkCategories"), CheckBox).Checked = True
        CType(Member(screen, "cboCategories"), ComboBox).SelectedItem = category
        CType(Member(screen, "txtSearchID"), TextBox).Text = text
        Click(screen, "bnMoveFirstItem")
        Return CType(Member(screen, table), DataTable).Rows.Cast(Of DataRow).Select(Function(r) CStr(r(column)).Trim).ToArray
    End Function

    Private Shared Function Count(ByVal sql As String, ParamArray args() As Object) As Integer
        Return CInt(Query("SELECT count(*) FROM " & sql, args).Rows(0)(0))
    End Function

    <Fact>
    Public Sub GroupSchemaListSearches()
        Dim screen As Form = OpenList("ADM03MSTTRAINING", "uiMstGroupSchema")
        Assert.Equal({"2"}, Search(screen, "ID", "2", "tbl_MstGroupSchema", "groupschema_id"))
        screen.Close()
    End Sub

    <Fact>
    Public Sub GroupSchemaOpensWithLinesAndSavesAnEditedLineOnMove()
        Dim screen As Form = OpenList("ADM03MSTTRAINING", "uiMstGroupSchema")
        OpenRecord(screen, "DgvMstGroupSchema", "DgvMstGroupSchema_CellDoubleClick", 1)
        Assert.Equal("Manager", Text(screen, "obj_GroupSchema_name"))
        Dim lines As DataGridView = CType(Member(screen, "DgvMstGroupSchemadetail"), DataGridView)
        Assert.Equal(2, lines.Rows.Count)
        ' Yes on a move saves the edited line.
        lines.Rows(1).Cells("groupschemadetil_amount").Value = 3000000D
        Answer(DialogResult.Yes)
        Click(screen, "tbtnPrev")
        Assert.Equal("Data Saved", Messages(1))
        Assert.Equal(3000000D, CDec(Query("SELECT groupschemadetil_amount FROM master_groupschemadetil WHERE groupschema_id = '2' AND component_id = '2'").Rows(0)(0)))
        Assert.Equal("Staff", Text(screen, "obj_GroupSchema_name"))
        screen.Close()
    End Sub

    <Fact>
    Public Sub GroupSchemaNeedsANameAndIsSavedWithItsLinesThenDeleted()
        Dim screen As Form = OpenList("ADM03MSTTRAINING", "uiMstGroupSchema")
        Click(screen, "tbtnNew")
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Employee Type Name Can't be Empty!!!", Messages.Single)
        Enter(screen, "obj_GroupSchema_name", Sub(c) c.Text = "Direksi")
        Click(screen, "tbtnRowAdd")
        Dim lines As DataGridView = CType(Member(screen, "DgvMstGroupSchemadetail"), DataGridView)
        lines.Rows(0).Cells("component_id").Value = "2"
        lines.Rows(0).Cells("groupschemadetil_amount").Value = 7500000D
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Single)
        Dim id As String = Text(screen, "obj_GroupSchema_id")
        Assert.Equal(7500000D, CDec(Query("SELECT groupschemadetil_amount FROM master_groupschemadetil WHERE groupschema_id = ? AND component_id = '2'", id).Rows(0)(0)))
        Assert.Equal(1, lines.Rows.Count)
        ' Row Delete on the line, then Save: the line goes from the database.
        lines.CurrentCell = lines.Rows(0).Cells("groupschemadetil_amount")
        Click(screen, "tbtnRowDel")
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal(0, Count("master_groupschemadetil WHERE groupschema_id = ?", id))
        Answer(DialogResult.Yes)
        Click(screen, "tbtnDel")
        Assert.Equal(0, Count("master_groupschema WHERE groupschema_id = ?", id))
        screen.Close()
    End Sub

End Class
