' Saves project master rows to the database for the uiTrnMaster_Project class through two stored
' procedures. The single method builds an insert command and an update command with the same
' positional parameter list, binds each parameter to a column of the passed DataTable, enlists
' both commands in the caller's transaction and hands them to an OleDbDataAdapter. The adapter
' then sends each added or modified row to the matching procedure. On success the class-level
' table tbl_MstProject_Temp is emptied and refilled from the saved table. On failure the error is
' rethrown with a location prefix, and commit or rollback is left to the caller.
Imports System.Data.OleDb
Partial Public Class uiTrnMaster_Project
    Inherits GALREZA.uiBase

    ''' <summary>
    ''' Returns True only after every row change in objTbl has been sent; any failure surfaces as an
    ''' exception instead, so the function never returns False. dbConn and dbTrans are used as given
    ''' and must belong together, because both commands are bound to dbConn and enlisted in dbTrans.
    ''' objTbl must carry columns named like each parameter's source column so the adapter can read
    ''' a value for each row.
    ''' </summary>
    Private Function uiTrnMaster_Project_SaveMaster(ByRef dbConn As OleDb.OleDbConnection, ByRef dbTrans As OleDb.OleDbTransaction, ByVal objTbl As DataTable) As Boolean
        '------------------------------------------------------------------------
        ' Create Insert and Update Command for OleDbDataAdapter

        Dim dbCmdInsert As New OleDb.OleDbCommand("bgt03_MstProject_Insert", dbConn)
        ' With CommandType.StoredProcedure the command text is taken as a procedure name, and the
        ' OLE DB provider passes parameters by position rather than by name. The order of the Add
        ' calls below must therefore match the parameter order of bgt03_MstProject_Insert.
        dbCmdInsert.CommandType = CommandType.StoredProcedure
        '@project_id 	varchar(50),
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@project_id", OleDb.OleDbType.VarWChar, col_RateRev1, "project_id"))
        '	     @project_date	datetime,
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@project_date", OleDb.OleDbType.DBTimeStamp, 4, "project_date"))
        '		 @project_name	varchar(50),
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@project_name", OleDb.OleDbType.VarWChar, 50, "project_name"))
        '		 @project_descr	varchar(255),
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@project_descr", OleDb.OleDbType.VarWChar, 255, "project_descr"))
        '		 @project_idr	money,
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@project_idr", OleDb.OleDbType.Decimal, 9, ParameterDirection.Input, False, col_IdrRev1, 2, "project_idr", DataRowVersion.Current, Nothing))
        '		 @project_foreign	money,
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@project_foreign", OleDb.OleDbType.Decimal, 9, ParameterDirection.Input, False, col_IdrRev1, 2, "project_foreign", DataRowVersion.Current, Nothing))
        '		 @project_foreignrate	money,
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@project_foreignrate", OleDb.OleDbType.Decimal, 9, ParameterDirection.Input, False, col_IdrRev1, 2, "project_foreignrate", DataRowVersion.Current, Nothing))
        '		 @project_createdate	datetime,
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@project_createdate", OleDb.OleDbType.DBTimeStamp, 4, "project_createdate"))
        '		 @project_createby	varchar(50),
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@project_createby", OleDb.OleDbType.VarWChar, 50, "project_createby"))
        '		 @project_modifydate	datetime,
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@project_modifydate", OleDb.OleDbType.DBTimeStamp, 4, "project_modifydate"))
        '		 @project_modifyby	varchar(50),
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@project_modifyby", OleDb.OleDbType.VarWChar, 50, "project_modifyby"))
        '		 @project_isclosed	int,
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@project_isclosed", OleDb.OleDbType.Integer, 4, "project_isclosed"))
        '		 @project_isgroup	int,
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@project_isgroup", OleDb.OleDbType.Boolean, 1, "project_isgroup"))
        '		 @project_datestart	datetime,
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@project_datestart", OleDb.OleDbType.DBTimeStamp, 4, "project_datestart"))
        '		 @project_weight	money,
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@project_weight", OleDb.OleDbType.Decimal, 9, ParameterDirection.Input, False, col_IdrRev1, 2, "project_weight", DataRowVersion.Current, Nothing))
        '		 @project_duration	int,
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@project_duration", OleDb.OleDbType.Integer, 4, "project_duration"))
        '		 @project_path	varchar(1000),
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@project_path", OleDb.OleDbType.VarWChar, 1000, "project_path"))
        '	     @project_parent	varchar(50),
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@project_parent", OleDb.OleDbType.VarWChar, col_RateRev1, "project_parent"))
        '		 @project_requirement	varchar(1000),
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@project_requirement", OleDb.OleDbType.VarWChar, 1000, "project_requirement"))
        '		 @project_type	varchar(50),
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@project_type", OleDb.OleDbType.VarWChar, 50, "project_type"))
        '		 @currency_id	varchar(10),
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@currency_id", OleDb.OleDbType.VarWChar, col_project_isgroup, "currency_id"))
        '		 @region_id	varchar(5),
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@region_id", OleDb.OleDbType.VarWChar, 5, "region_id"))
        '	     @struktur_id	varchar(7),
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@strukturunit_id", OleDb.OleDbType.VarWChar, 7, "strukturunit_id"))
        '		 @channel_id	varchar(50),
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@channel_id", OleDb.OleDbType.VarWChar, 50, "channel_id"))
        '		 @project_interval	int,
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@project_interval", OleDb.OleDbType.Integer, 4, "project_interval"))
        '		 @project_qty	money,
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@project_qty", OleDb.OleDbType.Decimal, 9, ParameterDirection.Input, False, col_IdrRev1, 2, "project_qty", DataRowVersion.Current, Nothing))
        '		 @project_unitprice	money,
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@project_unitprice", OleDb.OleDbType.Decimal, 9, ParameterDirection.Input, False, col_IdrRev1, 2, "project_unitprice", DataRowVersion.Current, Nothing))
        '		 @project_unitid	varchar(20),
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@project_unitid", OleDb.OleDbType.VarWChar, col_RateRev1, "project_unitid"))
        '		 @projectprogress_percentage	money,
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@projectprogress_percentage", OleDb.OleDbType.Decimal, 9, ParameterDirection.Input, False, col_IdrRev1, 2, "projectprogress_percentage", DataRowVersion.Current, Nothing))
        '		 @projectprogress_date	datetime,
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@projectprogress_date", OleDb.OleDbType.DBTimeStamp, 4, "projectprogress_date"))
        '		 @projectprogress_createby	varchar(50), 
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@projectprogress_createby", OleDb.OleDbType.VarWChar, 50))
        '     @project_idext varchar(50))
        '     @project_idr_Rev1      money,
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@project_idext", OleDb.OleDbType.VarWChar, 50, "project_idext"))
        ' The two revision sets, rev1 and rev2, each send an IDR amount, a foreign amount and a
        ' foreign rate, all with the same decimal precision and scale as the base amounts.
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@project_idr_rev1", OleDb.OleDbType.Decimal, 9, ParameterDirection.Input, False, col_IdrRev1, 2, "project_idr_rev1", DataRowVersion.Current, Nothing))
        '     @project_foreign_rev1  money,
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@project_foreign_rev1", OleDb.OleDbType.Decimal, 9, ParameterDirection.Input, False, col_IdrRev1, 2, "project_foreign_rev1", DataRowVersion.Current, Nothing))
        '     @project_foreignrate_rev1 
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@project_foreignrate_rev1", OleDb.OleDbType.Decimal, 9, ParameterDirection.Input, False, col_IdrRev1, 2, "project_foreignrate_rev1", DataRowVersion.Current, Nothing))
        '     @project_idr_Rev2      money,
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@project_idr_rev2", OleDb.OleDbType.Decimal, 9, ParameterDirection.Input, False, col_IdrRev1, 2, "project_idr_rev2", DataRowVersion.Current, Nothing))
        '     @project_foreign_rev2  money,
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@project_foreign_rev2", OleDb.OleDbType.Decimal, 9, ParameterDirection.Input, False, col_IdrRev1, 2, "project_foreign_rev2", DataRowVersion.Current, Nothing))
        '     @project_foreignrate_rev2 
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@project_foreignrate_rev2", OleDb.OleDbType.Decimal, 9, ParameterDirection.Input, False, col_IdrRev1, 2, "project_foreignrate_rev2", DataRowVersion.Current, Nothing))
        '     @project_isapproved    bit,
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@project_isapproved", OleDb.OleDbType.Boolean, 1, "project_isapproved"))
        '     @projectprogress_descr    varchar(100))
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@projectprogress_descr", OleDb.OleDbType.VarWChar, 100, "projectprogress_descr"))

        ' @projectprogress_createby is the one parameter added without a source column, so the
        ' adapter does not fill it from the row. Its fixed Value of UserName is set here once and
        ' goes out unchanged for every inserted row. It still keeps its slot in the positional
        ' list, so removing it would shift every later value.
        dbCmdInsert.Parameters.Item("@projectprogress_createby").Value = UserName

        '***********************
        ' Create UpdateCommand
        Dim dbCmdUpdate As New OleDb.OleDbCommand("bgt03_MstProject_Update", dbConn)
        ' The update command repeats the insert list exactly: the same 40 parameters, types, sizes
        ' and source columns, in the same order. A signature change in either stored procedure
        ' needs the matching list here or above kept in step.
        dbCmdUpdate.CommandType = CommandType.StoredProcedure
        '		 @project_id	varchar(50), 
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@project_id", OleDb.OleDbType.VarWChar, col_RateRev1, "project_id"))
        '		 @project_date	datetime, 
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@project_date", OleDb.OleDbType.DBTimeStamp, 4, "project_date"))
        '		 @project_name	varchar(50), 
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@project_name", OleDb.OleDbType.VarWChar, 50, "project_name"))
        '		 @project_descr	varchar(255), 
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@project_descr", OleDb.OleDbType.VarWChar, 255, "project_descr"))
        '		 @project_idr	money, 
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@project_idr", OleDb.OleDbType.Decimal, 9, ParameterDirection.Input, False, col_IdrRev1, 2, "project_idr", DataRowVersion.Current, Nothing))
        '		 @project_foreign	money, 
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@project_foreign", OleDb.OleDbType.Decimal, 9, ParameterDirection.Input, False, col_IdrRev1, 2, "project_foreign", DataRowVersion.Current, Nothing))
        '		 @project_foreignrate	money, 
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@project_foreignrate", OleDb.OleDbType.Decimal, 9, ParameterDirection.Input, False, col_IdrRev1, 2, "project_foreignrate", DataRowVersion.Current, Nothing))
        '		 @project_createdate	datetime, 
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@project_createdate", OleDb.OleDbType.DBTimeStamp, 4, "project_createdate"))
        '		 @project_createby	varchar(50), 
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@project_createby", OleDb.OleDbType.VarWChar, 50, "project_createby"))
        '		 @project_modifydate	datetime, 
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@project_modifydate", OleDb.OleDbType.DBTimeStamp, 4, "project_modifydate"))
        '		 @project_modifyby	varchar(50), 
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@project_modifyby", OleDb.OleDbType.VarWChar, 50, "project_modifyby"))
        '		 @project_isclosed	int, 
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@project_isclosed", OleDb.OleDbType.Integer, 4, "project_isclosed"))
        '		 @project_isgroup	int, 
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@project_isgroup", OleDb.OleDbType.Boolean, 1, "project_isgroup"))
        '		 @project_datestart	datetime, 
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@project_datestart", OleDb.OleDbType.DBTimeStamp, 4, "project_datestart"))
        '		 @project_weight	money, 
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@project_weight", OleDb.OleDbType.Decimal, 9, ParameterDirection.Input, False, col_IdrRev1, 2, "project_weight", DataRowVersion.Current, Nothing))
        '		 @project_duration	int, 
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@project_duration", OleDb.OleDbType.Integer, 4, "project_duration"))
        '		 @project_path	varchar(1000), 
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@project_path", OleDb.OleDbType.VarWChar, 1000, "project_path"))
        '		 @project_parent	varchar(50), 
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@project_parent", OleDb.OleDbType.VarWChar, col_RateRev1, "project_parent"))
        '		 @project_requirement	varchar(1000), 
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@project_requirement", OleDb.OleDbType.VarWChar, 1000, "project_requirement"))
        '		 @project_type	varchar(50), 
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@project_type", OleDb.OleDbType.VarWChar, 50, "project_type"))
        '		 @currency_id	varchar(10), 
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@currency_id", OleDb.OleDbType.VarWChar, col_project_isgroup, "currency_id"))
        '		 @region_id	varchar(5), 
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@region_id", OleDb.OleDbType.VarWChar, 5, "region_id"))
        '		 @struktur_id	varchar(7), 
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@strukturunit_id", OleDb.OleDbType.VarWChar, 7, "strukturunit_id"))
        '		 @channel_id	varchar(50), 
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@channel_id", OleDb.OleDbType.VarWChar, 50, "channel_id"))
        '		 @project_interval	int, 
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@project_interval", OleDb.OleDbType.Integer, 4, "project_interval"))
        '		 @project_qty	money, 
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@project_qty", OleDb.OleDbType.Decimal, 9, ParameterDirection.Input, False, col_IdrRev1, 2, "project_qty", DataRowVersion.Current, Nothing))
        '		 @project_unitprice	money, 
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@project_unitprice", OleDb.OleDbType.Decimal, 9, ParameterDirection.Input, False, col_IdrRev1, 2, "project_unitprice", DataRowVersion.Current, Nothing))
        '		 @project_unitid	varchar(20), 
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@project_unitid", OleDb.OleDbType.VarWChar, col_RateRev1, "project_unitid"))
        '		 @projectprogress_percentage	money, 
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@projectprogress_percentage", OleDb.OleDbType.Decimal, 9, ParameterDirection.Input, False, col_IdrRev1, 2, "projectprogress_percentage", DataRowVersion.Current, Nothing))
        '		 @projectprogress_date	datetime, 
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@projectprogress_date", OleDb.OleDbType.DBTimeStamp, 4, "projectprogress_date"))
        '		 @projectprogress_createby	varchar(50), 
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@projectprogress_createby", OleDb.OleDbType.VarWChar, 50))
        ' @project_idext follows @projectprogress_createby in both lists, and keeping this
        ' position is what lets the positional binding line up with bgt03_MstProject_Update.
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@project_idext", OleDb.OleDbType.VarWChar, 50, "project_idext"))
        '     @project_idr_Rev1      money,
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@project_idr_rev1", OleDb.OleDbType.Decimal, 9, ParameterDirection.Input, False, col_IdrRev1, 2, "project_idr_rev1", DataRowVersion.Current, Nothing))
        '     @project_foreign_rev1  money,
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@project_foreign_rev1", OleDb.OleDbType.Decimal, 9, ParameterDirection.Input, False, col_IdrRev1, 2, "project_foreign_rev1", DataRowVersion.Current, Nothing))
        '     @project_foreignrate_rev1 
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@project_foreignrate_rev1", OleDb.OleDbType.Decimal, 9, ParameterDirection.Input, False, col_IdrRev1, 2, "project_foreignrate_rev1", DataRowVersion.Current, Nothing))
        '     @project_idr_Rev2      money,
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@project_idr_rev2", OleDb.OleDbType.Decimal, 9, ParameterDirection.Input, False, col_IdrRev1, 2, "project_idr_rev2", DataRowVersion.Current, Nothing))
        '     @project_foreign_rev2  money,
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@project_foreign_rev2", OleDb.OleDbType.Decimal, 9, ParameterDirection.Input, False, col_IdrRev1, 2, "project_foreign_rev2", DataRowVersion.Current, Nothing))
        '     @project_foreignrate_rev2 
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@project_foreignrate_rev2", OleDb.OleDbType.Decimal, 9, ParameterDirection.Input, False, col_IdrRev1, 2, "project_foreignrate_rev2", DataRowVersion.Current, Nothing))
        '     @project_isapproved    bit,
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@project_isapproved", OleDb.OleDbType.Boolean, 1, "project_isapproved"))
        '     @projectprogress_descr    varchar(100))

        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@projectprogress_descr", OleDb.OleDbType.VarWChar, 100, "projectprogress_descr"))
        ' As on the insert side, this fixed value is sent for every modified row, so each update
        ' passes the current UserName rather than any value held in the row.
        dbCmdUpdate.Parameters.Item("@projectprogress_createby").Value = UserName

        ' Both commands must join the caller's transaction, because when the connection has a
        ' pending transaction an OleDbCommand without a matching Transaction fails on execution.
        ' Commit or rollback stays with the caller.
        dbCmdInsert.Transaction = dbTrans
        dbCmdUpdate.Transaction = dbTrans
        '***********************
        ' Create DataAdapter and Setting Property 
        Dim dbAdapter As New OleDb.OleDbDataAdapter
        ' No DeleteCommand is assigned, so only Added and Modified rows have a command to run. A
        ' row in Deleted state makes Update raise an exception, which the Catch blocks below
        ' rewrap.
        dbAdapter.UpdateCommand = dbCmdUpdate
        dbAdapter.InsertCommand = dbCmdInsert

        '***********************
        ' Execute Update method
        Try
            ' Update walks objTbl row by row and picks the command from each row's state. For
            ' example, two Added rows and one Modified row lead to two calls of
            ' bgt03_MstProject_Insert and one of bgt03_MstProject_Update, and unchanged rows are
            ' skipped. By default each row that succeeds has its changes accepted, and the first
            ' failing row stops the run with an exception.
            dbAdapter.Update(objTbl)
            ' The class-level table is emptied before the merge so that it ends up holding the
            ' rows of objTbl as saved, not those rows mixed with whatever it held before.
            tbl_MstProject_Temp.Clear()
            ' Merge copies the rows of objTbl in. Under the default schema action it also adds any
            ' columns that objTbl has and tbl_MstProject_Temp lacks.
            tbl_MstProject_Temp.Merge(objTbl)
        Catch ex As OleDb.OleDbException
            ' Database errors from the provider are caught first and get an extra OLE DB Error
            ' prefix ahead of the provider message. The order of the two Catch blocks matters,
            ' since the general one would otherwise catch these too.
            Throw New Exception("Error Saving Data at Me.uiTrnMaster_Project_SaveMaster(tbl_MstProject_Temp_Changes)" + vbCrLf + "OLE DB Error: " + ex.Message)
        Catch ex As Exception
            ' Any other failure, such as a row state with no command assigned, is rethrown with
            ' the same location text. Only the message is carried over into the new exception.
            Throw New Exception("Error Saving Data at Me.uiTrnMaster_Project_SaveMaster(tbl_MstProject_Temp_Changes)" + vbCrLf + ex.Message)
        End Try
        ' Reached only when Update and the merge both finish without an exception.
        Return True
    End Function

End Class
