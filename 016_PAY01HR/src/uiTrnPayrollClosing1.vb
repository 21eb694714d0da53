''' <summary>
''' Declares a public class whose body holds no members or behavior.
''' </summary>
Public Class uiTrnPayrollClosing1

End Class
