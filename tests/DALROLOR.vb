Imports Xunit

''' <summary>041_DALROLOR: uiTrnBidder and its approval and winner screens, vendor proposals.</summary>
Public Class DALROLOR
    Private Shared Function Grid(ByVal screen As Form) As DataGridView
        Return CType(Member(screen, "DgvTrnBidder"), DataGridView)
    End Function

    <Fact>
    Public Sub WinnerLoadWithoutTenderIsRefused()
        Dim screen As Form = Open("uiTrnBidder_Winner")
        Answer()
        Click(screen, "tbtnLoad")
        Assert.NotEmpty(Messages)
        Assert.Equal(0, Grid(screen).Rows.Count)
        screen.Close()
    End Sub
End Class
