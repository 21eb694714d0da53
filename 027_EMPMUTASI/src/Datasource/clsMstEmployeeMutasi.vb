Namespace Datasource
    ''' <summary>
    ''' One row of the transfer print (PrnEmployeeReport): the employee, the transfer letter and the
    ''' placement before (Unit/Grade/Position_Name) and after (*_Namemutasi) the transfer.
    ''' </summary>
    Public Class clsMstEmployee
        Public Property employee_id As String
        Public Property employee_personalid As String
        Public Property employee_name As String
        Public Property employee_mutationdate As String
        Public Property employee_skno As String
        Public Property employeemutation_type As String
        Public Property Unit_Name As String
        Public Property Grade_Name As String
        Public Property Position_Name As String
        Public Property Unit_Namemutasi As String
        Public Property Grade_Namemutasi As String
        Public Property Position_Namemutasi As String
    End Class
End Namespace
