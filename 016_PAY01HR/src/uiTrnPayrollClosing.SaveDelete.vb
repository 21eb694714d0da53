' Saves an employee master row and its shift posting detail rows through OleDb data adapters that
' call stored procedures inside a transaction the caller supplies. It also deletes the selected
' posting row from the grid after the user confirms. The save path has two steps:
' uiTrnPayrollPosting_SaveMaster writes the master table, passes the employee id back through its
' ByRef argument and refreshes tbl_TrnPayrollPosting_Temp. uiTrnPayrollPosting_SaveDetil then
' stamps that id on every detail row it writes, so it fits after SaveMaster on the same connection
' and transaction. The delete path goes from uiTrnPayrollPosting_Delete to
' uiTrnPayrollPosting_DeleteRow, which removes the row from the in-memory table and moves the open
' record to a neighbouring row through uiTrnPayrollPosting_OpenRow.
Imports System.Data.OleDb
Imports System.Math


Partial Public Class uiTrnPayrollClosing
    Inherits uiBase

#Region "Constanta"
#End Region

#Region "Table Master"

#End Region

#Region "uiTrnPayrollPosting_Save"
    ''' <summary>
    ''' Saves the added and modified rows of objTbl with the employee insert and update procedures
    ''' on dbConn inside dbTrans, then reports the saved employee id back through the ByRef
    ''' employee_id. It returns True on success; any failure is rethrown as a plain Exception, so it
    ''' never returns False. MasterDataState does not affect what it does.
    ''' </summary>
    Private Function uiTrnPayrollPosting_SaveMaster( _
                                          ByRef dbConn As OleDbConnection, _
                                          ByRef dbTrans As OleDbTransaction, _
                                          ByRef employee_id As Object, _
                                          ByVal objTbl As DataTable, _
                                          ByVal MasterDataState As DataRowState _
                                        ) As Boolean

        ' Although the variable is named dbComUpdate, this is the insert command; it becomes the
        ' adapter's InsertCommand further down.
        Dim dbComUpdate As New OleDbCommand("empMstEmployee_Insert", dbConn)
        dbComUpdate.CommandType = CommandType.StoredProcedure

        ' The OleDb provider matches stored procedure parameters by position, not by name, so this
        ' list must follow the procedure's parameter order exactly. Each parameter takes its value
        ' from the DataRow column named in its last argument.
        dbComUpdate.Parameters.Add(New OleDbParameter("@employee_id", OleDbType.VarWChar, 100, "employee_id"))
        dbComUpdate.Parameters.Add(New OleDbParameter("@employee_name", OleDbType.VarWChar, 50, "employee_name"))
        dbComUpdate.Parameters.Add(New OleDbParameter("@employee_personalid", OleDbType.VarWChar, 50, "employee_personalid"))
        dbComUpdate.Parameters.Add(New OleDbParameter("@employee_entrydate", OleDbType.DBTimeStamp, 8, "employee_entrydate"))
        dbComUpdate.Parameters.Add(New OleDbParameter("@employee_outdate", OleDbType.DBTimeStamp, 8, "employee_outdate"))
        dbComUpdate.Parameters.Add(New OleDbParameter("@employee_placeofbirthid", OleDbType.VarWChar, 100, "employee_placeofbirthid"))
        dbComUpdate.Parameters.Add(New OleDbParameter("@employee_dateofbirth", OleDbType.DBTimeStamp, 8, "employee_dateofbirth"))
        dbComUpdate.Parameters.Add(New OleDbParameter("@employee_gender", OleDbType.VarWChar, 15, "employee_gender"))
        dbComUpdate.Parameters.Add(New OleDbParameter("@employee_religion", OleDbType.VarWChar, 25, "employee_religion"))
        dbComUpdate.Parameters.Add(New OleDbParameter("@employee_maritalstatus", OleDbType.VarWChar, 25, "employee_maritalstatus"))
        dbComUpdate.Parameters.Add(New OleDbParameter("@employee_bloodtype", OleDbType.VarWChar, 5, "employee_bloodtype"))
        dbComUpdate.Parameters.Add(New OleDbParameter("@employee_citizenship", OleDbType.VarWChar, 50, "employee_citizenship"))
        ' Height and weight are sent as Decimal with precision 18 and scale 2, using the row's
        ' Current version; for example a height of 172.5 travels as 172.50.
        dbComUpdate.Parameters.Add(New OleDbParameter("@employee_height", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, _
         "employee_height", DataRowVersion.Current, Nothing))
        dbComUpdate.Parameters.Add(New OleDbParameter("@employee_weight", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, _
         "employee_weight", DataRowVersion.Current, Nothing))
        dbComUpdate.Parameters.Add(New OleDbParameter("@employee_jamsostek", OleDbType.VarWChar, 15, "employee_jamsostek"))
        dbComUpdate.Parameters.Add(New OleDbParameter("@employee_address1", OleDbType.VarWChar, 400, "employee_address1"))
        dbComUpdate.Parameters.Add(New OleDbParameter("@employee_address2", OleDbType.VarWChar, 400, "employee_address2"))
        dbComUpdate.Parameters.Add(New OleDbParameter("@employee_notelp1", OleDbType.VarWChar, 40, "employee_notelp1"))
        dbComUpdate.Parameters.Add(New OleDbParameter("@employee_notelp2", OleDbType.VarWChar, 40, "employee_notelp2"))
        dbComUpdate.Parameters.Add(New OleDbParameter("@employee_npwp", OleDbType.VarWChar, 15, "employee_npwp"))
        dbComUpdate.Parameters.Add(New OleDbParameter("@division_id", OleDbType.VarWChar, 100, "division_id"))
        dbComUpdate.Parameters.Add(New OleDbParameter("@department_id", OleDbType.VarWChar, 100, "department_id"))
        dbComUpdate.Parameters.Add(New OleDbParameter("@unit_id", OleDbType.VarWChar, 100, "unit_id"))
        dbComUpdate.Parameters.Add(New OleDbParameter("@grade_id", OleDbType.VarWChar, 100, "grade_id"))
        dbComUpdate.Parameters.Add(New OleDbParameter("@race_id", OleDbType.VarWChar, 100, "race_id"))
        dbComUpdate.Parameters.Add(New OleDbParameter("@employee_photo", OleDbType.VarWChar, 50, "employee_photo"))
        dbComUpdate.Parameters.Add(New OleDbParameter("@position_id", OleDbType.VarWChar, 100, "position_id"))
        dbComUpdate.Parameters.Add(New OleDbParameter("@employee_deleted", OleDbType.Boolean, 1, "employee_deleted"))
        dbComUpdate.Parameters.Add(New OleDbParameter("@employeetype_id", OleDbType.VarWChar, 100, "employeetype_id"))
        dbComUpdate.Parameters.Add(New OleDbParameter("@employeetypedetail_id", OleDbType.VarWChar, 100, "employeetypedetail_id"))
        dbComUpdate.Parameters.Add(New OleDbParameter("@ptkp_id", OleDbType.VarWChar, 100, "ptkp_id"))
        dbComUpdate.Parameters.Add(New OleDbParameter("@office_id", OleDbType.VarWChar, 100, "office_id"))
        dbComUpdate.Parameters.Add(New OleDbParameter("@company_id", OleDbType.VarWChar, 20, "company_id"))
        dbComUpdate.Parameters.Add(New OleDbParameter("@employee_jamsostekflag", OleDbType.Integer, 4, "employee_jamsostekflag"))
        dbComUpdate.Parameters.Add(New OleDbParameter("@employee_createdate", OleDbType.DBTimeStamp, 8, "employee_createdate"))
        dbComUpdate.Parameters.Add(New OleDbParameter("@employee_modifyby", OleDbType.VarWChar, 40, "employee_modifyby"))
        dbComUpdate.Parameters.Add(New OleDbParameter("@employee_modifydate", OleDbType.DBTimeStamp, 8, "employee_modifydate"))
        dbComUpdate.Parameters.Add(New OleDbParameter("@employee_createby", OleDbType.VarWChar, 40, "employee_createby"))

        ' This update command repeats the insert parameter list column for column. A column added
        ' to or moved in one list must change the same way in the other, or the positional binding
        ' shifts every value after it.
        Dim dbComUpdateM As New OleDbCommand("empMstEmployee_Update", dbConn)
        dbComUpdateM.CommandType = CommandType.StoredProcedure
        dbComUpdateM.Parameters.Add(New OleDbParameter("@employee_id", OleDbType.VarWChar, 100, "employee_id"))
        dbComUpdateM.Parameters.Add(New OleDbParameter("@employee_name", OleDbType.VarWChar, 50, "employee_name"))
        dbComUpdateM.Parameters.Add(New OleDbParameter("@employee_personalid", OleDbType.VarWChar, 50, "employee_personalid"))
        dbComUpdateM.Parameters.Add(New OleDbParameter("@employee_entrydate", OleDbType.DBTimeStamp, 8, "employee_entrydate"))
        dbComUpdateM.Parameters.Add(New OleDbParameter("@employee_outdate", OleDbType.DBTimeStamp, 8, "employee_outdate"))
        dbComUpdateM.Parameters.Add(New OleDbParameter("@employee_placeofbirthid", OleDbType.VarWChar, 100, "employee_placeofbirthid"))
        dbComUpdateM.Parameters.Add(New OleDbParameter("@employee_dateofbirth", OleDbType.DBTimeStamp, 8, "employee_dateofbirth"))
        dbComUpdateM.Parameters.Add(New OleDbParameter("@employee_gender", OleDbType.VarWChar, 15, "employee_gender"))
        dbComUpdateM.Parameters.Add(New OleDbParameter("@employee_religion", OleDbType.VarWChar, 25, "employee_religion"))
        dbComUpdateM.Parameters.Add(New OleDbParameter("@employee_maritalstatus", OleDbType.VarWChar, 25, "employee_maritalstatus"))
        dbComUpdateM.Parameters.Add(New OleDbParameter("@employee_bloodtype", OleDbType.VarWChar, 5, "employee_bloodtype"))
        dbComUpdateM.Parameters.Add(New OleDbParameter("@employee_citizenship", OleDbType.VarWChar, 50, "employee_citizenship"))
        dbComUpdateM.Parameters.Add(New OleDbParameter("@employee_height", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, _
         "employee_height", DataRowVersion.Current, Nothing))
        dbComUpdateM.Parameters.Add(New OleDbParameter("@employee_weight", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, _
         "employee_weight", DataRowVersion.Current, Nothing))
        dbComUpdateM.Parameters.Add(New OleDbParameter("@employee_jamsostek", OleDbType.VarWChar, 15, "employee_jamsostek"))
        dbComUpdateM.Parameters.Add(New OleDbParameter("@employee_address1", OleDbType.VarWChar, 400, "employee_address1"))
        dbComUpdateM.Parameters.Add(New OleDbParameter("@employee_address2", OleDbType.VarWChar, 400, "employee_address2"))
        dbComUpdateM.Parameters.Add(New OleDbParameter("@employee_notelp1", OleDbType.VarWChar, 40, "employee_notelp1"))
        dbComUpdateM.Parameters.Add(New OleDbParameter("@employee_notelp2", OleDbType.VarWChar, 40, "employee_notelp2"))
        dbComUpdateM.Parameters.Add(New OleDbParameter("@employee_npwp", OleDbType.VarWChar, 15, "employee_npwp"))
        dbComUpdateM.Parameters.Add(New OleDbParameter("@division_id", OleDbType.VarWChar, 100, "division_id"))
        dbComUpdateM.Parameters.Add(New OleDbParameter("@department_id", OleDbType.VarWChar, 100, "department_id"))
        dbComUpdateM.Parameters.Add(New OleDbParameter("@unit_id", OleDbType.VarWChar, 100, "unit_id"))
        dbComUpdateM.Parameters.Add(New OleDbParameter("@grade_id", OleDbType.VarWChar, 100, "grade_id"))
        dbComUpdateM.Parameters.Add(New OleDbParameter("@race_id", OleDbType.VarWChar, 100, "race_id"))
        dbComUpdateM.Parameters.Add(New OleDbParameter("@employee_photo", OleDbType.VarWChar, 50, "employee_photo"))
        dbComUpdateM.Parameters.Add(New OleDbParameter("@position_id", OleDbType.VarWChar, 100, "position_id"))
        dbComUpdateM.Parameters.Add(New OleDbParameter("@employee_deleted", OleDbType.Boolean, 1, "employee_deleted"))
        dbComUpdateM.Parameters.Add(New OleDbParameter("@employeetype_id", OleDbType.VarWChar, 100, "employeetype_id"))
        dbComUpdateM.Parameters.Add(New OleDbParameter("@employeetypedetail_id", OleDbType.VarWChar, 100, "employeetypedetail_id"))
        dbComUpdateM.Parameters.Add(New OleDbParameter("@ptkp_id", OleDbType.VarWChar, 100, "ptkp_id"))
        dbComUpdateM.Parameters.Add(New OleDbParameter("@office_id", OleDbType.VarWChar, 100, "office_id"))
        dbComUpdateM.Parameters.Add(New OleDbParameter("@company_id", OleDbType.VarWChar, 20, "company_id"))
        dbComUpdateM.Parameters.Add(New OleDbParameter("@employee_jamsostekflag", OleDbType.Integer, 4, "employee_jamsostekflag"))
        dbComUpdateM.Parameters.Add(New OleDbParameter("@employee_createdate", OleDbType.DBTimeStamp, 8, "employee_createdate"))
        dbComUpdateM.Parameters.Add(New OleDbParameter("@employee_modifyby", OleDbType.VarWChar, 40, "employee_modifyby"))
        dbComUpdateM.Parameters.Add(New OleDbParameter("@employee_modifydate", OleDbType.DBTimeStamp, 8, "employee_modifydate"))
        dbComUpdateM.Parameters.Add(New OleDbParameter("@employee_createby", OleDbType.VarWChar, 40, "employee_createby"))

        ' Both commands join the caller's transaction. OleDb rejects a command on a connection
        ' with a pending transaction unless the command carries that transaction, and the caller
        ' alone decides on commit or rollback.
        dbComUpdate.Transaction = dbTrans
        dbComUpdateM.Transaction = dbTrans

        ' Only insert and update commands are set. If objTbl holds a row in the Deleted state,
        ' Update throws for lack of a DeleteCommand, and the catch below rewraps that error.
        Dim dbDataAdp As New OleDbDataAdapter
        dbDataAdp.UpdateCommand = dbComUpdateM
        dbDataAdp.InsertCommand = dbComUpdate

        ' Update sends Added rows to the insert procedure and Modified rows to the update
        ' procedure, skips Unchanged rows, and accepts changes on each row it saves. The employee
        ' id is then read from the first row, so an empty objTbl raises an index error that is
        ' rewrapped by the general catch.
        Try
            'save Master Data
            dbDataAdp.Update(objTbl)

            'sync employee_id for detail
            employee_id = objTbl.Rows(0).Item("employee_id")

            'remove all row on temp table for  detail
            tbl_TrnPayrollPosting_Temp.Clear()
            ' The temp table is cleared first and then merged, so it ends up holding only the rows
            ' just saved, already marked unchanged, rather than a mix with earlier contents.
            tbl_TrnPayrollPosting_Temp.Merge(objTbl)

        Catch exp As OleDbException
            ' Only the provider message is kept in the new exception, prefixed with where it
            ' happened; the original exception is not attached as an inner exception.
            Throw New Exception("Error Saving Data at Me.uiTrnPayrollPosting_SaveMaster(tbl_TrnPayrollPosting_Changes)" _
                                & ControlChars.NewLine _
                                & "OLE DB Error: " & exp.Message)

        Catch exc As Exception
            ' Non-OleDb failures, such as the missing first row or a missing DeleteCommand, land
            ' here and are rethrown with the same location text.
            Throw New Exception("Error Saving Data at Me.uiTrnPayrollPosting_SaveMaster(tbl_TrnPayrollPosting_Changes)" _
                                & ControlChars.NewLine _
                                & exc.Message)

        End Try

        ' Reached only when no exception was raised, so True always means the adapter update
        ' finished.
        Return True

    End Function
    'uiTrnPayrollPosting_SaveDetil 
    Private Function uiTrnPayrollPosting_SaveDetil( _
                                            ByRef dbConn As OleDbConnection, _
                                            ByRef dbTrans As OleDbTransaction, _
                                            ByRef employee_id As Object, _
                                            ByVal objTbl As DataTable, _
                                            ByVal MasterDataState As DataRowState _
                                          ) As Boolean


        Dim dbComUpdateD As OleDbCommand
        ' The parameter order again has to match the procedure's own order, because OleDb binds
        ' stored procedure parameters by position.
        Dim dbComInsertD As New OleDbCommand("empTrnPayrollPosting_Insert", dbConn)
        dbComInsertD.CommandType = CommandType.StoredProcedure

        dbComInsertD.Parameters.Add(New OleDbParameter("@employeeShift_id", OleDbType.VarWChar, 100, "employeeShift_id"))
        ' This parameter has no source column, so the adapter does not fill it from each row. It
        ' keeps the one fixed value set below, and every detail row is written under the same
        ' employee.
        dbComInsertD.Parameters.Add(New OleDbParameter("@employee_id", OleDbType.VarWChar, 100))
        dbComInsertD.Parameters.Add(New OleDbParameter("@employeeShift_name", OleDbType.VarWChar, 510, "employeeShift_name"))
        dbComInsertD.Parameters.Add(New OleDbParameter("@employeeShift_hour", OleDbType.Integer, 4, "employeeShift_hour"))
        dbComInsertD.Parameters.Add(New OleDbParameter("@employeeShift_vendor", OleDbType.VarWChar, 510, "employeeShift_vendor"))
        dbComInsertD.Parameters.Add(New OleDbParameter("@employeeShift_trainer", OleDbType.VarWChar, 510, "employeeShift_trainer"))
        dbComInsertD.Parameters.Add(New OleDbParameter("@employeeShift_materiShift", OleDbType.VarWChar, 510, "employeeShift_materiShift"))
        dbComInsertD.Parameters.Add(New OleDbParameter("@employeeShift_place", OleDbType.VarWChar, 510, "employeeShift_place"))
        dbComInsertD.Parameters.Add(New OleDbParameter("@employeeShift_location", OleDbType.VarWChar, 510, "employeeShift_location"))
        dbComInsertD.Parameters.Add(New OleDbParameter("@employeeShift_startdate", OleDbType.DBTimeStamp, 8, "employeeShift_startdate"))
        dbComInsertD.Parameters.Add(New OleDbParameter("@employeeShift_enddate", OleDbType.DBTimeStamp, 8, "employeeShift_enddate"))
        dbComInsertD.Parameters.Add(New OleDbParameter("@employeeShift_point", OleDbType.VarWChar, 15, "employeeShift_point"))
        dbComInsertD.Parameters.Add(New OleDbParameter("@employeeShift_description", OleDbType.VarWChar, 255, "employeeShift_description"))
        dbComInsertD.Parameters.Add(New OleDbParameter("@employeeShift_createdate", OleDbType.DBTimeStamp, 8, "employeeShift_createdate"))
        dbComInsertD.Parameters.Add(New OleDbParameter("@employeeShift_createby", OleDbType.VarWChar, 100, "employeeShift_createby"))
        dbComInsertD.Parameters.Add(New OleDbParameter("@employeeShift_modifydate", OleDbType.DBTimeStamp, 8, "employeeShift_modifydate"))
        dbComInsertD.Parameters.Add(New OleDbParameter("@employeeShift_modifyby", OleDbType.VarWChar, 100, "employeeShift_modifyby"))
        ' This conversion runs before the Try, so an employee_id that cannot convert to String
        ' raises InvalidCastException straight to the caller instead of the wrapped save error.
        dbComInsertD.Parameters("@employee_id").Value = CType(employee_id, String)


        ' The update command uses the same seventeen parameters in the same order as the insert,
        ' with the same fixed employee id.
        Dim dbComUpdateDM As New OleDbCommand("empTrnPayrollPosting_Update", dbConn)
        dbComUpdateDM.CommandType = CommandType.StoredProcedure

        dbComUpdateDM.Parameters.Add(New OleDbParameter("@employeeShift_id", OleDbType.VarWChar, 100, "employeeShift_id"))
        dbComUpdateDM.Parameters.Add(New OleDbParameter("@employee_id", OleDbType.VarWChar, 100))
        dbComUpdateDM.Parameters.Add(New OleDbParameter("@employeeShift_name", OleDbType.VarWChar, 510, "employeeShift_name"))
        dbComUpdateDM.Parameters.Add(New OleDbParameter("@employeeShift_hour", OleDbType.Integer, 4, "employeeShift_hour"))
        dbComUpdateDM.Parameters.Add(New OleDbParameter("@employeeShift_vendor", OleDbType.VarWChar, 510, "employeeShift_vendor"))
        dbComUpdateDM.Parameters.Add(New OleDbParameter("@employeeShift_trainer", OleDbType.VarWChar, 510, "employeeShift_trainer"))
        dbComUpdateDM.Parameters.Add(New OleDbParameter("@employeeShift_materiShift", OleDbType.VarWChar, 510, "employeeShift_materiShift"))
        dbComUpdateDM.Parameters.Add(New OleDbParameter("@employeeShift_place", OleDbType.VarWChar, 510, "employeeShift_place"))
        dbComUpdateDM.Parameters.Add(New OleDbParameter("@employeeShift_location", OleDbType.VarWChar, 510, "employeeShift_location"))
        dbComUpdateDM.Parameters.Add(New OleDbParameter("@employeeShift_startdate", OleDbType.DBTimeStamp, 8, "employeeShift_startdate"))
        dbComUpdateDM.Parameters.Add(New OleDbParameter("@employeeShift_enddate", OleDbType.DBTimeStamp, 8, "employeeShift_enddate"))
        dbComUpdateDM.Parameters.Add(New OleDbParameter("@employeeShift_point", OleDbType.VarWChar, 15, "employeeShift_point"))
        dbComUpdateDM.Parameters.Add(New OleDbParameter("@employeeShift_description", OleDbType.VarWChar, 255, "employeeShift_description"))
        dbComUpdateDM.Parameters.Add(New OleDbParameter("@employeeShift_createdate", OleDbType.DBTimeStamp, 8, "employeeShift_createdate"))
        dbComUpdateDM.Parameters.Add(New OleDbParameter("@employeeShift_createby", OleDbType.VarWChar, 100, "employeeShift_createby"))
        dbComUpdateDM.Parameters.Add(New OleDbParameter("@employeeShift_modifydate", OleDbType.DBTimeStamp, 8, "employeeShift_modifydate"))
        dbComUpdateDM.Parameters.Add(New OleDbParameter("@employeeShift_modifyby", OleDbType.VarWChar, 100, "employeeShift_modifyby"))
        dbComUpdateDM.Parameters("@employee_id").Value = CType(employee_id, String)

        ' Despite its name, dbComUpdateD holds the delete procedure, and it becomes the adapter's
        ' DeleteCommand. It sends the full column list as well as the key, so the delete procedure
        ' must accept all seventeen values in this order.
        dbComUpdateD = New OleDbCommand("empTrnPayrollPosting_Delete", dbConn)
        dbComUpdateD.CommandType = CommandType.StoredProcedure
        dbComUpdateD.Parameters.Add(New OleDbParameter("@employeeShift_id", OleDbType.VarWChar, 100, "employeeShift_id"))
        dbComUpdateD.Parameters.Add(New OleDbParameter("@employee_id", OleDbType.VarWChar, 100))
        dbComUpdateD.Parameters.Add(New OleDbParameter("@employeeShift_name", OleDbType.VarWChar, 510, "employeeShift_name"))
        dbComUpdateD.Parameters.Add(New OleDbParameter("@employeeShift_hour", OleDbType.Integer, 4, "employeeShift_hour"))
        dbComUpdateD.Parameters.Add(New OleDbParameter("@employeeShift_vendor", OleDbType.VarWChar, 510, "employeeShift_vendor"))
        dbComUpdateD.Parameters.Add(New OleDbParameter("@employeeShift_trainer", OleDbType.VarWChar, 510, "employeeShift_trainer"))
        dbComUpdateD.Parameters.Add(New OleDbParameter("@employeeShift_materiShift", OleDbType.VarWChar, 510, "employeeShift_materiShift"))
        dbComUpdateD.Parameters.Add(New OleDbParameter("@employeeShift_place", OleDbType.VarWChar, 510, "employeeShift_place"))
        dbComUpdateD.Parameters.Add(New OleDbParameter("@employeeShift_location", OleDbType.VarWChar, 510, "employeeShift_location"))
        dbComUpdateD.Parameters.Add(New OleDbParameter("@employeeShift_startdate", OleDbType.DBTimeStamp, 8, "employeeShift_startdate"))
        dbComUpdateD.Parameters.Add(New OleDbParameter("@employeeShift_enddate", OleDbType.DBTimeStamp, 8, "employeeShift_enddate"))
        dbComUpdateD.Parameters.Add(New OleDbParameter("@employeeShift_point", OleDbType.VarWChar, 15, "employeeShift_point"))
        dbComUpdateD.Parameters.Add(New OleDbParameter("@employeeShift_description", OleDbType.VarWChar, 255, "employeeShift_description"))
        dbComUpdateD.Parameters.Add(New OleDbParameter("@employeeShift_createdate", OleDbType.DBTimeStamp, 8, "employeeShift_createdate"))
        dbComUpdateD.Parameters.Add(New OleDbParameter("@employeeShift_createby", OleDbType.VarWChar, 100, "employeeShift_createby"))
        dbComUpdateD.Parameters.Add(New OleDbParameter("@employeeShift_modifydate", OleDbType.DBTimeStamp, 8, "employeeShift_modifydate"))
        dbComUpdateD.Parameters.Add(New OleDbParameter("@employeeShift_modifyby", OleDbType.VarWChar, 100, "employeeShift_modifyby"))
        dbComUpdateD.Parameters("@employee_id").Value = CType(employee_id, String)

        ' All three commands must carry the caller's transaction for the same reason as in the
        ' master save, and so that detail changes commit or roll back together with the master
        ' row.
        dbComInsertD.Transaction = dbTrans
        dbComUpdateDM.Transaction = dbTrans
        dbComUpdateD.Transaction = dbTrans

        ' With all three commands set, the adapter can handle Added, Modified and Deleted rows;
        ' Unchanged rows produce no call.
        Dim dbDataAdap As New OleDbDataAdapter
        dbDataAdap.UpdateCommand = dbComUpdateDM
        dbDataAdap.InsertCommand = dbComInsertD
        dbDataAdap.DeleteCommand = dbComUpdateD

        ' The adapter walks objTbl in row order and runs the matching procedure for each changed
        ' row. A failure on one row stops the walk, and earlier rows stay pending in dbTrans until
        ' the caller commits or rolls back.
        Try
            'save detil Data
            dbDataAdap.Update(objTbl)


        Catch exp As OleDbException
            ' The text names tbl_TrnPayrollPostingDetil_Changes as the source, whatever table was
            ' actually passed in objTbl.
            Throw New Exception("Error Saving Data at Me.uiTrnPayrollPosting_SaveDetil(tbl_TrnPayrollPostingDetil_Changes)" _
                                & ControlChars.NewLine _
                                & "OLE DB Error: " & exp.Message)

        Catch exc As Exception
            Throw New Exception("Error Saving Data at Me.uiTrnPayrollPosting_SaveDetil(tbl_TrnPayrollPostingDetil_Changes)" _
                                & ControlChars.NewLine _
                                & exc.Message)

        End Try

        ' As in the master save, True is returned only when the adapter update raised nothing.
        Return True

    End Function
