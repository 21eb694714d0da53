Imports C1.Win.C1FlexGrid
Imports Xunit

''' <summary>010_GALREZA: uiTrnMaster_Project and its stage screens, the project budget tree.</summary>
Public Class GALREZA
    ''' <summary>Opens a stage screen and loads the seeded project's tree.</summary>
    Private Shared Function OpenProject(ByVal program As String) As Form
        Dim screen As Form = Open(program)
        CType(Member(screen, "obj_Project_id"), TextBox).Text = "PJ00000000001"
        Click(screen, "tbtnLoad")
        Return screen
    End Function

    Private Shared Function Grid(ByVal screen As Form) As C1FlexGrid
        Return CType(Member(screen, "DgvMstProject"), C1FlexGrid)
    End Function

    <Fact>
    Public Sub LoadShowsTheProjectTree()
        Answer()
        Dim screen As Form = OpenProject("uiTrnMaster_Project")
        Assert.Empty(Messages)
        Dim ids As New List(Of String)
        For i As Integer = 1 To Grid(screen).Rows.Count - 1
            ids.Add(Grid(screen)(i, 1).ToString.Trim)
        Next
        Dim saved As DataTable = Query("SELECT project_id FROM master_project WHERE project_path LIKE ? ORDER BY project_id", "PJ00000000001%")
        Assert.Equal("PJ00000000001", ids(0))
        Assert.Equal((From r As DataRow In saved.Rows Select r(0).ToString.Trim).ToList, ids.OrderBy(Function(x) x).ToList)
        screen.Close()
    End Sub

    <Fact>
    Public Sub RowAddedUnderTheRootIsSaved()
        Dim screen As Form = OpenProject("uiTrnMaster_Project")
        Grid(screen).Row = 1
        Click(screen, "tbtnRowAdd")
        Dim id As String = Grid(screen)(2, 1).ToString
        Grid(screen)(2, 0) = "Instalasi listrik"
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Last)
        Dim saved As DataTable = Query("SELECT project_name, project_parent FROM master_project WHERE project_id = ?", id)
        Assert.Equal("PJ00000000001", saved.Rows(0)("project_parent").ToString.Trim)
        screen.Close()
    End Sub

    <Fact>
    Public Sub RowDeletedIsRemovedOnSave()
        Dim screen As Form = OpenProject("uiTrnMaster_Project")
        Grid(screen).Row = 3
        Assert.Equal("PJ00000000003", Grid(screen)(3, 1).ToString)
        Click(screen, "tbtnRowDel")
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal(0, Query("SELECT * FROM master_project WHERE project_id = ?", "PJ00000000003").Rows.Count)
        screen.Close()
    End Sub

    <Fact>
    Public Sub CloseSetsTheBudgetStage()
        Dim screen As Form = OpenProject("uiTrnMaster_Project_budget_Close")
        Answer(DialogResult.Yes, DialogResult.OK, DialogResult.OK)
        CType(Member(screen, "btnClosed"), ToolStripItem).PerformClick()
        Application.DoEvents()
        Assert.Equal(1, CInt(Query("SELECT project_isclosed FROM master_project WHERE project_id = ?", "PJ00000000002").Rows(0)(0)))
        screen.Close()
    End Sub
End Class
