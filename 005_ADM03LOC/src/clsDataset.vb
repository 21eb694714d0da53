''' <summary>
''' Table factories of the part: the installment type master that the list grid and the Data tab
''' bind (installment_*).
''' </summary>
Public Class clsDataset

    ''' <summary>
    ''' Returns a new empty table on each call. The id stays a string, "" until the service gives
    ''' a new record its number.
    ''' </summary>
    Public Shared Function CreateTblMstInstallment() As DataTable
        Dim dt As New DataTable()
        dt.Columns.Add(New DataColumn("installment_id", GetType(String)))
        dt.Columns.Add(New DataColumn("installment_name", GetType(String)))
        dt.Columns.Add(New DataColumn("installment_description", GetType(String)))
        dt.Columns.Add(New DataColumn("installment_createby", GetType(String)))
        dt.Columns.Add(New DataColumn("installment_createdate", GetType(DateTime)))
        dt.Columns.Add(New DataColumn("installment_modifyby", GetType(String)))
        dt.Columns.Add(New DataColumn("installment_modifydate", GetType(DateTime)))

        dt.Columns("installment_id").DefaultValue = ""
        dt.Columns("installment_name").DefaultValue = ""
        dt.Columns("installment_description").DefaultValue = ""
        Return dt
    End Function
End Class
