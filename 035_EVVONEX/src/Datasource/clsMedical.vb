Namespace Datasource

''' <summary>
''' One row of the medical usage report (uiRptMedical, data source EVVONEX_Datasource_clsMedical):
''' an employee's yearly allowance of a medical type, what was used of it and what is left.
''' </summary>
Public Class clsMedical
    Public Property employee_id As String
    Public Property employee_name As String
    Public Property medicaltype_name As String
    Public Property employeemedical_year As String
    Public Property employeemedical_amount As Double
    Public Property medicalreimbursement_totaluse As Double
    Public Property medicalreimbursement_sisa As Double
End Class

End Namespace
