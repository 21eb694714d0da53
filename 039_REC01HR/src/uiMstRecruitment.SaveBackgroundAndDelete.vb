' Saves the three child tables of a recruitment record (family, work experience and relation rows)
' and deletes the selected master record. Each save method builds stored-procedure insert, update
' and delete commands and fixes the parent Recruitment_id on all three. It binds them to the
' caller's open connection and transaction and lets an OleDbDataAdapter send each changed row. The
' caller must open the connection and begin the transaction first, and commit or roll back
' afterwards. Delete confirms with the user and removes the record through the web-service
' dataset. It then drops the row from the local table and moves the grid to a neighbouring record.
Imports System.Data.OleDb

Partial Public Class uiMstRecruitment
    Inherits uiBase

#Region "uiMstRecruitment Info (Name, Version, Description)"

#End Region

#Region "Data Object Event"
    'This Event Need to be Fired if data in subgrid is change
#End Region

#Region " SubGrid Objects declaration "

    ''' <summary>
    ''' Writes the pending family changes in objTbl for one recruitment. The adapter sends Added
    ''' rows to the insert procedure, Modified rows to update and Deleted rows to delete, and skips
    ''' Unchanged rows. Each parameter that has a source column is filled from the same-named column
    ''' of the row being sent. Any failure is rethrown, so a completed call always returns True.
    ''' Because the OLE DB provider binds parameters by position, the order of the Add calls must
    ''' match each procedure's parameter order.
    ''' </summary>
    Private Function uiMstRecruitment_SaveFamily(ByRef dbConn As OleDbConnection, ByRef dbTrans As OleDbTransaction, ByRef Recruitment_id As Object, ByVal objTbl As DataTable, ByVal MasterDataState As DataRowState) As Boolean

        Dim cmdTmpInsert As OleDbCommand
        Dim cmdTmpUpdate As OleDbCommand
        Dim cmdTmpDelete As OleDbCommand

        'Deklarasi command insert item transaksi
        cmdTmpInsert = New OleDbCommand("empMstRecruitmentfamily_Insert", dbConn)
        cmdTmpInsert.CommandType = CommandType.StoredProcedure
        ' Recruitment_id has no source column, so the adapter never overwrites it from a row. The
        ' single value set below is reused for every row and ties all of them to the same parent.
        cmdTmpInsert.Parameters.Add(New OleDbParameter("@Recruitment_id", OleDbType.VarWChar, 100))
        cmdTmpInsert.Parameters.Add(New OleDbParameter("@Recruitmentfamily_id", OleDbType.VarWChar, 100, "Recruitmentfamily_id"))
        cmdTmpInsert.Parameters.Add(New OleDbParameter("@Recruitmentfamily_type", OleDbType.VarWChar, 40, "Recruitmentfamily_type"))
        cmdTmpInsert.Parameters.Add(New OleDbParameter("@Recruitmentfamily_name", OleDbType.VarWChar, 100, "Recruitmentfamily_name"))
        cmdTmpInsert.Parameters.Add(New OleDbParameter("@Recruitmentfamily_gender", OleDbType.VarWChar, 40, "Recruitmentfamily_gender"))
        cmdTmpInsert.Parameters.Add(New OleDbParameter("@Recruitmentfamily_job", OleDbType.VarWChar, 100, "Recruitmentfamily_job"))
        ' CStr on a DBNull parent id throws InvalidCastException here, outside the Try, so that
        ' error reaches the caller unwrapped.
        cmdTmpInsert.Parameters("@Recruitment_id").Value = CStr(Recruitment_id)

        'Deklarasi command update item transaksi
        cmdTmpUpdate = New OleDbCommand("empMstRecruitmentfamily_Update", dbConn)
        cmdTmpUpdate.CommandType = CommandType.StoredProcedure
        cmdTmpUpdate.Parameters.Add(New OleDbParameter("@Recruitment_id", OleDbType.VarWChar, 100))
        cmdTmpUpdate.Parameters.Add(New OleDbParameter("@Recruitmentfamily_id", OleDbType.VarWChar, 100, "Recruitmentfamily_id"))
        cmdTmpUpdate.Parameters.Add(New OleDbParameter("@Recruitmentfamily_type", OleDbType.VarWChar, 40, "Recruitmentfamily_type"))
        cmdTmpUpdate.Parameters.Add(New OleDbParameter("@Recruitmentfamily_name", OleDbType.VarWChar, 100, "Recruitmentfamily_name"))
        cmdTmpUpdate.Parameters.Add(New OleDbParameter("@Recruitmentfamily_gender", OleDbType.VarWChar, 40, "Recruitmentfamily_gender"))
        cmdTmpUpdate.Parameters.Add(New OleDbParameter("@Recruitmentfamily_job", OleDbType.VarWChar, 100, "Recruitmentfamily_job"))
        cmdTmpUpdate.Parameters("@Recruitment_id").Value = CStr(Recruitment_id)

        'Deklarasi command delete item transaksi
        cmdTmpDelete = New OleDbCommand("empMstRecruitmentfamily_Delete", dbConn)
        cmdTmpDelete.CommandType = CommandType.StoredProcedure
        cmdTmpDelete.Parameters.Add(New OleDbParameter("@Recruitment_id", OleDbType.VarWChar, 100))
        cmdTmpDelete.Parameters.Add(New OleDbParameter("@Recruitmentfamily_id", OleDbType.VarWChar, 100, "Recruitmentfamily_id"))
        cmdTmpDelete.Parameters.Add(New OleDbParameter("@Recruitmentfamily_type", OleDbType.VarWChar, 40, "Recruitmentfamily_type"))
        cmdTmpDelete.Parameters.Add(New OleDbParameter("@Recruitmentfamily_name", OleDbType.VarWChar, 100, "Recruitmentfamily_name"))
        cmdTmpDelete.Parameters.Add(New OleDbParameter("@Recruitmentfamily_gender", OleDbType.VarWChar, 40, "Recruitmentfamily_gender"))
        cmdTmpDelete.Parameters.Add(New OleDbParameter("@Recruitmentfamily_job", OleDbType.VarWChar, 100, "Recruitmentfamily_job"))
        cmdTmpDelete.Parameters("@Recruitment_id").Value = CStr(Recruitment_id)

        'Binding command OleDbCommand ke Transaction database
        cmdTmpInsert.Transaction = dbTrans
        cmdTmpUpdate.Transaction = dbTrans
        cmdTmpDelete.Transaction = dbTrans

        'update transaksi ke database
        Dim daTmpUpdate As New OleDbDataAdapter
        daTmpUpdate.UpdateCommand = cmdTmpUpdate
        daTmpUpdate.InsertCommand = cmdTmpInsert
        daTmpUpdate.DeleteCommand = cmdTmpDelete

        Try
            ' Rows are sent one at a time in table order, and the first failure stops the batch.
            ' Rows already sent have had AcceptChanges applied, so a rollback by the caller leaves
            ' those rows marked Unchanged in objTbl even though the database reverts them. A null
            ' objTbl also lands in the generic handler below.
            daTmpUpdate.Update(objTbl)
        Catch oleDbE As OleDbException
            ' Only the message text is carried forward, prefixed with a label naming the method
            ' and table so the caller can tell which child save failed.
            Throw New Exception("Error Saving Data at Me.uiMstRecruitment_SaveFamily(tbl_MstRecruitmentfamily_Changes)" & vbCrLf & _
                                "OLE DB Error: " & oleDbE.Message)
        Catch e As Exception
            Throw New Exception("Error Saving Data at Me.uiMstRecruitment_SaveFamily(tbl_MstRecruitmentfamily_Changes)" & vbCrLf & _
                                e.Message)
        End Try

        Return True
    End Function
    ''' <summary>
    ''' Uses the same adapter pattern as the family save for work-experience rows. Its id parameter
    ''' is limited to 20 characters, the start and end periods go as DBTimeStamp and the last salary
    ''' goes as Decimal. A DBNull in any of these columns is passed to the procedure as a database
    ''' null.
    ''' </summary>
    Private Function uiMstRecruitment_SaveWorkExp(ByRef dbConn As OleDbConnection, ByRef dbTrans As OleDbTransaction, ByRef Recruitment_id As Object, ByVal objTbl As DataTable, ByVal MasterDataState As DataRowState) As Boolean

        Dim cmdTmpInsert As OleDbCommand
        Dim cmdTmpUpdate As OleDbCommand
        Dim cmdTmpDelete As OleDbCommand

        'Deklarasi command insert item transaksi
        cmdTmpInsert = New OleDbCommand("empMstRecruitmentworkexp_Insert", dbConn)
        cmdTmpInsert.CommandType = CommandType.StoredProcedure
        cmdTmpInsert.Parameters.Add(New OleDbParameter("@Recruitment_id", OleDbType.VarWChar, 100))
        cmdTmpInsert.Parameters.Add(New OleDbParameter("@Recruitmentworkexp_id", OleDbType.VarWChar, 20, "Recruitmentworkexp_id"))
        cmdTmpInsert.Parameters.Add(New OleDbParameter("@Recruitmentworkexp_company", OleDbType.VarWChar, 100, "Recruitmentworkexp_company"))
        ' DBTimeStamp carries the full DateTime value of the column, including the time part, to
        ' the procedure.
        cmdTmpInsert.Parameters.Add(New OleDbParameter("@Recruitmentworkexp_startperiod", OleDbType.DBTimeStamp, 8, "Recruitmentworkexp_startperiod"))
        cmdTmpInsert.Parameters.Add(New OleDbParameter("@Recruitmentworkexp_endperiod", OleDbType.DBTimeStamp, 8, "Recruitmentworkexp_endperiod"))
        cmdTmpInsert.Parameters.Add(New OleDbParameter("@Recruitmentworkexp_lastposition", OleDbType.VarWChar, 200, "Recruitmentworkexp_lastposition"))
        cmdTmpInsert.Parameters.Add(New OleDbParameter("@Recruitmentworkexp_lastsalary", OleDbType.Decimal, 18, "Recruitmentworkexp_lastsalary"))
        cmdTmpInsert.Parameters("@Recruitment_id").Value = CStr(Recruitment_id)

        'Deklarasi command update item transaksi
        cmdTmpUpdate = New OleDbCommand("empMstRecruitmentworkexp_Update", dbConn)
        cmdTmpUpdate.CommandType = CommandType.StoredProcedure
        cmdTmpUpdate.Parameters.Add(New OleDbParameter("@Recruitment_id", OleDbType.VarWChar, 100))
        cmdTmpUpdate.Parameters.Add(New OleDbParameter("@Recruitmentworkexp_id", OleDbType.VarWChar, 20, "Recruitmentworkexp_id"))
        cmdTmpUpdate.Parameters.Add(New OleDbParameter("@Recruitmentworkexp_company", OleDbType.VarWChar, 100, "Recruitmentworkexp_company"))
        cmdTmpUpdate.Parameters.Add(New OleDbParameter("@Recruitmentworkexp_startperiod", OleDbType.DBTimeStamp, 8, "Recruitmentworkexp_startperiod"))
        cmdTmpUpdate.Parameters.Add(New OleDbParameter("@Recruitmentworkexp_endperiod", OleDbType.DBTimeStamp, 8, "Recruitmentworkexp_endperiod"))
        cmdTmpUpdate.Parameters.Add(New OleDbParameter("@Recruitmentworkexp_lastposition", OleDbType.VarWChar, 200, "Recruitmentworkexp_lastposition"))
        cmdTmpUpdate.Parameters.Add(New OleDbParameter("@Recruitmentworkexp_lastsalary", OleDbType.Decimal, 18, "Recruitmentworkexp_lastsalary"))
        ' As in the other save methods, the parent id is fixed per command and is not read from
        ' the rows.
        cmdTmpUpdate.Parameters("@Recruitment_id").Value = CStr(Recruitment_id)
        'Deklarasi command delete item transaksi
        cmdTmpDelete = New OleDbCommand("empMstRecruitmentworkexp_Delete", dbConn)
        cmdTmpDelete.CommandType = CommandType.StoredProcedure
        cmdTmpDelete.Parameters.Add(New OleDbParameter("@Recruitment_id", OleDbType.VarWChar, 100))
        cmdTmpDelete.Parameters.Add(New OleDbParameter("@Recruitmentworkexp_id", OleDbType.VarWChar, 20, "Recruitmentworkexp_id"))
        cmdTmpDelete.Parameters.Add(New OleDbParameter("@Recruitmentworkexp_company", OleDbType.VarWChar, 100, "Recruitmentworkexp_company"))
        cmdTmpDelete.Parameters.Add(New OleDbParameter("@Recruitmentworkexp_startperiod", OleDbType.DBTimeStamp, 8, "Recruitmentworkexp_startperiod"))
        cmdTmpDelete.Parameters.Add(New OleDbParameter("@Recruitmentworkexp_endperiod", OleDbType.DBTimeStamp, 8, "Recruitmentworkexp_endperiod"))
        cmdTmpDelete.Parameters.Add(New OleDbParameter("@Recruitmentworkexp_lastposition", OleDbType.VarWChar, 200, "Recruitmentworkexp_lastposition"))
        cmdTmpDelete.Parameters.Add(New OleDbParameter("@Recruitmentworkexp_lastsalary", OleDbType.Decimal, 18, "Recruitmentworkexp_lastsalary"))
        cmdTmpDelete.Parameters("@Recruitment_id").Value = CStr(Recruitment_id)

        'Binding command OleDbCommand ke Transaction database
        cmdTmpInsert.Transaction = dbTrans
        cmdTmpUpdate.Transaction = dbTrans
        cmdTmpDelete.Transaction = dbTrans

        'update transaksi ke database
        Dim daTmpUpdate As New OleDbDataAdapter
        daTmpUpdate.UpdateCommand = cmdTmpUpdate

        daTmpUpdate.InsertCommand = cmdTmpInsert
        daTmpUpdate.DeleteCommand = cmdTmpDelete

        Try
            ' The work-experience rows use the same failure rules as the family save: processing
            ' stops at the first failing row, and earlier rows are already accepted locally.
            daTmpUpdate.Update(objTbl)
        Catch oleDbE As OleDbException
            Throw New Exception("Error Saving Data at Me.uiMstRecruitment_SaveDetil(tbl_MstRecruitmentworkexp_Changes)" & vbCrLf & _
                                "OLE DB Error: " & oleDbE.Message)
        Catch e As Exception
            Throw New Exception("Error Saving Data at Me.uiMstRecruitment_SaveDetil(tbl_MstRecruitmentworkexp_Changes)" & vbCrLf & _
                               e.Message)
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Uses the same adapter pattern for relation rows. Address allows up to 400 characters, and
    ''' the two phone columns are mapped as separate parameters.
    ''' </summary>
    Private Function uiMstRecruitment_SaveRelation(ByRef dbConn As OleDbConnection, ByRef dbTrans As OleDbTransaction, ByRef Recruitment_id As Object, ByVal objTbl As DataTable, ByVal MasterDataState As DataRowState) As Boolean

        Dim cmdTmpInsert As OleDbCommand
        Dim cmdTmpUpdate As OleDbCommand
        Dim cmdTmpDelete As OleDbCommand

        'Deklarasi command insert item transaksi
        cmdTmpInsert = New OleDbCommand("empMstRecruitmentrelation_Insert", dbConn)
        cmdTmpInsert.CommandType = CommandType.StoredProcedure
        cmdTmpInsert.Parameters.Add(New OleDbParameter("@Recruitment_id", OleDbType.VarWChar, 100))
        cmdTmpInsert.Parameters.Add(New OleDbParameter("@Recruitmentrelation_id", OleDbType.VarWChar, 100, "Recruitmentrelation_id"))
        cmdTmpInsert.Parameters.Add(New OleDbParameter("@Recruitmentrelation_name", OleDbType.VarWChar, 100, "Recruitmentrelation_name"))
        cmdTmpInsert.Parameters.Add(New OleDbParameter("@Recruitmentrelation_relation", OleDbType.VarWChar, 100, "Recruitmentrelation_relation"))
        cmdTmpInsert.Parameters.Add(New OleDbParameter("@Recruitmentrelation_address", OleDbType.VarWChar, 400, "Recruitmentrelation_address"))
        cmdTmpInsert.Parameters.Add(New OleDbParameter("@Recruitmentrelation_phone", OleDbType.VarWChar, 100, "Recruitmentrelation_phone"))
        cmdTmpInsert.Parameters.Add(New OleDbParameter("@Recruitmentrelation_phonenumber", OleDbType.VarWChar, 100, "Recruitmentrelation_phonenumber"))

        ' The insert gets the same fixed parent id as the update and delete commands below it.
        cmdTmpInsert.Parameters("@Recruitment_id").Value = CStr(Recruitment_id)

        'Deklarasi command update item transaksi
        cmdTmpUpdate = New OleDbCommand("empMstRecruitmentrelation_Update", dbConn)
        cmdTmpUpdate.CommandType = CommandType.StoredProcedure
        cmdTmpUpdate.Parameters.Add(New OleDbParameter("@Recruitment_id", OleDbType.VarWChar, 100))
        cmdTmpUpdate.Parameters.Add(New OleDbParameter("@Recruitmentrelation_id", OleDbType.VarWChar, 100, "Recruitmentrelation_id"))
        cmdTmpUpdate.Parameters.Add(New OleDbParameter("@Recruitmentrelation_name", OleDbType.VarWChar, 100, "Recruitmentrelation_name"))
        cmdTmpUpdate.Parameters.Add(New OleDbParameter("@Recruitmentrelation_relation", OleDbType.VarWChar, 100, "Recruitmentrelation_relation"))
        cmdTmpUpdate.Parameters.Add(New OleDbParameter("@Recruitmentrelation_address", OleDbType.VarWChar, 400, "Recruitmentrelation_address"))
        cmdTmpUpdate.Parameters.Add(New OleDbParameter("@Recruitmentrelation_phone", OleDbType.VarWChar, 100, "Recruitmentrelation_phone"))
        cmdTmpUpdate.Parameters.Add(New OleDbParameter("@Recruitmentrelation_phonenumber", OleDbType.VarWChar, 100, "Recruitmentrelation_phonenumber"))
        cmdTmpUpdate.Parameters("@Recruitment_id").Value = CStr(Recruitment_id)

        'Deklarasi command delete item transaksi
        cmdTmpDelete = New OleDbCommand("empMstRecruitmentrelation_Delete", dbConn)
        cmdTmpDelete.CommandType = CommandType.StoredProcedure
        cmdTmpDelete.Parameters.Add(New OleDbParameter("@Recruitment_id", OleDbType.VarWChar, 100))
        cmdTmpDelete.Parameters.Add(New OleDbParameter("@Recruitmentrelation_id", OleDbType.VarWChar, 100, "Recruitmentrelation_id"))
        cmdTmpDelete.Parameters.Add(New OleDbParameter("@Recruitmentrelation_name", OleDbType.VarWChar, 100, "Recruitmentrelation_name"))
        cmdTmpDelete.Parameters.Add(New OleDbParameter("@Recruitmentrelation_relation", OleDbType.VarWChar, 100, "Recruitmentrelation_relation"))
        cmdTmpDelete.Parameters.Add(New OleDbParameter("@Recruitmentrelation_address", OleDbType.VarWChar, 400, "Recruitmentrelation_address"))
        cmdTmpDelete.Parameters.Add(New OleDbParameter("@Recruitmentrelation_phone", OleDbType.VarWChar, 100, "Recruitmentrelation_phone"))
        cmdTmpDelete.Parameters.Add(New OleDbParameter("@Recruitmentrelation_phonenumber", OleDbType.VarWChar, 100, "Recruitmentrelation_phonenumber"))
        cmdTmpDelete.Parameters("@Recruitment_id").Value = CStr(Recruitment_id)

        'Binding command OleDbCommand ke Transaction database
        cmdTmpInsert.Transaction = dbTrans
        cmdTmpUpdate.Transaction = dbTrans
        cmdTmpDelete.Transaction = dbTrans

        'update transaksi ke database
        Dim daTmpUpdate As New OleDbDataAdapter
        daTmpUpdate.UpdateCommand = cmdTmpUpdate
        daTmpUpdate.InsertCommand = cmdTmpInsert
        daTmpUpdate.DeleteCommand = cmdTmpDelete

        Try
            ' The relation rows follow the same rule: if one fails, rows already sent stay written
            ' inside the transaction until the caller commits or rolls back.
            daTmpUpdate.Update(objTbl)
        Catch oleDbE As OleDbException
            Throw New Exception("Error Saving Data at Me.uiMstRecruitment_SaveDetil(tbl_MstRecruitmentrelation_Changes)" & vbCrLf & _
                                "OLE DB Error: " & oleDbE.Message)
        Catch e As Exception
            Throw New Exception("Error Saving Data at Me.uiMstRecruitment_SaveDetil(tbl_MstRecruitmentrelation_Changes)" & vbCrLf & _
                                e.Message)
        End Try

        Return True
    End Function

