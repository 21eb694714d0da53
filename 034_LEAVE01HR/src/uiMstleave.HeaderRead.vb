''' <summary>
''' The header read of uiMstleave's OpenRow.
''' </summary>
Partial Public Class uiMstleave
    ''' <summary>Reads the leave year's header into tbl_MstEmployeeleave_Temp, which the header controls show
    ''' (bound while it is empty, so the values reach them through the bindings' formatting).</summary>
    Private Function uiMstleave_OpenRowMaster(ByVal leave_year As String, ByVal leave_id As String, ByVal dbConn As OleDb.OleDbConnection) As Boolean
        Dim tempDs As New DataSet
        wsDataset.uiMstleave_OpenRowHeader(tempDs, leave_id, UserName, UserNameweb, UserPassword)
        BindingStop()
        tbl_MstEmployeeleave_Temp.Clear()
        BindingStart()
        tbl_MstEmployeeleave_Temp.Merge(tempDs.Tables(0))
        tbl_MstEmployeeleave_Temp.AcceptChanges()
        Return True
    End Function
End Class
