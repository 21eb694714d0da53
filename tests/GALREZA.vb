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
    Public Sub CloseSetsTheBudgetStage()
        Dim screen As Form = OpenProject("uiTrnMaster_Project_budget_Close")
        Answer(DialogResult.Yes, DialogResult.OK, DialogResult.OK)
        CType(Member(screen, "btnClosed"), ToolStripItem).PerformClick()
        Application.DoEvents()
        Assert.Equal(1, CInt(Query("SELECT project_isclosed FROM master_project WHERE project_id = ?", "PJ00000000002").Rows(0)(0)))
        screen.Close()
    End Sub
End Class
