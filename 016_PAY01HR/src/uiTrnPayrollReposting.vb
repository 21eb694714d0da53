''' <summary>
''' Empty class for payroll reposting that declares no members.
''' </summary>
Public Class uiTrnPayrollReposting

End Class
