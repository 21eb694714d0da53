''' <summary>
''' The open-row worker the payroll screens declare (objThreadClass); no screen starts it, so it
''' has no members.
''' </summary>
Public Class clsThread_OpenRowPayroll
End Class