#End Region

#Region " uiMstRecruitment Operational Function, Sub and Method "

#Region "Print in Code"
    Private Function uiMstRecruitment_Print() As Boolean
        Dim ret As Boolean
        Return ret
    End Function

#End Region

#Region "Delete in code"
    ''' <summary>
    ''' Runs the whole delete flow for the grid's current record. It raises FormBeforeDelete, asks
    ''' the user to confirm and deletes, then raises FormAfterDelete. FormAfterDelete is raised even
    ''' when no row is selected or the user answers No.
    ''' </summary>
    Private Function uiMstRecruitment_Delete() As Boolean
        Dim myResut As String = ""
        Dim myEmpty As New Object

        Cursor = Cursors.WaitCursor

        RaiseEvent FormBeforeDelete(myEmpty) ' Condition before delete that cause not delete

        ' The wait cursor is set again after the FormBeforeDelete handlers have run, before the
        ' confirmation dialog appears.
        Cursor = Cursors.WaitCursor
        ' With no current row, nothing is deleted, and the flow goes straight to the after-delete
        ' event.
        If Not DgvMstRecruitment.CurrentRow Is Nothing Then
            ' The DialogResult is stored as text and compared with vbYes below. The match succeeds
            ' only for the Yes button.
            myResut = MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If myResut = vbYes Then
                ' DeleteRow shows its own errors and does not rethrow. It returns True once the
                ' web service delete succeeds, and only then are the detail rows cleared.
                If uiMstRecruitment_DeleteRow(DgvMstRecruitment.CurrentRow.Index) Then
                    uiMstRecruitment_RowDetilDelete()
                End If
            End If
        End If

        RaiseEvent FormAfterDelete(myEmpty) ' Condition after deleted

        Cursor = Cursors.Arrow
    End Function
    ''' <summary>
    ''' Deletes one master record through wsDataset using the id from the given grid row, then
    ''' updates the local view. The return value is set to True right after the web-service call
    ''' succeeds. A later failure while moving the selection or removing the local row still shows
    ''' its message but returns True. If the web-service call throws, the local table is left
    ''' untouched and the function returns False.
    ''' </summary>
    Private Function uiMstRecruitment_DeleteRow(ByVal rowIndex As Integer) As Boolean
        ' The grid index must match the position in tbl_MstRecruitment.DefaultView, because the
        ' same index is used below to find the DataRow to remove. A DBNull id throws here, outside
        ' the Try.
        Dim myRecruitment_id As String = DgvMstRecruitment.Rows(rowIndex).Cells("Recruitment_id").Value
        Dim myIndex As Integer

        Try
            wsDataset.uiMstRecruitment_DeleteRow(myRecruitment_id)
            uiMstRecruitment_DeleteRow = True

            ' When other rows remain, a neighbouring record is opened so the detail area never
            ' shows the removed one.
            If DgvMstRecruitment.Rows.Count > 1 Then
                ' For the first row, row 1 is opened before row 0 is removed, and the opened
                ' record then moves up to index 0.
                If rowIndex = 0 Then
                    myIndex = rowIndex + 1
                    uiMstRecruitment_OpenRow(myIndex)
                    tbl_MstRecruitment.Rows.Remove(tbl_MstRecruitment.DefaultView(rowIndex).Row)
                ElseIf rowIndex = DgvMstRecruitment.Rows.Count - 1 Then
                    myIndex = rowIndex - 1
                    uiMstRecruitment_OpenRow(myIndex)
                    tbl_MstRecruitment.Rows.Remove(tbl_MstRecruitment.DefaultView(rowIndex).Row)
                Else
                    tbl_MstRecruitment.Rows.Remove(tbl_MstRecruitment.DefaultView(rowIndex).Row)
                    uiMstRecruitment_OpenRow(rowIndex)
                End If
            Else
                ' The deleted row was the only one, so there is no neighbour to open. The temp
                ' table is cleared instead so no stale record remains displayed.
                tbl_MstRecruitment_Temp.Clear()
                tbl_MstRecruitment.Rows.Remove(tbl_MstRecruitment.DefaultView(rowIndex).Row)
            End If

        Catch OleDBe As OleDbException
            MessageBox.Show(OleDBe.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch e As Exception
            MessageBox.Show(e.Message)
        Finally

        End Try
    End Function
#End Region

#End Region
End Class
