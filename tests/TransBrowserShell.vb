Imports Xunit

''' <summary>TransBrowser: the programs it lists and opens.</summary>
Public Class TransBrowserShell
    <Fact>
    Public Sub ProgramNamedAtStartOpensWithTheShellsValues()
        Dim shell As New TransBrowser.frmBrowser With {.StartProgram = "uiMstAsuransi"}
        shell.Show()
        Application.DoEvents()
        Dim screen As Form = Application.OpenForms.Cast(Of Form).Single(Function(f) f.GetType.Name = "uiMstAsuransi")
        Assert.Equal("MainControl", screen.Name)
        Assert.Same(shell, Member(screen, "Browser"))
        Assert.Equal(10, CInt(Member(screen, "Page")))
        screen.Close()
        shell.Close()
    End Sub

    <Fact>
    Public Sub DisabledProgramIsNotListed()
        Query("UPDATE master_program SET program_isdisabled = true WHERE program_instance = ?", "uiMstAsuransi")
        Try
            Dim shell As New TransBrowser.frmBrowser
            shell.LoadPrograms()
            Assert.Null(shell.CreateProgram("uiMstAsuransi"))
        Finally
            Query("UPDATE master_program SET program_isdisabled = false WHERE program_instance = ?", "uiMstAsuransi")
        End Try
    End Sub
End Class
