Partial Public Class uiTrnPayroll
    ''' <summary>
    ''' Loads the period's header (month and year, which obj_Month and obj_Year show) into
    ''' tbl_TrnPayroll_Temp from the service.
    ''' </summary>
    Private Function uiTrnPayroll_OpenRowMaster(ByVal payroll_month As String, ByVal payroll_year As String, ByVal dbConn As OleDb.OleDbConnection) As Boolean
        Dim ds As New DataSet
        wsDataset.uiTrnPayroll_OpenRowHeader(ds, payroll_year, payroll_month, "", "", "")
        tbl_TrnPayroll_Temp.Clear()
        For Each row As DataRow In ds.Tables("tbl_TrnPayroll_Temp").Rows
            tbl_TrnPayroll_Temp.ImportRow(row)
        Next
        Return True
    End Function
End Class
