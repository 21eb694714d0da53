' Saves an employee master row and its training detail rows through OLE DB stored procedures
' inside a transaction the caller supplies, prints the employees selected in DgvMstEmployee, and
' deletes the grid's current row after a confirmation prompt. Saving happens in two calls. The
' master save hands the first row's employee_id back by reference, and the detail save stamps one
' employee_id value on every insert, update and delete it issues. Neither save commits or rolls
' back dbTrans, so the caller must end the transaction, including after the exceptions these
' methods rethrow. Option Strict Off allows the loose conversions used below, such as holding a
' DialogResult in a String.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.Drawing.Printing

Partial Public Class uiMstEmployeeabsen
	Inherits RALNETRO.uiBase

    '======================================================================================
    'SUB FORM
    '======================================================================================
    Private Function uiMstEmployeeTraining_SaveMaster(ByRef dbConn As OleDbConnection, ByRef dbTrans As OleDbTransaction, ByRef employee_id As Object, ByVal objTbl As DataTable, ByVal MasterDataState As DataRowState) As Boolean
        ' Both commands are built fresh on every call and bound to dbConn. The adapter below runs
        ' one of them per changed row, chosen by that row's RowState.
        Dim cmdInsert As OleDbCommand
        Dim cmdUpdate As OleDbCommand

        ' Prepare INSERT Statement
        cmdInsert = New OleDbCommand("empMstEmployee_Insert", dbConn)
        ' OLE DB passes stored-procedure arguments by position, not by the @ names, so this list
        ' must follow empMstEmployee_Insert's parameter order exactly. The fourth argument of each
        ' entry is the DataTable column whose current value the adapter copies in for each row.
        With cmdInsert
            .CommandType = CommandType.StoredProcedure
            .Parameters.Add(New OleDbParameter("@employee_id", OleDbType.VarWChar, 100, "employee_id"))
            .Parameters.Add(New OleDbParameter("@employee_name", OleDbType.VarWChar, 50, "employee_name"))
            .Parameters.Add(New OleDbParameter("@employee_personalid", OleDbType.VarWChar, 50, "employee_personalid"))
            .Parameters.Add(New OleDbParameter("@employee_entrydate", OleDbType.DBTimeStamp, 8, "employee_entrydate"))
            .Parameters.Add(New OleDbParameter("@employee_outdate", OleDbType.DBTimeStamp, 8, "employee_outdate"))
            .Parameters.Add(New OleDbParameter("@employee_placeofbirthid", OleDbType.VarWChar, 100, "employee_placeofbirthid"))
            .Parameters.Add(New OleDbParameter("@employee_dateofbirth", OleDbType.DBTimeStamp, 8, "employee_dateofbirth"))
            .Parameters.Add(New OleDbParameter("@employee_gender", OleDbType.VarWChar, 15, "employee_gender"))
            .Parameters.Add(New OleDbParameter("@employee_religion", OleDbType.VarWChar, 25, "employee_religion"))
            .Parameters.Add(New OleDbParameter("@employee_maritalstatus", OleDbType.VarWChar, 25, "employee_maritalstatus"))
            .Parameters.Add(New OleDbParameter("@employee_bloodtype", OleDbType.VarWChar, 5, "employee_bloodtype"))
            .Parameters.Add(New OleDbParameter("@employee_citizenship", OleDbType.VarWChar, 50, "employee_citizenship"))
            ' Precision 18 and scale 2 describe the decimal as sent. The remaining arguments
            ' (input direction, Current row version, no source-column null mapping) match what the
            ' shorter overloads use, so only the numeric shape differs from the other entries.
            .Parameters.Add(New OleDbParameter("@employee_height", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, "employee_height", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@employee_weight", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, "employee_weight", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@employee_jamsostek", OleDbType.VarWChar, 15, "employee_jamsostek"))
            .Parameters.Add(New OleDbParameter("@employee_address1", OleDbType.VarWChar, 400, "employee_address1"))
            .Parameters.Add(New OleDbParameter("@employee_address2", OleDbType.VarWChar, 400, "employee_address2"))
            .Parameters.Add(New OleDbParameter("@employee_notelp1", OleDbType.VarWChar, 40, "employee_notelp1"))
            .Parameters.Add(New OleDbParameter("@employee_notelp2", OleDbType.VarWChar, 40, "employee_notelp2"))
            .Parameters.Add(New OleDbParameter("@employee_npwp", OleDbType.VarWChar, 15, "employee_npwp"))
            .Parameters.Add(New OleDbParameter("@division_id", OleDbType.VarWChar, 100, "division_id"))
            .Parameters.Add(New OleDbParameter("@department_id", OleDbType.VarWChar, 100, "department_id"))
            .Parameters.Add(New OleDbParameter("@unit_id", OleDbType.VarWChar, 100, "unit_id"))
            .Parameters.Add(New OleDbParameter("@grade_id", OleDbType.VarWChar, 100, "grade_id"))
            .Parameters.Add(New OleDbParameter("@race_id", OleDbType.VarWChar, 100, "race_id"))
            .Parameters.Add(New OleDbParameter("@employee_photo", OleDbType.VarWChar, 50, "employee_photo"))
            .Parameters.Add(New OleDbParameter("@position_id", OleDbType.VarWChar, 100, "position_id"))
            .Parameters.Add(New OleDbParameter("@employee_deleted", OleDbType.Boolean, 1, "employee_deleted"))
            .Parameters.Add(New OleDbParameter("@employeetype_id", OleDbType.VarWChar, 100, "employeetype_id"))
            .Parameters.Add(New OleDbParameter("@employeetypedetail_id", OleDbType.VarWChar, 100, "employeetypedetail_id"))
            .Parameters.Add(New OleDbParameter("@ptkp_id", OleDbType.VarWChar, 100, "ptkp_id"))
            .Parameters.Add(New OleDbParameter("@office_id", OleDbType.VarWChar, 100, "office_id"))
            .Parameters.Add(New OleDbParameter("@company_id", OleDbType.VarWChar, 20, "company_id"))
            .Parameters.Add(New OleDbParameter("@employee_jamsostekflag", OleDbType.Integer, 4, "employee_jamsostekflag"))
            .Parameters.Add(New OleDbParameter("@employee_createdate", OleDbType.DBTimeStamp, 8, "employee_createdate"))
            .Parameters.Add(New OleDbParameter("@employee_modifyby", OleDbType.VarWChar, 40, "employee_modifyby"))
            .Parameters.Add(New OleDbParameter("@employee_modifydate", OleDbType.DBTimeStamp, 8, "employee_modifydate"))
            .Parameters.Add(New OleDbParameter("@employee_createby", OleDbType.VarWChar, 40, "employee_createby"))
        End With

        ' This list mirrors the insert list column for column. A column added to one procedure has
        ' to be added at the matching position here as well, or every later argument shifts by
        ' one.
        cmdUpdate = New OleDbCommand("empMstEmployee_Update", dbConn)
        With cmdUpdate
            .CommandType = CommandType.StoredProcedure
            .Parameters.Add(New OleDbParameter("@employee_id", OleDbType.VarWChar, 100, "employee_id"))
            .Parameters.Add(New OleDbParameter("@employee_name", OleDbType.VarWChar, 50, "employee_name"))
            .Parameters.Add(New OleDbParameter("@employee_personalid", OleDbType.VarWChar, 50, "employee_personalid"))
            .Parameters.Add(New OleDbParameter("@employee_entrydate", OleDbType.DBTimeStamp, 8, "employee_entrydate"))
            .Parameters.Add(New OleDbParameter("@employee_outdate", OleDbType.DBTimeStamp, 8, "employee_outdate"))
            .Parameters.Add(New OleDbParameter("@employee_placeofbirthid", OleDbType.VarWChar, 100, "employee_placeofbirthid"))
            .Parameters.Add(New OleDbParameter("@employee_dateofbirth", OleDbType.DBTimeStamp, 8, "employee_dateofbirth"))
            .Parameters.Add(New OleDbParameter("@employee_gender", OleDbType.VarWChar, 15, "employee_gender"))
            .Parameters.Add(New OleDbParameter("@employee_religion", OleDbType.VarWChar, 25, "employee_religion"))
            .Parameters.Add(New OleDbParameter("@employee_maritalstatus", OleDbType.VarWChar, 25, "employee_maritalstatus"))
            .Parameters.Add(New OleDbParameter("@employee_bloodtype", OleDbType.VarWChar, 5, "employee_bloodtype"))
            .Parameters.Add(New OleDbParameter("@employee_citizenship", OleDbType.VarWChar, 50, "employee_citizenship"))
            .Parameters.Add(New OleDbParameter("@employee_height", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, "employee_height", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@employee_weight", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, "employee_weight", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@employee_jamsostek", OleDbType.VarWChar, 15, "employee_jamsostek"))
            .Parameters.Add(New OleDbParameter("@employee_address1", OleDbType.VarWChar, 400, "employee_address1"))
            .Parameters.Add(New OleDbParameter("@employee_address2", OleDbType.VarWChar, 400, "employee_address2"))
            .Parameters.Add(New OleDbParameter("@employee_notelp1", OleDbType.VarWChar, 40, "employee_notelp1"))
            .Parameters.Add(New OleDbParameter("@employee_notelp2", OleDbType.VarWChar, 40, "employee_notelp2"))
            .Parameters.Add(New OleDbParameter("@employee_npwp", OleDbType.VarWChar, 15, "employee_npwp"))
            .Parameters.Add(New OleDbParameter("@division_id", OleDbType.VarWChar, 100, "division_id"))
            .Parameters.Add(New OleDbParameter("@department_id", OleDbType.VarWChar, 100, "department_id"))
            .Parameters.Add(New OleDbParameter("@unit_id", OleDbType.VarWChar, 100, "unit_id"))
            .Parameters.Add(New OleDbParameter("@grade_id", OleDbType.VarWChar, 100, "grade_id"))
            .Parameters.Add(New OleDbParameter("@race_id", OleDbType.VarWChar, 100, "race_id"))
            .Parameters.Add(New OleDbParameter("@employee_photo", OleDbType.VarWChar, 50, "employee_photo"))
            .Parameters.Add(New OleDbParameter("@position_id", OleDbType.VarWChar, 100, "position_id"))
            .Parameters.Add(New OleDbParameter("@employee_deleted", OleDbType.Boolean, 1, "employee_deleted"))
            .Parameters.Add(New OleDbParameter("@employeetype_id", OleDbType.VarWChar, 100, "employeetype_id"))
            .Parameters.Add(New OleDbParameter("@employeetypedetail_id", OleDbType.VarWChar, 100, "employeetypedetail_id"))
            .Parameters.Add(New OleDbParameter("@ptkp_id", OleDbType.VarWChar, 100, "ptkp_id"))
            .Parameters.Add(New OleDbParameter("@office_id", OleDbType.VarWChar, 100, "office_id"))
            .Parameters.Add(New OleDbParameter("@company_id", OleDbType.VarWChar, 20, "company_id"))
            .Parameters.Add(New OleDbParameter("@employee_jamsostekflag", OleDbType.Integer, 4, "employee_jamsostekflag"))
            .Parameters.Add(New OleDbParameter("@employee_createdate", OleDbType.DBTimeStamp, 8, "employee_createdate"))
            .Parameters.Add(New OleDbParameter("@employee_modifyby", OleDbType.VarWChar, 40, "employee_modifyby"))
            .Parameters.Add(New OleDbParameter("@employee_modifydate", OleDbType.DBTimeStamp, 8, "employee_modifydate"))
            .Parameters.Add(New OleDbParameter("@employee_createby", OleDbType.VarWChar, 40, "employee_createby"))
        End With

        ' Assign transaction object for a pending local transaction
        cmdInsert.Transaction = dbTrans
        ' A command run on a connection with a pending local transaction must carry that
        ' transaction, or OLE DB raises InvalidOperationException. Enlisting both commands also
        ' puts these writes inside the caller's commit or rollback.
        cmdUpdate.Transaction = dbTrans

        Dim objAdapter As New OleDbDataAdapter
        ' No DeleteCommand is assigned, so only Added and Modified rows can be saved here. A
        ' Deleted row in objTbl makes Update throw, and the generic Catch below rewraps that
        ' error.
        objAdapter.UpdateCommand = cmdUpdate
        objAdapter.InsertCommand = cmdInsert

        Try
            ' Update walks objTbl, running the insert or update procedure for each row according
            ' to its RowState and skipping Unchanged rows. By default it calls AcceptChanges on
            ' each row that succeeds, so the saved rows are Unchanged afterwards.
            objAdapter.Update(objTbl)

            ' Only row 0 supplies the key, so with several rows the caller receives the first
            ' row's id. An empty table throws IndexOutOfRangeException here, which is rewrapped
            ' below. If the insert procedure returns a row, the command's default UpdatedRowSource
            ' copies it into the DataRow before this read, so a server-assigned id would appear
            ' here.
            employee_id = objTbl.Rows(0).Item("employee_id")

            ' Clearing first leaves the temp table holding only this batch. Merge then copies in
            ' the rows just saved, which are already accepted.
            tbl_MstEmployee_Temp.Clear()
            tbl_MstEmployee_Temp.Merge(objTbl)

        Catch ex As OleDbException

            ' The original exception is kept as InnerException, so the provider's error list and
            ' stack stay reachable. Nothing is rolled back here.
            Throw New Exception("Error Saving Data at Me.uiMstEmployeeTraining_SaveMaster(tbl_MstEmployee_Changes)" & vbCrLf & "OLE DB Error: " & ex.Message, ex)

        Catch ex As Exception

            Throw New Exception("Error Saving Data at Me.uiMstEmployeeTraining_SaveMaster(tbl_MstEmployee_Changes)" & vbCrLf & ex.Message, ex)

        End Try

        ' Every failure leaves through an exception, so this method never returns False.
        Return True

    End Function
    ''' <summary>
    ''' Saves the training rows in objTbl for one employee. The employee_id argument is only read
    ''' here, despite being ByRef, and it replaces whatever employee column the rows themselves
    ''' hold.
    ''' </summary>
    Private Function uiMstAbsen_SaveDetil(ByRef dbConn As OleDbConnection, ByRef dbTrans As OleDbTransaction, ByRef employee_id As Object, ByVal objTbl As DataTable, ByVal MasterDataState As DataRowState) As Boolean

        Dim cmdInsert As OleDbCommand
        Dim cmdUpdate As OleDbCommand
        Dim cmdDelete As OleDbCommand

        ' Prepare INSERT Statement for table: Employeetraining
        '======================================================================================
        cmdInsert = New OleDbCommand("empMstEmployeetraining_Insert", dbConn)
        With cmdInsert
            .CommandType = CommandType.StoredProcedure
            .Parameters.Add(New OleDbParameter("@employeetraining_id", OleDbType.VarWChar, 100, "employeetraining_id"))
            ' This parameter has no source column, so the adapter never refreshes it per row. The
            ' single Value set below is reused for every row this command runs.
            .Parameters.Add(New OleDbParameter("@employee_id", OleDbType.VarWChar, 100))
            .Parameters.Add(New OleDbParameter("@employeetraining_name", OleDbType.VarWChar, 510, "employeetraining_name"))
            .Parameters.Add(New OleDbParameter("@employeetraining_hour", OleDbType.Integer, 4, "employeetraining_hour"))
            .Parameters.Add(New OleDbParameter("@employeetraining_vendor", OleDbType.VarWChar, 510, "employeetraining_vendor"))
            .Parameters.Add(New OleDbParameter("@employeetraining_trainer", OleDbType.VarWChar, 510, "employeetraining_trainer"))
            .Parameters.Add(New OleDbParameter("@employeetraining_materitraining", OleDbType.VarWChar, 510, "employeetraining_materitraining"))
            .Parameters.Add(New OleDbParameter("@employeetraining_place", OleDbType.VarWChar, 510, "employeetraining_place"))
            .Parameters.Add(New OleDbParameter("@employeetraining_location", OleDbType.VarWChar, 510, "employeetraining_location"))
            .Parameters.Add(New OleDbParameter("@employeetraining_startdate", OleDbType.DBTimeStamp, 8, "employeetraining_startdate"))
            .Parameters.Add(New OleDbParameter("@employeetraining_enddate", OleDbType.DBTimeStamp, 8, "employeetraining_enddate"))
            .Parameters.Add(New OleDbParameter("@employeetraining_point", OleDbType.VarWChar, 15, "employeetraining_point"))
            .Parameters.Add(New OleDbParameter("@employeetraining_description", OleDbType.VarWChar, 255, "employeetraining_description"))
            .Parameters.Add(New OleDbParameter("@employeetraining_createdate", OleDbType.DBTimeStamp, 8, "employeetraining_createdate"))
            .Parameters.Add(New OleDbParameter("@employeetraining_createby", OleDbType.VarWChar, 100, "employeetraining_createby"))
            .Parameters.Add(New OleDbParameter("@employeetraining_modifydate", OleDbType.DBTimeStamp, 8, "employeetraining_modifydate"))
            .Parameters.Add(New OleDbParameter("@employeetraining_modifyby", OleDbType.VarWChar, 100, "employeetraining_modifyby"))
            ' CStr runs outside the Try, so a DBNull employee_id raises InvalidCastException here
            ' without the wrapping messages below.
            .Parameters("@employee_id").Value = CStr(employee_id)
        End With

        ' Prepare UPDATE Statement for table: Employeetraining
        '======================================================================================
        cmdUpdate = New OleDbCommand("empMstEmployeetraining_Update", dbConn)
        ' The order here must follow empMstEmployeetraining_Update's parameters, independently of
        ' the insert procedure.
        With cmdUpdate
            .CommandType = CommandType.StoredProcedure
            .Parameters.Add(New OleDbParameter("@employeetraining_id", OleDbType.VarWChar, 100, "employeetraining_id"))
            .Parameters.Add(New OleDbParameter("@employee_id", OleDbType.VarWChar, 100))
            .Parameters.Add(New OleDbParameter("@employeetraining_name", OleDbType.VarWChar, 510, "employeetraining_name"))
            .Parameters.Add(New OleDbParameter("@employeetraining_hour", OleDbType.Integer, 4, "employeetraining_hour"))
            .Parameters.Add(New OleDbParameter("@employeetraining_vendor", OleDbType.VarWChar, 510, "employeetraining_vendor"))
            .Parameters.Add(New OleDbParameter("@employeetraining_trainer", OleDbType.VarWChar, 510, "employeetraining_trainer"))
            .Parameters.Add(New OleDbParameter("@employeetraining_materitraining", OleDbType.VarWChar, 510, "employeetraining_materitraining"))
            .Parameters.Add(New OleDbParameter("@employeetraining_place", OleDbType.VarWChar, 510, "employeetraining_place"))
            .Parameters.Add(New OleDbParameter("@employeetraining_location", OleDbType.VarWChar, 510, "employeetraining_location"))
            .Parameters.Add(New OleDbParameter("@employeetraining_startdate", OleDbType.DBTimeStamp, 8, "employeetraining_startdate"))
            .Parameters.Add(New OleDbParameter("@employeetraining_enddate", OleDbType.DBTimeStamp, 8, "employeetraining_enddate"))
            .Parameters.Add(New OleDbParameter("@employeetraining_point", OleDbType.VarWChar, 15, "employeetraining_point"))
            .Parameters.Add(New OleDbParameter("@employeetraining_description", OleDbType.VarWChar, 255, "employeetraining_description"))
            .Parameters.Add(New OleDbParameter("@employeetraining_createdate", OleDbType.DBTimeStamp, 8, "employeetraining_createdate"))
            .Parameters.Add(New OleDbParameter("@employeetraining_createby", OleDbType.VarWChar, 100, "employeetraining_createby"))
            .Parameters.Add(New OleDbParameter("@employeetraining_modifydate", OleDbType.DBTimeStamp, 8, "employeetraining_modifydate"))
            .Parameters.Add(New OleDbParameter("@employeetraining_modifyby", OleDbType.VarWChar, 100, "employeetraining_modifyby"))
            .Parameters("@employee_id").Value = CStr(employee_id)
        End With

        ' Prepare DELETE Statement for table: Employeetraining
        '======================================================================================
        cmdDelete = New OleDbCommand("empMstEmployeetraining_Delete", dbConn)
        ' The delete procedure is sent all seventeen columns, not only the key, plus the fixed
        ' employee_id. Its signature therefore has to accept all of them in this order.
        With cmdDelete
            .CommandType = CommandType.StoredProcedure
            .Parameters.Add(New OleDbParameter("@employeetraining_id", OleDbType.VarWChar, 100, "employeetraining_id"))
            .Parameters.Add(New OleDbParameter("@employee_id", OleDbType.VarWChar, 100))
            .Parameters.Add(New OleDbParameter("@employeetraining_name", OleDbType.VarWChar, 510, "employeetraining_name"))
            .Parameters.Add(New OleDbParameter("@employeetraining_hour", OleDbType.Integer, 4, "employeetraining_hour"))
            .Parameters.Add(New OleDbParameter("@employeetraining_vendor", OleDbType.VarWChar, 510, "employeetraining_vendor"))
            .Parameters.Add(New OleDbParameter("@employeetraining_trainer", OleDbType.VarWChar, 510, "employeetraining_trainer"))
            .Parameters.Add(New OleDbParameter("@employeetraining_materitraining", OleDbType.VarWChar, 510, "employeetraining_materitraining"))
            .Parameters.Add(New OleDbParameter("@employeetraining_place", OleDbType.VarWChar, 510, "employeetraining_place"))
            .Parameters.Add(New OleDbParameter("@employeetraining_location", OleDbType.VarWChar, 510, "employeetraining_location"))
            .Parameters.Add(New OleDbParameter("@employeetraining_startdate", OleDbType.DBTimeStamp, 8, "employeetraining_startdate"))
            .Parameters.Add(New OleDbParameter("@employeetraining_enddate", OleDbType.DBTimeStamp, 8, "employeetraining_enddate"))
            .Parameters.Add(New OleDbParameter("@employeetraining_point", OleDbType.VarWChar, 15, "employeetraining_point"))
            .Parameters.Add(New OleDbParameter("@employeetraining_description", OleDbType.VarWChar, 255, "employeetraining_description"))
            .Parameters.Add(New OleDbParameter("@employeetraining_createdate", OleDbType.DBTimeStamp, 8, "employeetraining_createdate"))
            .Parameters.Add(New OleDbParameter("@employeetraining_createby", OleDbType.VarWChar, 100, "employeetraining_createby"))
            .Parameters.Add(New OleDbParameter("@employeetraining_modifydate", OleDbType.DBTimeStamp, 8, "employeetraining_modifydate"))
            .Parameters.Add(New OleDbParameter("@employeetraining_modifyby", OleDbType.VarWChar, 100, "employeetraining_modifyby"))
            .Parameters("@employee_id").Value = CStr(employee_id)
        End With

        ' Assign transaction object for a pending local transaction
        cmdInsert.Transaction = dbTrans
        cmdUpdate.Transaction = dbTrans
        ' All three commands join dbTrans, so inserts, updates and deletes of training rows commit
        ' or roll back together with the master save when the caller uses the same transaction for
        ' both.
        cmdDelete.Transaction = dbTrans

        Dim objAdapter As New OleDbDataAdapter
        objAdapter.UpdateCommand = cmdUpdate
        objAdapter.InsertCommand = cmdInsert
        ' Unlike the master save, every changed RowState has a command here, so Deleted rows in
        ' objTbl reach the delete procedure.
        objAdapter.DeleteCommand = cmdDelete

        Try
            ' Rows are processed in table order. The first failing row stops the loop, because
            ' ContinueUpdateOnError is False by default. Rows written before it stay pending in
            ' dbTrans until the caller commits or rolls back.
            objAdapter.Update(objTbl)

        Catch ex As OleDbException
            ' Only the message text is carried over. The new exception has no InnerException, so
            ' the OleDbException's Errors collection and stack are not reachable from the caller.
            Throw New Exception("Error Saving Data at Me.uiMstEmployeeTraining_SaveDetil(tbl_MstEmployeetraining_Changes)" & vbCrLf & "OLE DB Error: " & ex.Message)
        Catch ex As Exception
            Throw New Exception("Error Saving Data at Me.uiMstEmployeeTraining_SaveDetil(tbl_MstEmployeetraining_Changes)" & vbCrLf & ex.Message)
        End Try

        ' As with the master save, failures surface only as exceptions, so a completed call always
        ' returns True.
        Return True

    End Function
    ''' <summary>
    ''' Builds the training print document from the employees selected in DgvMstEmployee, then
    ''' either opens a preview (preview True) or sends it to the printer. No value is assigned to
    ''' the function name, so it returns False on every path.
    ''' </summary>
    Private Function uiMstAbsen_Print(ByVal preview As Boolean) As Boolean

        Dim printDoc As New PrnMain_Training
        Dim Temp As New Collection
        Dim dlgSelect As New dlgSelect_Employee
        Dim IntI As Integer
        Dim collectionEmp As DataGridViewSelectedRowCollection = Nothing

        With dlgSelect
            .ShowInTaskbar = False
            .StartPosition = FormStartPosition.CenterParent
        End With

        Dim servername As String
        servername = SptServer

        ' The selection is checked before Prepare is called, so with nothing selected no print
        ' document is filled.
        If Me.DgvMstEmployee.SelectedRows.Count <= 0 Then
            ' Sets WarningMessage to the no-selection text and returns the default False.
            WarningMessage = "Belum ada data yang dipilih"
            Exit Function
        Else
            ' Each pass assigns the same grid SelectedRows collection. With three rows selected,
            ' the assignment repeats three times and collectionEmp ends up holding all three rows.
            For IntI = 0 To Me.DgvMstEmployee.SelectedRows.Count - 1
                ' Add all order no / data row to selected Collection Object
                collectionEmp = Me.DgvMstEmployee.SelectedRows

            Next
        End If

        Dim recordcount As Integer
        recordcount = DgvMstEmployee.SelectedRows.Count

        ' Prepare receives this form and the selected rows. Preview or print runs only after it
        ' returns.
        printDoc.Prepare(Me, collectionEmp)

        If preview = True Then
            ' Preview and print are exclusive: one call or the other runs per invocation, never
            ' both.
            printDoc.PreviewDocuments()
        Else
            ' Force printDoc to print
            printDoc.PrintDocuments()
        End If

    End Function
    ''' <summary>
    ''' Asks for confirmation and deletes the grid's current row, with FormBeforeDelete raised
    ''' before the prompt and FormAfterDelete after it. The function name is never assigned, so it
    ''' returns False.
    ''' </summary>
    Private Function uiMstAbsen_Delete() As Boolean
        '===========================================================
        'Common Declaration

        Dim sMsgBody As String = ""
        Dim msg As Object


        ' One plain Object instance is passed to both events.
        msg = New Object
        Me.Cursor = Cursors.WaitCursor

        ' Before Delete Event
        RaiseEvent FormBeforeDelete(msg)
        ' The wait cursor is set again after FormBeforeDelete returns, because its handlers run
        ' synchronously on this thread and may have changed the cursor.
        Me.Cursor = Cursors.WaitCursor

        ' With no current row, no prompt appears and nothing is deleted, but FormAfterDelete still
        ' fires below.
        If Me.DgvMstEmployee.CurrentRow IsNot Nothing Then

            ' Under Option Strict Off the DialogResult is stored as its numeric text. Yes (6)
            ' becomes "6", and the comparison below converts back, so "6" = DialogResult.Yes is
            ' True. No (7) becomes "7" and skips the delete.
            sMsgBody = MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If sMsgBody = DialogResult.Yes Then
                ' Only the current row's index is passed, so when several rows are selected, just
                ' the row holding the current cell is deleted.
                uiMstAbsen_DeleteRow(Me.DgvMstEmployee.CurrentRow.Index)
            End If
        End If

        ' After Delete Event
        RaiseEvent FormAfterDelete(msg)
        ' FormAfterDelete and this cursor reset run whether the user confirmed, declined or had no
        ' current row. An exception from uiMstAbsen_DeleteRow or a handler would skip both and
        ' leave the wait cursor showing.
        Me.Cursor = Cursors.Arrow

    End Function

End Class
