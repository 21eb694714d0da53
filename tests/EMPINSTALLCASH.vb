Imports Xunit

''' <summary>013_EMPINSTALLCASH + 014_EMPINSTALMENT: uiEmpInstallment (cash payment of a loan's lines, dlgSelect_installment).</summary>
Public Class EMPINSTALLCASH
    <Fact>
    Public Sub SaveWithoutALoanIsRefused()
        Dim screen As Form = Open("uiEmpInstallment")
        EMP01HR.OnDialogs(Function(dlg) CBool(Invoke(dlg, "Cancel_Button_Click", Nothing, EventArgs.Empty) Is Nothing))
        Click(screen, "tbtnNew")
        Answer(DialogResult.OK)
        Click(screen, "tbtnSave")
        Assert.Equal("Installment Can't be Empty!!!", Messages.Single)
        screen.Close()
    End Sub
End Class
