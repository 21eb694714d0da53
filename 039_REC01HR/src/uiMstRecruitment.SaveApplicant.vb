' Saves a recruitment applicant and its education and training-experience rows through stored
' procedures, inside a connection and transaction that the caller supplies. Each function builds
' its OleDbCommands, gives them to a new OleDbDataAdapter and calls Update on the DataTable it is
' passed, so each DataRow's RowState decides which procedure runs for it. The master save must run
' first: it writes the saved key back into the ByRef Recruitment_id, and the two detail saves then
' bind that key as a fixed value on every child command. Any failure is rethrown as a plain
' Exception whose message names the function, and commit or rollback is left to the caller. A
' function that finishes returns True.
Imports System.Data.OleDb
Imports System.Math

Partial Public Class uiMstRecruitment
    Inherits REC01HR.uiBase


#Region "Save New Record"

    ''' <summary>
    ''' Writes the master applicant rows in objTbl, where Added rows go to the insert procedure and
    ''' Modified rows go to the update procedure. No DeleteCommand is assigned, so a Deleted row
    ''' makes the adapter raise an error, and the general Catch rewraps it. On success the key of
    ''' the first row is returned through Recruitment_id and the class-level tbl_MstRecruitment_Temp
    ''' is refreshed, which is why this must be called before the detail saves.
    ''' </summary>
    Private Function uiMstRecruitment_SaveMaster(ByRef dbConn As OleDbConnection, ByRef dbTrans As OleDbTransaction, ByRef Recruitment_id As Object, objTbl As DataTable, MasterDataState As DataRowState) As Boolean

        ' Both commands carry the same parameter list in the same order. With the OLE DB provider,
        ' stored-procedure parameters are bound by position, not by name, so the order of the Add
        ' calls must match the procedure's declared parameters.
        Dim insCmd, updCmd As OleDbCommand

        '# Add Record ---------------------------------------------------------------------------------------------
        insCmd = New OleDbCommand("empMstRecruitment_Insert", dbConn)
        ' With CommandType.StoredProcedure, the command text is read as a procedure name rather
        ' than as SQL.
        insCmd.CommandType = CommandType.StoredProcedure

        ' The fourth constructor argument is the SourceColumn, so for each row the adapter copies
        ' that column's value into the parameter. The size caps the string length sent for it.
        insCmd.Parameters.Add(New OleDbParameter("@Recruitment_id", OleDb.OleDbType.VarWChar, 100, "Recruitment_id"))
        insCmd.Parameters.Add(New OleDbParameter("@Recruitment_name", OleDb.OleDbType.VarWChar, 50, "Recruitment_name"))
        insCmd.Parameters.Add(New OleDbParameter("@Recruitment_personalid", OleDb.OleDbType.VarWChar, 50, "Recruitment_personalid"))
        ' DBTimeStamp is a date-and-time parameter. A DBNull in the row column is passed through
        ' to the procedure as a null.
        insCmd.Parameters.Add(New OleDbParameter("@Recruitment_entrydate", OleDb.OleDbType.DBTimeStamp, 8, "Recruitment_entrydate"))
        insCmd.Parameters.Add(New OleDbParameter("@Recruitment_outdate", OleDb.OleDbType.DBTimeStamp, 8, "Recruitment_outdate"))
        insCmd.Parameters.Add(New OleDbParameter("@Recruitment_placeofbirthid", OleDb.OleDbType.VarWChar, 100, "Recruitment_placeofbirthid"))
        insCmd.Parameters.Add(New OleDbParameter("@Recruitment_dateofbirth", OleDb.OleDbType.DBTimeStamp, 8, "Recruitment_dateofbirth"))
        insCmd.Parameters.Add(New OleDbParameter("@Recruitment_gender", OleDb.OleDbType.VarWChar, 15, "Recruitment_gender"))
        insCmd.Parameters.Add(New OleDbParameter("@Recruitment_religion", OleDb.OleDbType.VarWChar, 25, "Recruitment_religion"))
        insCmd.Parameters.Add(New OleDbParameter("@Recruitment_maritalstatus", OleDb.OleDbType.VarWChar, 25, "Recruitment_maritalstatus"))
        insCmd.Parameters.Add(New OleDbParameter("@Recruitment_bloodtype", OleDb.OleDbType.VarWChar, 5, "Recruitment_bloodtype"))
        insCmd.Parameters.Add(New OleDbParameter("@Recruitment_citizenship", OleDb.OleDbType.VarWChar, 50, "Recruitment_citizenship"))
        ' This longer constructor sets IsNullable False, precision 18 and scale 2, which allows up
        ' to 16 digits before the decimal point and 2 after it. The value comes from the Current
        ' version of the source column, and the Nothing initial value is replaced per row.
        insCmd.Parameters.Add(New OleDbParameter("@Recruitment_height", OleDb.OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, "Recruitment_height", DataRowVersion.Current, Nothing))
        insCmd.Parameters.Add(New OleDbParameter("@Recruitment_weight", OleDb.OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, "Recruitment_weight", DataRowVersion.Current, Nothing))
        insCmd.Parameters.Add(New OleDbParameter("@Recruitment_jamsostek", OleDb.OleDbType.VarWChar, 15, "Recruitment_jamsostek"))
        insCmd.Parameters.Add(New OleDbParameter("@Recruitment_fingerid", OleDb.OleDbType.VarWChar, 20, "Recruitment_fingerid"))
        insCmd.Parameters.Add(New OleDbParameter("@Recruitment_idno", OleDb.OleDbType.VarWChar, 30, "Recruitment_idno"))
        insCmd.Parameters.Add(New OleDbParameter("@Recruitment_address1", OleDb.OleDbType.VarWChar, 400, "Recruitment_address1"))
        insCmd.Parameters.Add(New OleDbParameter("@Recruitment_address2", OleDb.OleDbType.VarWChar, 400, "Recruitment_address2"))
        insCmd.Parameters.Add(New OleDbParameter("@Recruitment_notelp1", OleDb.OleDbType.VarWChar, 40, "Recruitment_notelp1"))
        insCmd.Parameters.Add(New OleDbParameter("@Recruitment_notelp2", OleDb.OleDbType.VarWChar, 40, "Recruitment_notelp2"))
        insCmd.Parameters.Add(New OleDbParameter("@Recruitment_npwp", OleDb.OleDbType.VarWChar, 15, "Recruitment_npwp"))
        insCmd.Parameters.Add(New OleDbParameter("@division_id", OleDb.OleDbType.VarWChar, 100, "division_id"))
        insCmd.Parameters.Add(New OleDbParameter("@department_id", OleDb.OleDbType.VarWChar, 100, "department_id"))
        insCmd.Parameters.Add(New OleDbParameter("@unit_id", OleDb.OleDbType.VarWChar, 100, "unit_id"))
        insCmd.Parameters.Add(New OleDbParameter("@grade_id", OleDb.OleDbType.VarWChar, 100, "grade_id"))
        insCmd.Parameters.Add(New OleDbParameter("@race_id", OleDb.OleDbType.VarWChar, 100, "race_id"))
        insCmd.Parameters.Add(New OleDbParameter("@Recruitment_photo", OleDb.OleDbType.VarWChar, 200, "Recruitment_photo"))
        insCmd.Parameters.Add(New OleDbParameter("@position_id", OleDb.OleDbType.VarWChar, 100, "position_id"))
        ' The Boolean parameter carries the soft-delete flag column as stored in the row; this
        ' method does not change it.
        insCmd.Parameters.Add(New OleDbParameter("@Recruitment_deleted", OleDb.OleDbType.Boolean, 1, "Recruitment_deleted"))
        insCmd.Parameters.Add(New OleDbParameter("@Recruitmenttype_id", OleDb.OleDbType.VarWChar, 100, "Recruitmenttype_id"))
        insCmd.Parameters.Add(New OleDbParameter("@Recruitmenttypedetail_id", OleDb.OleDbType.VarWChar, 100, "Recruitmenttypedetail_id"))
        insCmd.Parameters.Add(New OleDbParameter("@ptkp_id", OleDb.OleDbType.VarWChar, 100, "ptkp_id"))
        insCmd.Parameters.Add(New OleDbParameter("@office_id", OleDb.OleDbType.VarWChar, 100, "office_id"))
        insCmd.Parameters.Add(New OleDbParameter("@company_id", OleDb.OleDbType.VarWChar, 100, "company_id"))
        ' Integer parameter of size 4, filled from the flag column of each row.
        insCmd.Parameters.Add(New OleDbParameter("@Recruitment_jamsostekflag", OleDb.OleDbType.Integer, 4, "Recruitment_jamsostekflag"))
        ' The create and modify audit columns are taken from the row as it stands, so whoever
        ' fills the row must set them before this runs.
        insCmd.Parameters.Add(New OleDbParameter("@Recruitment_createdate", OleDb.OleDbType.DBTimeStamp, 8, "Recruitment_createdate"))
        insCmd.Parameters.Add(New OleDbParameter("@Recruitment_modifyby", OleDb.OleDbType.VarWChar, 40, "Recruitment_modifyby"))
        insCmd.Parameters.Add(New OleDbParameter("@Recruitment_modifydate", OleDb.OleDbType.DBTimeStamp, 8, "Recruitment_modifydate"))
        insCmd.Parameters.Add(New OleDbParameter("@Recruitment_createby", OleDb.OleDbType.VarWChar, 40, "Recruitment_createby"))


        '# Update Record ------------------------------------------------------------------------------------------
        updCmd = New OleDbCommand("empMstRecruitment_Update", dbConn)
        updCmd.CommandType = CommandType.StoredProcedure

        ' The key is bound from the row's own Recruitment_id column, so the update procedure can
        ' only locate the record if the row already holds its key.
        updCmd.Parameters.Add(New OleDbParameter("@Recruitment_id", OleDb.OleDbType.VarWChar, 100, "Recruitment_id"))
        updCmd.Parameters.Add(New OleDbParameter("@Recruitment_name", OleDb.OleDbType.VarWChar, 50, "Recruitment_name"))
        updCmd.Parameters.Add(New OleDbParameter("@Recruitment_personalid", OleDb.OleDbType.VarWChar, 50, "Recruitment_personalid"))
        updCmd.Parameters.Add(New OleDbParameter("@Recruitment_entrydate", OleDb.OleDbType.DBTimeStamp, 8, "Recruitment_entrydate"))
        updCmd.Parameters.Add(New OleDbParameter("@Recruitment_outdate", OleDb.OleDbType.DBTimeStamp, 8, "Recruitment_outdate"))
        updCmd.Parameters.Add(New OleDbParameter("@Recruitment_placeofbirthid", OleDb.OleDbType.VarWChar, 100, "Recruitment_placeofbirthid"))
        updCmd.Parameters.Add(New OleDbParameter("@Recruitment_dateofbirth", OleDb.OleDbType.DBTimeStamp, 8, "Recruitment_dateofbirth"))
        updCmd.Parameters.Add(New OleDbParameter("@Recruitment_gender", OleDb.OleDbType.VarWChar, 15, "Recruitment_gender"))
        updCmd.Parameters.Add(New OleDbParameter("@Recruitment_religion", OleDb.OleDbType.VarWChar, 25, "Recruitment_religion"))
        updCmd.Parameters.Add(New OleDbParameter("@Recruitment_maritalstatus", OleDb.OleDbType.VarWChar, 25, "Recruitment_maritalstatus"))
        updCmd.Parameters.Add(New OleDbParameter("@Recruitment_bloodtype", OleDb.OleDbType.VarWChar, 5, "Recruitment_bloodtype"))
        updCmd.Parameters.Add(New OleDbParameter("@Recruitment_citizenship", OleDb.OleDbType.VarWChar, 50, "Recruitment_citizenship"))
        updCmd.Parameters.Add(New OleDbParameter("@Recruitment_height", OleDb.OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, "Recruitment_height", DataRowVersion.Current, Nothing))
        updCmd.Parameters.Add(New OleDbParameter("@Recruitment_weight", OleDb.OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, "Recruitment_weight", DataRowVersion.Current, Nothing))
        updCmd.Parameters.Add(New OleDbParameter("@Recruitment_jamsostek", OleDb.OleDbType.VarWChar, 15, "Recruitment_jamsostek"))
        updCmd.Parameters.Add(New OleDbParameter("@Recruitment_fingerid", OleDb.OleDbType.VarWChar, 20, "Recruitment_fingerid"))
        updCmd.Parameters.Add(New OleDbParameter("@Recruitment_idno", OleDb.OleDbType.VarWChar, 30, "Recruitment_idno"))
        updCmd.Parameters.Add(New OleDbParameter("@Recruitment_address1", OleDb.OleDbType.VarWChar, 400, "Recruitment_address1"))
        updCmd.Parameters.Add(New OleDbParameter("@Recruitment_address2", OleDb.OleDbType.VarWChar, 400, "Recruitment_address2"))
        updCmd.Parameters.Add(New OleDbParameter("@Recruitment_notelp1", OleDb.OleDbType.VarWChar, 40, "Recruitment_notelp1"))
        updCmd.Parameters.Add(New OleDbParameter("@Recruitment_notelp2", OleDb.OleDbType.VarWChar, 40, "Recruitment_notelp2"))
        updCmd.Parameters.Add(New OleDbParameter("@Recruitment_npwp", OleDb.OleDbType.VarWChar, 15, "Recruitment_npwp"))
        updCmd.Parameters.Add(New OleDbParameter("@division_id", OleDb.OleDbType.VarWChar, 100, "division_id"))
        updCmd.Parameters.Add(New OleDbParameter("@department_id", OleDb.OleDbType.VarWChar, 100, "department_id"))
        updCmd.Parameters.Add(New OleDbParameter("@unit_id", OleDb.OleDbType.VarWChar, 100, "unit_id"))
        updCmd.Parameters.Add(New OleDbParameter("@grade_id", OleDb.OleDbType.VarWChar, 100, "grade_id"))
        updCmd.Parameters.Add(New OleDbParameter("@race_id", OleDb.OleDbType.VarWChar, 100, "race_id"))
        updCmd.Parameters.Add(New OleDbParameter("@Recruitment_photo", OleDb.OleDbType.VarWChar, 200, "Recruitment_photo"))
        updCmd.Parameters.Add(New OleDbParameter("@position_id", OleDb.OleDbType.VarWChar, 100, "position_id"))
        updCmd.Parameters.Add(New OleDbParameter("@Recruitment_deleted", OleDb.OleDbType.Boolean, 1, "Recruitment_deleted"))
        updCmd.Parameters.Add(New OleDbParameter("@Recruitmenttype_id", OleDb.OleDbType.VarWChar, 100, "Recruitmenttype_id"))
        updCmd.Parameters.Add(New OleDbParameter("@Recruitmenttypedetail_id", OleDb.OleDbType.VarWChar, 100, "Recruitmenttypedetail_id"))
        updCmd.Parameters.Add(New OleDbParameter("@ptkp_id", OleDb.OleDbType.VarWChar, 100, "ptkp_id"))
        updCmd.Parameters.Add(New OleDbParameter("@office_id", OleDb.OleDbType.VarWChar, 100, "office_id"))
        updCmd.Parameters.Add(New OleDbParameter("@company_id", OleDb.OleDbType.VarWChar, 100, "company_id"))
        updCmd.Parameters.Add(New OleDbParameter("@Recruitment_jamsostekflag", OleDb.OleDbType.Integer, 4, "Recruitment_jamsostekflag"))
        updCmd.Parameters.Add(New OleDbParameter("@Recruitment_createdate", OleDb.OleDbType.DBTimeStamp, 8, "Recruitment_createdate"))
        updCmd.Parameters.Add(New OleDbParameter("@Recruitment_modifyby", OleDb.OleDbType.VarWChar, 40, "Recruitment_modifyby"))
        updCmd.Parameters.Add(New OleDbParameter("@Recruitment_modifydate", OleDb.OleDbType.DBTimeStamp, 8, "Recruitment_modifydate"))
        updCmd.Parameters.Add(New OleDbParameter("@Recruitment_createby", OleDb.OleDbType.VarWChar, 40, "Recruitment_createby"))


        ' A command on a connection with a pending local transaction must have its Transaction set
        ' to that transaction, or executing it raises an error. This also puts these writes in the
        ' same unit of work as the detail saves.
        insCmd.Transaction = dbTrans
        updCmd.Transaction = dbTrans

        '# Syncronize Table -------------------------------------------------------------------------


        Dim DA As OleDbDataAdapter
        ' Only Update is called on this adapter, so no SelectCommand is needed.
        DA = New OleDbDataAdapter()
        DA.UpdateCommand = updCmd
        DA.InsertCommand = insCmd

        Try

            ' Visits every row and runs the insert or update command by RowState; Unchanged rows
            ' are skipped, and an empty table issues no commands. After each row succeeds the
            ' adapter accepts its changes, so the rows leave here Unchanged.
            DA.Update(objTbl)

            ' Reads the key from the first row after the update, so whatever that row holds at
            ' this point becomes the key for the detail saves. If the table has no rows, Rows(0)
            ' raises and the general Catch rewraps the error.
            Recruitment_id = objTbl.Rows(0)("Recruitment_id")
            ' Clearing before merging replaces the cached copy instead of adding to it. The merged
            ' rows were already accepted by the adapter, so they arrive with no pending changes.
            tbl_MstRecruitment_Temp.Clear()
            tbl_MstRecruitment_Temp.Merge(objTbl)


        Catch odbEX As OleDb.OleDbException

            ' OleDbException is caught ahead of the general handler so that provider errors get
            ' the "OLE DB Error:" prefix. Only the message text is carried into the new exception.
            Throw New Exception("Error Saving Data at Me.uiMstRecruitment_SaveMaster(tbl_MstRecruitment_Temp_Changes)" + vbCrLf + _
                                "OLE DB Error: " + odbEX.Message)

        Catch ex As Exception

            ' Catches every other failure, such as a missing row, a Deleted row with no command,
            ' or a bad cast of a column value.
            Throw New Exception("Error Saving Data at Me.uiMstRecruitment_SaveMaster(tbl_MstRecruitment_Temp_Changes)" + vbCrLf + _
                                ex.Message)

        End Try


        '============================================================================================

        Return True

    End Function

    ''' <summary>
    ''' Writes the education detail rows in objTbl, with insert, update and delete procedures chosen
    ''' by each row's RowState. The master key is bound once as a fixed value rather than read from
    ''' the rows, so every row is written under the key that the master save returned, whatever its
    ''' own parent column holds.
    ''' </summary>
    Private Function uiMstRecruitment_SaveDetil(ByRef dbConn As OleDbConnection, ByRef dbTrans As OleDbTransaction, ByRef Recruitment_id As Object, objTbl As DataTable, MasterDataState As DataRowState) As Boolean

        ' Unlike the master save, this save has a delete command, so rows removed from the detail
        ' table are deleted in the database.
        Dim insCmd, updCmd, delCmd As OleDbCommand

        insCmd = New OleDbCommand("empMstRecruitmenteducation_Insert", dbConn)
        insCmd.CommandType = CommandType.StoredProcedure

        ' This parameter has no SourceColumn, so the adapter never overwrites it from a row and
        ' the value assigned below stays in force.
        insCmd.Parameters.Add(New OleDbParameter("@Recruitment_id", OleDb.OleDbType.VarWChar, 40))
        insCmd.Parameters.Add(New OleDbParameter("@Recruitmenteducation_id", OleDb.OleDbType.VarWChar, 20, "Recruitmenteducation_id"))
        insCmd.Parameters.Add(New OleDbParameter("@Recruitmenteducation_level", OleDb.OleDbType.VarWChar, 100, "Recruitmenteducation_level"))
        insCmd.Parameters.Add(New OleDbParameter("@Recruitmenteducation_name", OleDb.OleDbType.VarWChar, 400, "Recruitmenteducation_name"))
        ' The start and end years are sent as 4-byte integers taken from the row. This method does
        ' not check that the start year is not after the end year.
        insCmd.Parameters.Add(New OleDbParameter("@Recruitmenteducation_startyear", OleDb.OleDbType.Integer, 4, "Recruitmenteducation_startyear"))
        insCmd.Parameters.Add(New OleDbParameter("@Recruitmenteducation_endyear", OleDb.OleDbType.Integer, 4, "Recruitmenteducation_endyear"))
        insCmd.Parameters.Add(New OleDbParameter("@Recruitmenteducation_city", OleDb.OleDbType.VarWChar, 100, "Recruitmenteducation_city"))


        ' The conversion runs outside the Try, so a key that cannot be converted to String raises
        ' here without the function-name wrapper. One example is DBNull.
        insCmd.Parameters("@Recruitment_id").Value = CType(Recruitment_id, String)

        updCmd = New OleDbCommand("empMstRecruitmenteducation_Update", dbConn)
        updCmd.CommandType = CommandType.StoredProcedure

        ' The update procedure receives the same key and columns as the insert, in the same
        ' positional order.
        updCmd.Parameters.Add(New OleDbParameter("@Recruitment_id", OleDb.OleDbType.VarWChar, 40))
        updCmd.Parameters.Add(New OleDbParameter("@Recruitmenteducation_id", OleDb.OleDbType.VarWChar, 20, "Recruitmenteducation_id"))
        updCmd.Parameters.Add(New OleDbParameter("@Recruitmenteducation_level", OleDb.OleDbType.VarWChar, 100, "Recruitmenteducation_level"))
        updCmd.Parameters.Add(New OleDbParameter("@Recruitmenteducation_name", OleDb.OleDbType.VarWChar, 400, "Recruitmenteducation_name"))
        updCmd.Parameters.Add(New OleDbParameter("@Recruitmenteducation_startyear", OleDb.OleDbType.Integer, 4, "Recruitmenteducation_startyear"))
        updCmd.Parameters.Add(New OleDbParameter("@Recruitmenteducation_endyear", OleDb.OleDbType.Integer, 4, "Recruitmenteducation_endyear"))
        updCmd.Parameters.Add(New OleDbParameter("@Recruitmenteducation_city", OleDb.OleDbType.VarWChar, 100, "Recruitmenteducation_city"))

        ' The same key is set on each command separately, because each command owns its own
        ' parameter collection.
        updCmd.Parameters("@Recruitment_id").Value = CType(Recruitment_id, String)

        delCmd = New OleDbCommand("empMstRecruitmenteducation_Delete", dbConn)
        delCmd.CommandType = CommandType.StoredProcedure

        ' The delete procedure gets every detail column as well as the key and the detail id, so
        ' its signature must match this full positional list.
        delCmd.Parameters.Add(New OleDbParameter("@Recruitment_id", OleDb.OleDbType.VarWChar, 40))
        delCmd.Parameters.Add(New OleDbParameter("@Recruitmenteducation_id", OleDb.OleDbType.VarWChar, 20, "Recruitmenteducation_id"))
        delCmd.Parameters.Add(New OleDbParameter("@Recruitmenteducation_level", OleDb.OleDbType.VarWChar, 100, "Recruitmenteducation_level"))
        delCmd.Parameters.Add(New OleDbParameter("@Recruitmenteducation_name", OleDb.OleDbType.VarWChar, 400, "Recruitmenteducation_name"))
        delCmd.Parameters.Add(New OleDbParameter("@Recruitmenteducation_startyear", OleDb.OleDbType.Integer, 4, "Recruitmenteducation_startyear"))
        delCmd.Parameters.Add(New OleDbParameter("@Recruitmenteducation_endyear", OleDb.OleDbType.Integer, 4, "Recruitmenteducation_endyear"))
        delCmd.Parameters.Add(New OleDbParameter("@Recruitmenteducation_city", OleDb.OleDbType.VarWChar, 100, "Recruitmenteducation_city"))

        ' The fixed key on the delete command limits deletions to children of the master record
        ' that was just saved.
        delCmd.Parameters("@Recruitment_id").Value = CType(Recruitment_id, String)


        '=== Transaction OleDbCommand ==========================================================================================
        insCmd.Transaction = dbTrans
        ' Every command the adapter may run has to join the caller's transaction, including the
        ' delete.
        updCmd.Transaction = dbTrans
        delCmd.Transaction = dbTrans


        '=== Syncronize Table ===================================================================================================
        Dim DA As OleDbDataAdapter
        DA = New OleDbDataAdapter()
        DA.UpdateCommand = updCmd
        DA.InsertCommand = insCmd
        ' The adapter visits rows in table order and runs the command that matches each row's
        ' state, so inserts, updates and deletes can interleave within one call.
        DA.DeleteCommand = delCmd

        Try
            ' Nothing is merged back and Recruitment_id is only read here. After success the rows
            ' are accepted and Deleted rows are removed from objTbl.
            DA.Update(objTbl)
        Catch odbEX As OleDb.OleDbException

            ' Provider errors from any of the three procedures end up here with the
            ' education-table label.
            Throw New Exception("Error Saving Data at Me.uiMstRecruitment_SaveDetil(tbl_MstRecruitmenteducation_Changes)" + vbCrLf + _
                                "OLE DB Error: " + odbEX.Message)

        Catch ex As Exception

            ' Covers non-provider failures raised during Update, for example a value in a row
            ' column that the adapter cannot convert.
            Throw New Exception("Error Saving Data at Me.uiMstRecruitment_SaveDetil(tbl_MstRecruitmenteducation_Changes)" + vbCrLf + _
                                ex.Message)

        End Try

        '============================================================================================

        Return True
    End Function

    ''' <summary>
    ''' Writes the training-experience detail rows using the same pattern as the education save: a
    ''' fixed master key, source-bound detail columns, and RowState choosing among the insert,
    ''' update and delete procedures.
    ''' </summary>
    Private Function uiMstRecruitment_SaveTrainingExp(ByRef dbConn As OleDbConnection, ByRef dbTrans As OleDbTransaction, ByRef Recruitment_id As Object, objTbl As DataTable, MasterDataState As DataRowState) As Boolean

        ' One set of commands is built per call and used for every row in objTbl.
        Dim insCmd, updCmd, delCmd As OleDbCommand

        insCmd = New OleDbCommand("empMstRecruitmenttrainingexp_Insert", dbConn)
        insCmd.CommandType = CommandType.StoredProcedure

        ' The key parameter is declared with size 100 here and has no SourceColumn, so the value
        ' set below applies to every row.
        insCmd.Parameters.Add(New OleDbParameter("@Recruitment_id", OleDb.OleDbType.VarWChar, 100))
        insCmd.Parameters.Add(New OleDbParameter("@Recruitmenttrainingexp_id", OleDb.OleDbType.VarWChar, 100, "Recruitmenttrainingexp_id"))
        insCmd.Parameters.Add(New OleDbParameter("@Recruitmenttrainingexp_name", OleDb.OleDbType.VarWChar, 300, "Recruitmenttrainingexp_name"))
        ' The start and end periods are date-and-time values taken directly from the row. No
        ' ordering between them is enforced in this method.
        insCmd.Parameters.Add(New OleDbParameter("@Recruitmenttrainingexp_startperiod", OleDb.OleDbType.DBTimeStamp, 8, "Recruitmenttrainingexp_startperiod"))
        insCmd.Parameters.Add(New OleDbParameter("@Recruitmenttrainingexp_endperiod", OleDb.OleDbType.DBTimeStamp, 8, "Recruitmenttrainingexp_endperiod"))
        insCmd.Parameters.Add(New OleDbParameter("@Recruitmenttrainingexp_vendor", OleDb.OleDbType.VarWChar, 100, "Recruitmenttrainingexp_vendor"))
        insCmd.Parameters.Add(New OleDbParameter("@Recruitmenttrainingexp_place", OleDb.OleDbType.VarWChar, 300, "Recruitmenttrainingexp_place"))


        ' Converted before the Try, so a failed conversion escapes without the function-name
        ' prefix, as in the education save.
        insCmd.Parameters("@Recruitment_id").Value = CType(Recruitment_id, String)

        updCmd = New OleDbCommand("empMstRecruitmenttrainingexp_Update", dbConn)
        updCmd.CommandType = CommandType.StoredProcedure

        ' The update command repeats the insert's positional list, so the procedure must accept
        ' the parameters in this order.
        updCmd.Parameters.Add(New OleDbParameter("@Recruitment_id", OleDb.OleDbType.VarWChar, 100))
        updCmd.Parameters.Add(New OleDbParameter("@Recruitmenttrainingexp_id", OleDb.OleDbType.VarWChar, 100, "Recruitmenttrainingexp_id"))
        updCmd.Parameters.Add(New OleDbParameter("@Recruitmenttrainingexp_name", OleDb.OleDbType.VarWChar, 300, "Recruitmenttrainingexp_name"))
        updCmd.Parameters.Add(New OleDbParameter("@Recruitmenttrainingexp_startperiod", OleDb.OleDbType.DBTimeStamp, 8, "Recruitmenttrainingexp_startperiod"))
        updCmd.Parameters.Add(New OleDbParameter("@Recruitmenttrainingexp_endperiod", OleDb.OleDbType.DBTimeStamp, 8, "Recruitmenttrainingexp_endperiod"))
        updCmd.Parameters.Add(New OleDbParameter("@Recruitmenttrainingexp_vendor", OleDb.OleDbType.VarWChar, 100, "Recruitmenttrainingexp_vendor"))
        updCmd.Parameters.Add(New OleDbParameter("@Recruitmenttrainingexp_place", OleDb.OleDbType.VarWChar, 300, "Recruitmenttrainingexp_place"))

        ' The master key is fixed on the update command too, so an update cannot move a training
        ' row to another applicant.
        updCmd.Parameters("@Recruitment_id").Value = CType(Recruitment_id, String)

        delCmd = New OleDbCommand("empMstRecruitmenttrainingexp_Delete", dbConn)
        delCmd.CommandType = CommandType.StoredProcedure

        ' The delete procedure takes the full list of columns along with the key and detail id, in
        ' the same positional order.
        delCmd.Parameters.Add(New OleDbParameter("@Recruitment_id", OleDb.OleDbType.VarWChar, 100))
        delCmd.Parameters.Add(New OleDbParameter("@Recruitmenttrainingexp_id", OleDb.OleDbType.VarWChar, 100, "Recruitmenttrainingexp_id"))
        delCmd.Parameters.Add(New OleDbParameter("@Recruitmenttrainingexp_name", OleDb.OleDbType.VarWChar, 300, "Recruitmenttrainingexp_name"))
        delCmd.Parameters.Add(New OleDbParameter("@Recruitmenttrainingexp_startperiod", OleDb.OleDbType.DBTimeStamp, 8, "Recruitmenttrainingexp_startperiod"))
        delCmd.Parameters.Add(New OleDbParameter("@Recruitmenttrainingexp_endperiod", OleDb.OleDbType.DBTimeStamp, 8, "Recruitmenttrainingexp_endperiod"))
        delCmd.Parameters.Add(New OleDbParameter("@Recruitmenttrainingexp_vendor", OleDb.OleDbType.VarWChar, 100, "Recruitmenttrainingexp_vendor"))
        delCmd.Parameters.Add(New OleDbParameter("@Recruitmenttrainingexp_place", OleDb.OleDbType.VarWChar, 300, "Recruitmenttrainingexp_place"))

        ' The key is fixed so deletions apply only under the master record saved earlier in the
        ' transaction.
        delCmd.Parameters("@Recruitment_id").Value = CType(Recruitment_id, String)


        '=== Transaction OleDbCommand ==========================================================================================
        insCmd.Transaction = dbTrans
        ' All three commands share the caller's transaction, so a later failure and rollback by
        ' the caller undoes these writes as well.
        updCmd.Transaction = dbTrans
        delCmd.Transaction = dbTrans


        '=== Syncronize Table ===================================================================================================
        Dim DA As OleDbDataAdapter
        DA = New OleDbDataAdapter()
        DA.UpdateCommand = updCmd
        DA.InsertCommand = insCmd
        ' Assigning the DeleteCommand lets rows marked Deleted in objTbl reach the delete
        ' procedure instead of raising an error.
        DA.DeleteCommand = delCmd


        Try
            ' Runs the matching procedure for each changed row, and the table's accepted state
            ' after success mirrors what was written. The caller is expected to commit or roll
            ' back once all three saves have returned.
            DA.Update(objTbl)
        Catch odbEX As OleDb.OleDbException

            ' Provider errors are labelled with the training-experience table, so the caller can
            ' tell which of the three saves failed.
            Throw New Exception("Error Saving Data at Me.uiMstRecruitment_SaveTrainingExp(tbl_MstRecruitmenttrainingexp_Changes)" + vbCrLf + _
                                "OLE DB Error: " + odbEX.Message)

        Catch ex As Exception

            ' Non-provider failures keep only their message, prefixed with the same label.
            Throw New Exception("Error Saving Data at Me.uiMstRecruitment_SaveTrainingExp(tbl_MstRecruitmenttrainingexp_Changes)" + vbCrLf + _
                                ex.Message)

        End Try

        '============================================================================================

        Return True

    End Function


#End Region

End Class