#End Region
#Region "uiTrnPayrollPosting_Print"
    Private Function uiTrnPayrollPosting_Print(ByVal preview As Boolean) As Boolean

    End Function
#End Region


#Region "uiTrnPayrollPosting_Delete"
    ''' <summary>
    ''' Asks the user to confirm, then deletes the grid's current row through
    ''' uiTrnPayrollPosting_DeleteRow. FormBeforeDelete and FormAfterDelete are raised with the same
    ''' employee_id object, and they are raised even when there is no current row or the user
    ''' answers No. The function sets no return value, so it returns False.
    ''' </summary>
    Private Function uiTrnPayrollPosting_Delete() As Boolean

        ' A fresh object rather than Nothing is passed to the event handlers, so they always
        ' receive a non-null argument.
        Dim employee_id As Object = New Object
        Dim strMsg As String = ""

        Me.Cursor = Cursors.WaitCursor

        RaiseEvent FormBeforeDelete(employee_id) '-- Call Event FormBeforeDelete
        ' The wait cursor is set again after the event, so it is in place even if a
        ' FormBeforeDelete handler changed the cursor.
        Me.Cursor = Cursors.WaitCursor

        ' Without a current row there is nothing to delete, so the prompt is skipped and the
        ' method goes straight to the after-delete event.
        If Not DgvTrnPayrollPosting.CurrentRow Is Nothing Then

            ' MessageBox.Show returns a DialogResult, and storing it in a String keeps its numeric
            ' text; DialogResult.Yes becomes "6".
            strMsg = MessageBox.Show("Are you sure want to delete data ?", _
                                     mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            ' vbYes has the same value as DialogResult.Yes, 6, so the late-bound comparison of "6"
            ' with vbYes succeeds only for a Yes answer.
            If strMsg = vbYes Then
                uiTrnPayrollPosting_DeleteRow(DgvTrnPayrollPosting.CurrentRow.Index)
            End If

        End If

        ' The cursor goes back to the arrow only after the after-delete event has run.
        RaiseEvent FormAfterDelete(employee_id) '-- After Delete Event
        Me.Cursor = Cursors.Arrow

    End Function

    'uiTrnPayrollPosting_DeleteRow
    Private Function uiTrnPayrollPosting_DeleteRow(ByVal rowIndex As Integer) As Boolean

        Dim dbConn As OleDbConnection = New OleDbConnection(DSN)


        ' These cell reads run before the Try, so an invalid rowIndex or a missing column throws
        ' to the caller instead of showing a message box.
        Dim year As String = DgvTrnPayrollPosting.Rows(rowIndex).Cells("employeeshift_year").Value
        Dim month As String = DgvTrnPayrollPosting.Rows(rowIndex).Cells("employeeshift_month").Value
        Dim selectedIdx As Integer


        Try
            ' A count of one or less means the row being deleted is the only one, so there is no
            ' neighbour to open.
            If DgvTrnPayrollPosting.Rows.Count > 1 Then
                ' For the first row, index 1 is opened before index 0 is removed, and that record
                ' then moves up to index 0. With three rows, deleting row 0 opens row 1, which
                ' becomes the new row 0.
                If rowIndex = 0 Then
                    selectedIdx = rowIndex + 1
                    uiTrnPayrollPosting_OpenRow(selectedIdx)
                    Me.tbl_TrnPayrollPosting.Rows.RemoveAt(rowIndex)
                ElseIf rowIndex = DgvTrnPayrollPosting.Rows.Count - 1 Then
                    ' For the last row, the one before it is opened first. With three rows,
                    ' deleting row 2 opens row 1, and removing row 2 leaves that index valid.
                    selectedIdx = rowIndex - 1
                    uiTrnPayrollPosting_OpenRow(selectedIdx)
                    Me.tbl_TrnPayrollPosting.Rows.RemoveAt(rowIndex)
                Else
                    ' For a middle row, the row is removed first, so the same index then points at
                    ' the following record. With three rows, deleting row 1 leaves the old row 2
                    ' at index 1, and that is what gets opened.
                    Me.tbl_TrnPayrollPosting.Rows.RemoveAt(rowIndex)
                    uiTrnPayrollPosting_OpenRow(rowIndex)
                End If
            Else
                ' With no row left to show, the temp table that held the opened record is cleared
                ' before the last row is removed.
                tbl_TrnPayrollPosting_Temp.Clear()
                Me.tbl_TrnPayrollPosting.Rows.RemoveAt(rowIndex)
            End If

        Catch exp As OleDbException
            ' The OleDbException catch comes before the general one so provider errors get their
            ' own title; the general catch below shows only the message.
            MessageBox.Show(exp.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Catch exp As Exception
            MessageBox.Show(exp.Message)

        Finally
        End Try

    End Function
#End Region


End Class
