Partial Public Class uiMstEmployeeShift

    ''' <summary>
    ''' Loads the period's header (year, month, audit) into tbl_MstEmployeeshift_Temp, the table
    ''' obj_Month and obj_Year are bound to, unchanged, so only edits count as changes.
    ''' </summary>
    Private Function uiMstEmployeeShift_OpenRowMaster(ByVal employeeshift_month As String, ByVal employeeshift_year As String, ByVal dbConn As OleDbConnection) As Boolean
        Dim ds As New DataSet
        tbl_MstEmployeeshift_Temp.Clear()
        wsDataset.uiMstEmployeeShift_OpenRowHeader(ds, employeeshift_year, employeeshift_month, UserName, UserNameweb, UserPassword)
        tbl_MstEmployeeshift_Temp.Load(ds.Tables(0).CreateDataReader())
        tbl_MstEmployeeshift_Temp.AcceptChanges()
        tbl_MstEmployeeshift_Temp_Size = clsUtil.GetDataTableSize(tbl_MstEmployeeshift_Temp)
        Return True
    End Function
End Class
