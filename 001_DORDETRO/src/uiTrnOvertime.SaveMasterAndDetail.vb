' Saves the employee master rows and their overtime detail rows for the overtime screen through
' OLE DB stored procedures, and handles the delete command for the employee grid. The master save
' writes added and modified employee rows inside a transaction the caller supplies. It then hands
' the first row's employee_id back by reference and reloads the form's tbl_MstEmployee_Temp cache
' from the saved table. The detail save takes an employee_id, copies it into its fingerprint-ID
' parameter, and pushes modified overtime rows through the update procedure on the same
' transaction. Neither save commits or rolls back that transaction.
Imports System.Data.OleDb
Partial Public Class uiTrnOvertime
    Inherits DORDETRO.uiBase

#Region "Save Method"
    ''' <summary>
    ''' Writes the employee table through a data adapter that holds only an insert and an update
    ''' command. The adapter sends each added row to the insert procedure and each modified row to
    ''' the update procedure, and skips unchanged rows. No delete command is assigned, so the table
    ''' should hold only added, modified or unchanged rows. Every failure is rethrown, so when the
    ''' function returns, the result is always True.
    ''' </summary>
    Private Function uiTrnOvertime_SaveMaster(ByRef dbConn As OleDbConnection, _
                                          ByRef dbTrans As OleDbTransaction, _
                                          ByRef employee_id As Object, _
                                          ByVal objTbl As DataTable, _
                                          ByVal MasterDataState As DataRowState) As Boolean

        'Declaration for Insert
        Dim Insert As New OleDbCommand("absMstEmployee_Insert", dbConn)

        'Declaration for Update
        Dim Update As New OleDbCommand("absMstEmployee_Update", dbConn)

        'Set The CommandType to StoredProcedure
        Insert.CommandType = CommandType.StoredProcedure
        ' With CommandType.StoredProcedure the OLE DB provider runs each command as a procedure
        ' call with one placeholder per parameter added below.
        Update.CommandType = CommandType.StoredProcedure

        'Insert Parameter

        Insert.Parameters.Add(New OleDbParameter("@employee_id", OleDbType.VarWChar, 100, "employee_id"))
        ' OLE DB binds parameters by position, so the order of these Add calls, not their names,
        ' must match the procedure's parameter list. Each last argument is a source column, which
        ' tells the adapter which DataTable column supplies the value for every row it sends.
        Insert.Parameters.Add(New OleDbParameter("@employee_name", OleDbType.VarWChar, 50, "employee_name"))
        Insert.Parameters.Add(New OleDbParameter("@employee_personalid", OleDbType.VarWChar, 50, "employee_personalid"))
        ' Date columns go out as DBTimeStamp with size 8, so the value carries both date and time.
        Insert.Parameters.Add(New OleDbParameter("@employee_entrydate", OleDbType.DBTimeStamp, 8, "employee_entrydate"))
        Insert.Parameters.Add(New OleDbParameter("@employee_outdate", OleDbType.DBTimeStamp, 8, "employee_outdate"))
        Insert.Parameters.Add(New OleDbParameter("@employee_placeofbirthid", OleDbType.VarWChar, 100, "employee_placeofbirthid"))
        Insert.Parameters.Add(New OleDbParameter("@employee_dateofbirth", OleDbType.DBTimeStamp, 8, "employee_dateofbirth"))
        Insert.Parameters.Add(New OleDbParameter("@employee_gender", OleDbType.VarWChar, 15, "employee_gender"))
        Insert.Parameters.Add(New OleDbParameter("@employee_religion", OleDbType.VarWChar, 25, "employee_religion"))
        Insert.Parameters.Add(New OleDbParameter("@employee_maritalstatus", OleDbType.VarWChar, 25, "employee_maritalstatus"))
        Insert.Parameters.Add(New OleDbParameter("@employee_bloodtype", OleDbType.VarWChar, 5, "employee_bloodtype"))
        Insert.Parameters.Add(New OleDbParameter("@employee_citizenship", OleDbType.VarWChar, 50, "employee_citizenship"))
        ' This overload sets precision 18 and scale 2, which allows up to 16 integer digits and
        ' two decimals, for example 170.50. DataRowVersion.Current sends the edited value rather
        ' than the value originally loaded.
        Insert.Parameters.Add(New OleDbParameter("@employee_height", OleDbType.[Decimal], 9, ParameterDirection.Input, False, 18, 2, "employee_height", DataRowVersion.Current, Nothing))
        Insert.Parameters.Add(New OleDbParameter("@employee_weight", OleDbType.[Decimal], 9, ParameterDirection.Input, False, 18, 2, "employee_weight", DataRowVersion.Current, Nothing))
        Insert.Parameters.Add(New OleDbParameter("@employee_jamsostek", OleDbType.VarWChar, 15, "employee_jamsostek"))
        Insert.Parameters.Add(New OleDbParameter("@employee_fingerid", OleDbType.VarWChar, 40, "employee_fingerid"))
        Insert.Parameters.Add(New OleDbParameter("@employee_idno", OleDbType.VarWChar, 60, "employee_idno"))
        Insert.Parameters.Add(New OleDbParameter("@employee_address1", OleDbType.VarWChar, 400, "employee_address1"))
        Insert.Parameters.Add(New OleDbParameter("@employee_address2", OleDbType.VarWChar, 400, "employee_address2"))
        Insert.Parameters.Add(New OleDbParameter("@employee_notelp1", OleDbType.VarWChar, 40, "employee_notelp1"))
        Insert.Parameters.Add(New OleDbParameter("@employee_notelp2", OleDbType.VarWChar, 40, "employee_notelp2"))
        Insert.Parameters.Add(New OleDbParameter("@employee_npwp", OleDbType.VarWChar, 15, "employee_npwp"))
        Insert.Parameters.Add(New OleDbParameter("@division_id", OleDbType.VarWChar, 100, "division_id"))
        Insert.Parameters.Add(New OleDbParameter("@department_id", OleDbType.VarWChar, 100, "department_id"))
        Insert.Parameters.Add(New OleDbParameter("@unit_id", OleDbType.VarWChar, 100, "unit_id"))
        Insert.Parameters.Add(New OleDbParameter("@grade_id", OleDbType.VarWChar, 100, "grade_id"))
        Insert.Parameters.Add(New OleDbParameter("@race_id", OleDbType.VarWChar, 100, "race_id"))
        Insert.Parameters.Add(New OleDbParameter("@employee_photo", OleDbType.VarWChar, 200, "employee_photo"))
        Insert.Parameters.Add(New OleDbParameter("@position_id", OleDbType.VarWChar, 100, "position_id"))
        ' The deleted flag goes out as a one-byte Boolean, so the row's True or False value is
        ' passed straight through.
        Insert.Parameters.Add(New OleDbParameter("@employee_deleted", OleDbType.Boolean, 1, "employee_deleted"))
        Insert.Parameters.Add(New OleDbParameter("@employeetype_id", OleDbType.VarWChar, 100, "employeetype_id"))
        Insert.Parameters.Add(New OleDbParameter("@employeetypedetail_id", OleDbType.VarWChar, 100, "employeetypedetail_id"))
        Insert.Parameters.Add(New OleDbParameter("@ptkp_id", OleDbType.VarWChar, 100, "ptkp_id"))
        Insert.Parameters.Add(New OleDbParameter("@office_id", OleDbType.VarWChar, 100, "office_id"))
        Insert.Parameters.Add(New OleDbParameter("@company_id", OleDbType.VarWChar, 20, "company_id"))
        ' The flag is sent as a four-byte Integer, not as a Boolean like the deleted flag above.
        Insert.Parameters.Add(New OleDbParameter("@employee_jamsostekflag", OleDbType.Integer, 4, "employee_jamsostekflag"))
        Insert.Parameters.Add(New OleDbParameter("@employee_createdate", OleDbType.DBTimeStamp, 8, "employee_createdate"))
        Insert.Parameters.Add(New OleDbParameter("@employee_modifyby", OleDbType.VarWChar, 40, "employee_modifyby"))
        Insert.Parameters.Add(New OleDbParameter("@employee_modifydate", OleDbType.DBTimeStamp, 8, "employee_modifydate"))
        Insert.Parameters.Add(New OleDbParameter("@employee_createby", OleDbType.VarWChar, 40, "employee_createby"))

        'Update Parameter

        Update.Parameters.Add(New OleDbParameter("@employee_id", OleDbType.VarWChar, 100, "employee_id"))
        Update.Parameters.Add(New OleDbParameter("@employee_name", OleDbType.VarWChar, 50, "employee_name"))
        Update.Parameters.Add(New OleDbParameter("@employee_personalid", OleDbType.VarWChar, 50, "employee_personalid"))
        Update.Parameters.Add(New OleDbParameter("@employee_entrydate", OleDbType.DBTimeStamp, 8, "employee_entrydate"))
        Update.Parameters.Add(New OleDbParameter("@employee_outdate", OleDbType.DBTimeStamp, 8, "employee_outdate"))
        Update.Parameters.Add(New OleDbParameter("@employee_placeofbirthid", OleDbType.VarWChar, 100, "employee_placeofbirthid"))
        Update.Parameters.Add(New OleDbParameter("@employee_dateofbirth", OleDbType.DBTimeStamp, 8, "employee_dateofbirth"))
        Update.Parameters.Add(New OleDbParameter("@employee_gender", OleDbType.VarWChar, 15, "employee_gender"))
        Update.Parameters.Add(New OleDbParameter("@employee_religion", OleDbType.VarWChar, 25, "employee_religion"))
        Update.Parameters.Add(New OleDbParameter("@employee_maritalstatus", OleDbType.VarWChar, 25, "employee_maritalstatus"))
        Update.Parameters.Add(New OleDbParameter("@employee_bloodtype", OleDbType.VarWChar, 5, "employee_bloodtype"))
        Update.Parameters.Add(New OleDbParameter("@employee_citizenship", OleDbType.VarWChar, 50, "employee_citizenship"))
        Update.Parameters.Add(New OleDbParameter("@employee_height", OleDbType.[Decimal], 9, ParameterDirection.Input, False, 18, 2, "employee_height", DataRowVersion.Current, Nothing))
        Update.Parameters.Add(New OleDbParameter("@employee_weight", OleDbType.[Decimal], 9, ParameterDirection.Input, False, 18, 2, "employee_weight", DataRowVersion.Current, Nothing))
        Update.Parameters.Add(New OleDbParameter("@employee_jamsostek", OleDbType.VarWChar, 15, "employee_jamsostek"))
        Update.Parameters.Add(New OleDbParameter("@employee_fingerid", OleDbType.VarWChar, 40, "employee_fingerid"))
        Update.Parameters.Add(New OleDbParameter("@employee_idno", OleDbType.VarWChar, 60, "employee_idno"))
        Update.Parameters.Add(New OleDbParameter("@employee_address1", OleDbType.VarWChar, 400, "employee_address1"))
        Update.Parameters.Add(New OleDbParameter("@employee_address2", OleDbType.VarWChar, 400, "employee_address2"))
        Update.Parameters.Add(New OleDbParameter("@employee_notelp1", OleDbType.VarWChar, 40, "employee_notelp1"))
        Update.Parameters.Add(New OleDbParameter("@employee_notelp2", OleDbType.VarWChar, 40, "employee_notelp2"))
        Update.Parameters.Add(New OleDbParameter("@employee_npwp", OleDbType.VarWChar, 15, "employee_npwp"))
        Update.Parameters.Add(New OleDbParameter("@division_id", OleDbType.VarWChar, 100, "division_id"))
        Update.Parameters.Add(New OleDbParameter("@department_id", OleDbType.VarWChar, 100, "department_id"))
        Update.Parameters.Add(New OleDbParameter("@unit_id", OleDbType.VarWChar, 100, "unit_id"))
        Update.Parameters.Add(New OleDbParameter("@grade_id", OleDbType.VarWChar, 100, "grade_id"))
        Update.Parameters.Add(New OleDbParameter("@race_id", OleDbType.VarWChar, 100, "race_id"))
        Update.Parameters.Add(New OleDbParameter("@employee_photo", OleDbType.VarWChar, 200, "employee_photo"))
        Update.Parameters.Add(New OleDbParameter("@position_id", OleDbType.VarWChar, 100, "position_id"))
        Update.Parameters.Add(New OleDbParameter("@employee_deleted", OleDbType.Boolean, 1, "employee_deleted"))
        Update.Parameters.Add(New OleDbParameter("@employeetype_id", OleDbType.VarWChar, 100, "employeetype_id"))
        Update.Parameters.Add(New OleDbParameter("@employeetypedetail_id", OleDbType.VarWChar, 100, "employeetypedetail_id"))
        Update.Parameters.Add(New OleDbParameter("@ptkp_id", OleDbType.VarWChar, 100, "ptkp_id"))
        Update.Parameters.Add(New OleDbParameter("@office_id", OleDbType.VarWChar, 100, "office_id"))
        Update.Parameters.Add(New OleDbParameter("@company_id", OleDbType.VarWChar, 20, "company_id"))
        Update.Parameters.Add(New OleDbParameter("@employee_jamsostekflag", OleDbType.Integer, 4, "employee_jamsostekflag"))
        Update.Parameters.Add(New OleDbParameter("@employee_createdate", OleDbType.DBTimeStamp, 8, "employee_createdate"))
        Update.Parameters.Add(New OleDbParameter("@employee_modifyby", OleDbType.VarWChar, 40, "employee_modifyby"))
        Update.Parameters.Add(New OleDbParameter("@employee_modifydate", OleDbType.DBTimeStamp, 8, "employee_modifydate"))
        Update.Parameters.Add(New OleDbParameter("@employee_createby", OleDbType.VarWChar, 40, "employee_createby"))


        'set the transaction
        Insert.Transaction = dbTrans
        ' Both commands join the caller's transaction. OLE DB refuses to run a command on a
        ' connection that has a pending transaction unless the command's Transaction property is
        ' set to that transaction.
        Update.Transaction = dbTrans

        'OleDbDataAdapter
        Dim DbAdapter As New OleDbDataAdapter
        Dim dbRetval As Integer

        'Assign Update and Insert Command to Adapter
        DbAdapter.UpdateCommand = Update
        ' The adapter picks a command for each row by its RowState: Added rows use InsertCommand
        ' and Modified rows use UpdateCommand.
        DbAdapter.InsertCommand = Insert

        'Proses Update
        Try
            ' Update returns the number of rows affected. With the adapter's default settings,
            ' each row that succeeds has AcceptChanges called on it, so it is Unchanged
            ' afterwards.
            dbRetval = DbAdapter.Update(objTbl)

            ' The key comes from the first row only, and the ByRef parameter carries it back to
            ' the caller. For a table with one added row whose employee_id is E01, the caller
            ' receives E01. An empty table fails here with an index error, which the generic catch
            ' below rewraps.
            employee_id = objTbl.Rows(0)("employee_id")

            ' Clearing before the merge leaves the cache holding exactly the rows just saved, in
            ' their accepted state, instead of piling them onto earlier contents.
            tbl_MstEmployee_Temp.Clear()
            tbl_MstEmployee_Temp.Merge(objTbl)

        Catch oleDbEx As OleDbException
            ' Provider errors keep their own message behind an "OLE DB Error:" prefix, and the
            ' text names the method so the failing step can be found.
            Throw New Exception("Error Saving Data at Me.uiTrnOvertime_SaveMaster(tbl_MstEmployee_Temp_Changes)" & vbCrLf & _
                                "OLE DB Error: " & oleDbEx.Message)
        Catch ex As Exception
            ' Any other failure, including an empty table, gets the same location text followed by
            ' the original message.
            Throw New Exception("Error Saving Data at Me.uiTrnOvertime_SaveMaster(tbl_MstEmployee_Temp_Changes)" & vbCrLf & _
                                ex.Message)
        Finally
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Writes the overtime table through a data adapter that has only an update command. Only
    ''' modified rows can be sent; an added or deleted row reaching the adapter would raise an
    ''' error, which the catch blocks rewrap. The result is True whenever the function returns,
    ''' because every failure throws.
    ''' </summary>
    Private Function uiTrnOvertime_SaveDetil(ByRef dbConn As OleDbConnection, _
                                              ByRef dbTrans As OleDbTransaction, _
                                              ByRef employee_id As Object, _
                                              ByVal objTbl As DataTable, _
                                              ByVal MasterDataState As DataRowState) As Boolean

        'Declaration for Update
        Dim Update As New OleDbCommand("absAbsenceovertime_Update", dbConn)

        'Set The CommandType to StoredProcedure
        Update.CommandType = CommandType.StoredProcedure


        'Update Parameter

        Update.Parameters.Add(New OleDbParameter("@absenceovertime_id", OleDbType.VarWChar, 100, "absenceovertime_id"))
        ' As in the master save, these parameters bind by position, so their order must follow the
        ' parameter list of the overtime update procedure.
        Update.Parameters.Add(New OleDbParameter("@absence_id", OleDbType.VarWChar, 100, "absence_id"))
        Update.Parameters.Add(New OleDbParameter("@employee_fingerid", OleDbType.VarWChar, 100, "employee_fingerid"))
        ' The overtime date goes out as a DBTimeStamp, while the in and out times below are sent
        ' as text of up to 50 characters.
        Update.Parameters.Add(New OleDbParameter("@absenceovertime_date", OleDbType.DBTimeStamp, 8, "absenceovertime_date"))
        Update.Parameters.Add(New OleDbParameter("@absenceovertime_tin", OleDbType.VarWChar, 50, "absenceovertime_tin"))
        Update.Parameters.Add(New OleDbParameter("@absenceovertime_tout", OleDbType.VarWChar, 50, "absenceovertime_tout"))
        ' Both holiday and manual-entry flags are sent as one-byte Booleans taken from the row.
        Update.Parameters.Add(New OleDbParameter("@absenceovertime_isholiday", OleDbType.Boolean, 1, "absenceovertime_isholiday"))
        Update.Parameters.Add(New OleDbParameter("@absenceovertime_ismanual", OleDbType.Boolean, 1, "absenceovertime_ismanual"))
        ' Totals and durations use precision 18 and scale 4, so a value such as 2.7500 keeps four
        ' decimal places.
        Update.Parameters.Add(New OleDbParameter("@absenceovertime_totalovertime", OleDbType.[Decimal], 18, ParameterDirection.Input, False, 18, 4, "absenceovertime_totalovertime", DataRowVersion.Current, Nothing))
        Update.Parameters.Add(New OleDbParameter("@absenceovertime_durationovertime", OleDbType.[Decimal], 18, ParameterDirection.Input, False, 18, 4, "absenceovertime_durationovertime", DataRowVersion.Current, Nothing))


        Update.Parameters("@employee_fingerid").Value = CStr(employee_id)

        'set the transaction
        Update.Transaction = dbTrans

        'OleDbDataAdapter
        Dim DbAdapter As New OleDbDataAdapter
        Dim dbRetval As Integer

        'Assign Update Command to Adapter
        DbAdapter.UpdateCommand = Update

        'Proses Update
        Try
            ' Each modified overtime row runs the update procedure inside the same transaction as
            ' the master save.
            dbRetval = DbAdapter.Update(objTbl)

        Catch oleDbEx As OleDbException
            ' The error text names the detail method, which separates detail failures from master
            ' failures when both run in one save.
            Throw New Exception("Error Saving Data at Me.uiTrnOvertime_SaveDetil(tbl_Absenceovertime_Changes)" & vbCrLf & _
                                "OLE DB Error: " & oleDbEx.Message)
        Catch ex As Exception
            Throw New Exception("Error Saving Data at Me.uiTrnOvertime_SaveDetil(tbl_Absenceovertime_Changes)" & vbCrLf & _
                                ex.Message)
        Finally
        End Try

        Return True
    End Function

#End Region

#Region " Print and Delete Method "

    Private Function uiTrnOvertime_Print() As Boolean

    End Function

    ''' <summary>
    ''' Runs the delete command. It shows a wait cursor and raises FormBeforeDelete. If the grid has
    ''' a current row and the user confirms, it deletes that row. It then raises FormAfterDelete and
    ''' restores the arrow cursor. Both events fire even when no row is selected or the user
    ''' declines.
    ''' </summary>
    Private Function uiTrnOvertime_Delete() As Boolean
        Dim objRet As Object
        Dim sAns As String
        sAns = ""
        ' The same object instance is passed to both events, so before-delete and after-delete
        ' handlers can share state through it.
        objRet = New Object

        Me.Cursor = Cursors.WaitCursor

        RaiseEvent FormBeforeDelete(objRet)

        ' Setting the wait cursor again after the event keeps it in place even if a handler
        ' changed it.
        Me.Cursor = Cursors.WaitCursor
        ' Without a current row there is nothing to delete, so the prompt is skipped and the
        ' method goes straight to the after-delete event.
        If DgvMstEmployee.CurrentRow IsNot Nothing Then
            ' The prompt is captioned with mUiName, so it carries the screen's own name.
            sAns = MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            ' Only a Yes answer deletes. No leaves the data untouched but still raises the
            ' after-delete event.
            If sAns = vbYes Then
                ' Passes the grid's current row index to the row-delete routine, which carries out
                ' the removal.
                uiTrnOvertime_DeleteRow(DgvMstEmployee.CurrentRow.Index)
            End If
        End If

        RaiseEvent FormAfterDelete(objRet)

        ' The cursor returns to the arrow only after the after-delete handlers have run.
        Me.Cursor = Cursors.Arrow
    End Function

#End Region

End Class
