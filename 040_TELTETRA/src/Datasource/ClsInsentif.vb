Namespace Datasource
    ''' <summary>
    ''' One month's task incentive row of an employee for rptinsentif.rdlc (data source
    ''' TELTETRA_Datasource_ClsInsentif), as uiRptInsentif.RetrieveReport fills it.
    ''' </summary>
    Public Class ClsInsentif
        Public Property no As Integer
        Public Property employee_personalid As String
        Public Property employee_name As String
        Public Property division_name As String
        Public Property unit_name As String
        Public Property position_name As String
        Public Property jml_tugas As Decimal
        Public Property insentif As Decimal
    End Class
End Namespace
