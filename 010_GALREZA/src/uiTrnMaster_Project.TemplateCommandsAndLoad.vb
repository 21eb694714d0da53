' Saves project template rows through two stored procedures inside the caller's transaction,
' deletes a project through the web service, switches the Save button on retrieve and on new, and
' sets up the form on load. On load the form reads its launch parameters when a browser hosts it,
' points the web service at ServiceUrl with an optional proxy, and adds the Save Template and
' Restore Template buttons to the toolstrip. In the main or standalone case it then merges program
' settings before filling cached lookup tables. The save function never commits or rolls back; the
' caller owns dbConn and dbTrans and decides. Approval state drives the Save button: retrieving an
' approved record turns it off, and starting a new record turns it back on.
Partial Public Class uiTrnMaster_Project
    Inherits GALREZA.uiBase

    'if save project template than run this function Save Template
    '----------------------------------------------------------------------------------------------------------------------------------

    Private Function uiTrnMaster_Project_SaveTemplate(ByRef dbConn As OleDb.OleDbConnection, ByRef dbTrans As OleDb.OleDbTransaction, ByVal objTbl As DataTable) As Boolean

        ' Builds an insert command and an update command on the same connection and binds each
        ' parameter to a column of objTbl by source column name. An OleDbDataAdapter then runs the
        ' matching command for each row: the insert procedure for rows in Added state and the
        ' update procedure for Modified rows. Unchanged rows send nothing. Only these two commands
        ' are set on the adapter. The function returns True once Update finishes and otherwise
        ' throws, so a caller never receives False from it.
        Dim InsertCommand As New OleDb.OleDbCommand("bgt03_MstProjecttemplate_Insert", dbConn)

        'bgt03_MstProjecttemplate_Insert 
        '----------------------------------------------------------------------------------------------------------------------------------

        InsertCommand.CommandType() = CommandType.StoredProcedure
        ' The OleDb provider passes stored procedure parameters by position, not by name, so the
        ' order of these Add calls must match the parameter order of
        ' bgt03_MstProjecttemplate_Insert. Inserting or moving one parameter shifts every value
        ' after it. The sizes given as col_RateRev1 and col_project_isgroup come from class
        ' members, so changing those members also changes these parameter widths.
        InsertCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_id", OleDb.OleDbType.VarWChar, col_RateRev1, "projecttemplate_id"))
        InsertCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_date", OleDb.OleDbType.DBTimeStamp, 4, "projecttemplate_date"))
        InsertCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_name", OleDb.OleDbType.VarWChar, 50, "projecttemplate_name"))
        InsertCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_descr", OleDb.OleDbType.VarWChar, 255, "projecttemplate_descr"))
        ' Decimal parameters take their precision from col_IdrRev1 and use a scale of 2. They read
        ' the Current version of the row and have Nothing as the default value.
        InsertCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_idr", OleDb.OleDbType.Decimal, 9, System.Data.ParameterDirection.Input, False, CByte(col_IdrRev1), CByte(2), "projecttemplate_idr", System.Data.DataRowVersion.Current, Nothing))
        InsertCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_foreign", OleDb.OleDbType.Decimal, 9, System.Data.ParameterDirection.Input, False, CByte(col_IdrRev1), CByte(2), "projecttemplate_foreign", System.Data.DataRowVersion.Current, Nothing))
        InsertCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_foreignrate", OleDb.OleDbType.Decimal, 9, System.Data.ParameterDirection.Input, False, CByte(col_IdrRev1), CByte(2), "projecttemplate_foreignrate", System.Data.DataRowVersion.Current, Nothing))
        InsertCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_createdate", OleDb.OleDbType.DBTimeStamp, 4, "projecttemplate_createdate"))
        InsertCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_createby", OleDb.OleDbType.VarWChar, 50, "projecttemplate_createby"))
        InsertCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_modifydate", OleDb.OleDbType.DBTimeStamp, 4, "projecttemplate_modifydate"))
        InsertCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_modifyby", OleDb.OleDbType.VarWChar, 50, "projecttemplate_modifyby"))
        InsertCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_isclosed", OleDb.OleDbType.Integer, 4, "projecttemplate_isclosed"))
        InsertCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_isgroup", OleDb.OleDbType.Boolean, 1, "projecttemplate_isgroup"))
        InsertCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_datestart", OleDb.OleDbType.DBTimeStamp, 4, "projecttemplate_datestart"))
        InsertCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_duration", OleDb.OleDbType.Integer, 4, "projecttemplate_duration"))
        InsertCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_path", OleDb.OleDbType.VarWChar, 1000, "projecttemplate_path"))
        InsertCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_parent", OleDb.OleDbType.VarWChar, col_RateRev1, "projecttemplate_parent"))
        InsertCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_requirement", OleDb.OleDbType.VarWChar, 1000, "projecttemplate_requirement"))
        InsertCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_type", OleDb.OleDbType.VarWChar, 50, "projecttemplate_type"))
        InsertCommand.Parameters.Add(New OleDb.OleDbParameter("@currency_id", OleDb.OleDbType.VarWChar, col_project_isgroup, "currency_id"))
        InsertCommand.Parameters.Add(New OleDb.OleDbParameter("@region_id", OleDb.OleDbType.VarWChar, 5, "region_id"))
        InsertCommand.Parameters.Add(New OleDb.OleDbParameter("@strukturunit_id", OleDb.OleDbType.VarWChar, 7, "strukturunit_id"))
        InsertCommand.Parameters.Add(New OleDb.OleDbParameter("@channel_id", OleDb.OleDbType.VarWChar, 50, "channel_id"))
        InsertCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_interval", OleDb.OleDbType.Integer, 4, "projecttemplate_interval"))
        InsertCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_qty", OleDb.OleDbType.Decimal, 9, System.Data.ParameterDirection.Input, False, CByte(col_IdrRev1), CByte(2), "projecttemplate_qty", System.Data.DataRowVersion.Current, Nothing))
        InsertCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_unitprice", OleDb.OleDbType.Decimal, 9, System.Data.ParameterDirection.Input, False, CByte(col_IdrRev1), CByte(2), "projecttemplate_unitprice", System.Data.DataRowVersion.Current, Nothing))
        InsertCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_unitid", OleDb.OleDbType.VarWChar, col_RateRev1, "projecttemplate_unitid"))
        ' The progress parameters are named projecttemplateprogress_ but read the table's
        ' projectprogress_ columns, so objTbl must carry columns under those names to send the
        ' percentage, date and description.
        InsertCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplateprogress_percentage", OleDb.OleDbType.Decimal, 9, System.Data.ParameterDirection.Input, False, CByte(col_IdrRev1), CByte(2), "projectprogress_percentage", System.Data.DataRowVersion.Current, Nothing))
        InsertCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplateprogress_date", OleDb.OleDbType.DBTimeStamp, 4, "projectprogress_date"))
        ' This parameter has no source column, so the adapter never fills it from a row. It keeps
        ' the value assigned below, and every row in one Update call gets the same UserName.
        InsertCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplateprogress_createby", OleDb.OleDbType.VarWChar, 50))
        InsertCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_idext", OleDb.OleDbType.VarWChar, 50, "projecttemplate_idext"))
        InsertCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_idr_rev1", OleDb.OleDbType.Decimal, 9, System.Data.ParameterDirection.Input, False, CByte(col_IdrRev1), CByte(2), "projecttemplate_idr_rev1", System.Data.DataRowVersion.Current, Nothing))
        InsertCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_foreign_rev1", OleDb.OleDbType.Decimal, 9, System.Data.ParameterDirection.Input, False, CByte(col_IdrRev1), CByte(2), "projecttemplate_foreign_rev1", System.Data.DataRowVersion.Current, Nothing))
        InsertCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_foreignrate_rev1", OleDb.OleDbType.Decimal, 9, System.Data.ParameterDirection.Input, False, CByte(col_IdrRev1), CByte(2), "projecttemplate_foreignrate_rev1", System.Data.DataRowVersion.Current, Nothing))
        InsertCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_idr_rev2", OleDb.OleDbType.Decimal, 9, System.Data.ParameterDirection.Input, False, CByte(col_IdrRev1), CByte(2), "projecttemplate_idr_rev2", System.Data.DataRowVersion.Current, Nothing))
        InsertCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_foreign_rev2", OleDb.OleDbType.Decimal, 9, System.Data.ParameterDirection.Input, False, CByte(col_IdrRev1), CByte(2), "projecttemplate_foreign_rev2", System.Data.DataRowVersion.Current, Nothing))
        InsertCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_foreignrate_rev2", OleDb.OleDbType.Decimal, 9, System.Data.ParameterDirection.Input, False, CByte(col_IdrRev1), CByte(2), "projecttemplate_foreignrate_rev2", System.Data.DataRowVersion.Current, Nothing))
        InsertCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_isapproved", OleDb.OleDbType.Boolean, 1, "projecttemplate_isapproved"))
        InsertCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplateprogress_descr", OleDb.OleDbType.VarWChar, 100, "projectprogress_descr"))
        InsertCommand.Parameters("@projecttemplateprogress_createby").Value = UserName

        'bgt03_MstProjecttemplate_Update
        '----------------------------------------------------------------------------------------------------------------------------------

        Dim UpdateCommand As New OleDb.OleDbCommand("bgt03_MstProjecttemplate_Update", dbConn)
        UpdateCommand.CommandType = CommandType.StoredProcedure
        ' Same parameter list and order as the insert command, but it is positional against
        ' bgt03_MstProjecttemplate_Update, so it must be kept in step with that procedure's own
        ' parameter order.
        UpdateCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_id", OleDb.OleDbType.VarWChar, col_RateRev1, "projecttemplate_id"))
        UpdateCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_date", OleDb.OleDbType.DBTimeStamp, 4, "projecttemplate_date"))
        UpdateCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_name", OleDb.OleDbType.VarWChar, 50, "projecttemplate_name"))
        UpdateCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_descr", OleDb.OleDbType.VarWChar, 255, "projecttemplate_descr"))
        UpdateCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_idr", OleDb.OleDbType.Decimal, 9, System.Data.ParameterDirection.Input, False, CByte(col_IdrRev1), CByte(2), "projecttemplate_idr", System.Data.DataRowVersion.Current, Nothing))
        UpdateCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_foreign", OleDb.OleDbType.Decimal, 9, System.Data.ParameterDirection.Input, False, CByte(col_IdrRev1), CByte(2), "projecttemplate_foreign", System.Data.DataRowVersion.Current, Nothing))
        UpdateCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_foreignrate", OleDb.OleDbType.Decimal, 9, System.Data.ParameterDirection.Input, False, CByte(col_IdrRev1), CByte(2), "projecttemplate_foreignrate", System.Data.DataRowVersion.Current, Nothing))
        UpdateCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_createdate", OleDb.OleDbType.DBTimeStamp, 4, "projecttemplate_createdate"))
        UpdateCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_createby", OleDb.OleDbType.VarWChar, 50, "projecttemplate_createby"))
        UpdateCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_modifydate", OleDb.OleDbType.DBTimeStamp, 4, "projecttemplate_modifydate"))
        UpdateCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_modifyby", OleDb.OleDbType.VarWChar, 50, "projecttemplate_modifyby"))
        UpdateCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_isclosed", OleDb.OleDbType.Integer, 4, "projecttemplate_isclosed"))
        UpdateCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_isgroup", OleDb.OleDbType.Boolean, 1, "projecttemplate_isgroup"))
        UpdateCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_datestart", OleDb.OleDbType.DBTimeStamp, 4, "projecttemplate_datestart"))
        UpdateCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_duration", OleDb.OleDbType.Integer, 4, "projecttemplate_duration"))
        UpdateCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_path", OleDb.OleDbType.VarWChar, 1000, "projecttemplate_path"))
        UpdateCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_parent", OleDb.OleDbType.VarWChar, col_RateRev1, "projecttemplate_parent"))
        UpdateCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_requirement", OleDb.OleDbType.VarWChar, 1000, "projecttemplate_requirement"))
        UpdateCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_type", OleDb.OleDbType.VarWChar, 50, "projecttemplate_type"))
        UpdateCommand.Parameters.Add(New OleDb.OleDbParameter("@currency_id", OleDb.OleDbType.VarWChar, col_project_isgroup, "currency_id"))
        UpdateCommand.Parameters.Add(New OleDb.OleDbParameter("@region_id", OleDb.OleDbType.VarWChar, 5, "region_id"))
        UpdateCommand.Parameters.Add(New OleDb.OleDbParameter("@strukturunit_id", OleDb.OleDbType.VarWChar, 7, "strukturunit_id"))
        UpdateCommand.Parameters.Add(New OleDb.OleDbParameter("@channel_id", OleDb.OleDbType.VarWChar, 50, "channel_id"))
        UpdateCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_interval", OleDb.OleDbType.Integer, 4, "projecttemplate_interval"))
        UpdateCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_qty", OleDb.OleDbType.Decimal, 9, System.Data.ParameterDirection.Input, False, CByte(col_IdrRev1), CByte(2), "projecttemplate_qty", System.Data.DataRowVersion.Current, Nothing))
        UpdateCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_unitprice", OleDb.OleDbType.Decimal, 9, System.Data.ParameterDirection.Input, False, CByte(col_IdrRev1), CByte(2), "projecttemplate_unitprice", System.Data.DataRowVersion.Current, Nothing))
        UpdateCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_unitid", OleDb.OleDbType.VarWChar, col_RateRev1, "projecttemplate_unitid"))
        UpdateCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplateprogress_percentage", OleDb.OleDbType.Decimal, 9, System.Data.ParameterDirection.Input, False, CByte(col_IdrRev1), CByte(2), "projectprogress_percentage", System.Data.DataRowVersion.Current, Nothing))
        UpdateCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplateprogress_date", OleDb.OleDbType.DBTimeStamp, 4, "projectprogress_date"))
        UpdateCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplateprogress_createby", OleDb.OleDbType.VarWChar, 50))
        UpdateCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_idext", OleDb.OleDbType.VarWChar, 50, "projecttemplate_idext"))
        UpdateCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_idr_rev1", OleDb.OleDbType.Decimal, 9, System.Data.ParameterDirection.Input, False, CByte(col_IdrRev1), CByte(2), "projecttemplate_idr_rev1", System.Data.DataRowVersion.Current, Nothing))
        UpdateCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_foreign_rev1", OleDb.OleDbType.Decimal, 9, System.Data.ParameterDirection.Input, False, CByte(col_IdrRev1), CByte(2), "projecttemplate_foreign_rev1", System.Data.DataRowVersion.Current, Nothing))
        UpdateCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_foreignrate_rev1", OleDb.OleDbType.Decimal, 9, System.Data.ParameterDirection.Input, False, CByte(col_IdrRev1), CByte(2), "projecttemplate_foreignrate_rev1", System.Data.DataRowVersion.Current, Nothing))
        UpdateCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_idr_rev2", OleDb.OleDbType.Decimal, 9, System.Data.ParameterDirection.Input, False, CByte(col_IdrRev1), CByte(2), "projecttemplate_idr_rev2", System.Data.DataRowVersion.Current, Nothing))
        UpdateCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_foreign_rev2", OleDb.OleDbType.Decimal, 9, System.Data.ParameterDirection.Input, False, CByte(col_IdrRev1), CByte(2), "projecttemplate_foreign_rev2", System.Data.DataRowVersion.Current, Nothing))
        UpdateCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_foreignrate_rev2", OleDb.OleDbType.Decimal, 9, System.Data.ParameterDirection.Input, False, CByte(col_IdrRev1), CByte(2), "projecttemplate_foreignrate_rev2", System.Data.DataRowVersion.Current, Nothing))
        UpdateCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplate_isapproved", OleDb.OleDbType.Boolean, 1, "projecttemplate_isapproved"))
        UpdateCommand.Parameters.Add(New OleDb.OleDbParameter("@projecttemplateprogress_descr", OleDb.OleDbType.VarWChar, 100, "projectprogress_descr"))
        UpdateCommand.Parameters("@projecttemplateprogress_createby").Value = UserName

        ' Once a transaction is open on a connection, OleDb refuses to run a command on it unless
        ' the command's Transaction is set to that transaction. Both commands are therefore
        ' enlisted before the adapter uses them, and the outcome stays with whoever owns dbTrans.
        InsertCommand.Transaction = dbTrans
        UpdateCommand.Transaction = dbTrans

        ' The adapter has no SelectCommand; Update only needs the commands for the row states it
        ' meets in objTbl.
        Dim objAdapter As New OleDb.OleDbDataAdapter

        objAdapter.UpdateCommand = UpdateCommand
        objAdapter.InsertCommand = InsertCommand

        Try
            ' Update walks the rows in order and runs one command per changed row. By default it
            ' accepts each row's changes after that row succeeds, so rows are Unchanged
            ' afterwards. A failing row stops the walk with an exception, and rows already sent
            ' stay accepted in objTbl even if the caller then rolls the transaction back.
            objAdapter.Update(objTbl)
        Catch ole As OleDb.OleDbException
            ' Both catch paths rethrow a plain Exception that carries only the original message
            ' text. The original exception is not attached as InnerException, so the caller does
            ' not see its type or stack.
            Throw New Exception("Error Saving Data at Me.uiTrnMaster_Project_SaveMaster(tbl_MstProject_Temp_Changes)" & vbNewLine & "OLE DB Error: " & ole.Message)
        Catch ex As Exception
            Throw New Exception("Error Saving Data at Me.uiTrnMaster_Project_SaveMaster(tbl_MstProject_Temp_Changes)" & vbNewLine & ex.Message)
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Deletes one project through the web service, passing the current user's names and password.
    ''' It returns True on success. On any exception it shows a message box and falls through to the
    ''' end of the function, which returns the Boolean default False, so callers must check the
    ''' result rather than wait for an exception.
    ''' </summary>
    Private Function uiTrnMaster_Project_DeleteRow(ByVal project_id As String) As Boolean

        Try

            wsDataset.uiTrnMaster_Project_DeleteRow(project_id, UserName, UserNameweb, UserPassword)
            Return True

        Catch ole As OleDb.OleDbException

            ' OleDb errors get a titled error dialog; any other exception shows only its message.
            System.Windows.Forms.MessageBox.Show(ole.Message, "OLE DB Error", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)

        Catch ex As Exception

            System.Windows.Forms.MessageBox.Show(ex.Message)

        Finally

        End Try

    End Function

    '----------------------------------------------------------------------------------------------------------------------------------
    '
    ' Raised when there was an error on New/Read/Save Data 
    '----------------------------------------------------------------------------------------------------------------------------------

    Private Function uiTrnMaster_Project_FormError() As Boolean
        Try
        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return True
        End Try

        Return False
    End Function

    ''' <summary>
    ''' After a retrieve, a record whose approval box is checked turns Save off, and any other
    ''' record turns it on.
    ''' </summary>
    Private Sub uiTrnMaster_Project_FormAfterRetrive() Handles Me.FormAfterRetrive

        If obj_isapproved.Checked = True Then
            TbtnSave.Enabled = False
        Else
            TbtnSave.Enabled = True
        End If

    End Sub
    Private Sub uiTrnMaster_Project_FormAfterSave() Handles Me.FormAfterSave

    End Sub
    ''' <summary>
    ''' Turns Save back on in case a retrieve of an approved record turned it off. VB names are
    ''' case-insensitive, so tbtnSave and TbtnSave are the same control.
    ''' </summary>
    Private Sub uiTrnMaster_Project_FormBeforeNew() Handles Me.FormBeforeNew

        tbtnSave.Enabled = True

    End Sub

    '----------------------------------------------------------------------------------------------------------------------------------
    '
    ' Raised when then Form is about to loaded. 
    '----------------------------------------------------------------------------------------------------------------------------------

    Private Sub uiTrnMaster_Project_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The ftabMain_Disabled page is removed from the tab control on each load, so it does not
        ' show.
        ftabMain.TabPages.Remove(ftabMain_Disabled)

        Dim aColl As New Collection

        ' Launch parameters are read only when a browser hosts the form; when it runs standalone,
        ' the underscore fields keep whatever values they already held.
        If Me.Browser IsNot Nothing Then

            ' The Parameter text is parsed into a collection once, and each key is then looked up
            ' by name; the two channel flags use the Boolean reader.
            aColl = GetParameterCollection(Me.Parameter)
            _PROGID = GetValueFromParameter(aColl, "PROGID")
            _SESSIONID = GetValueFromParameter(aColl, "SESSIONID")
            _CHANNEL = GetValueFromParameter(aColl, "CHANNEL")
            _CHANNEL_CANBE_CHANGED = GetBolValueFromParameter(aColl, "CHANNEL_CANBE_CHANGED")
            _CHANNEL_CANBE_BROWSED = GetBolValueFromParameter(aColl, "CHANNEL_CANBE_BROWSED")
            _ITEMINVENTORYTYPE = GetValueFromParameter(aColl, "ITEMINVENTORYTYPE")
            _ITEMINVENTORYSUBTYPE = GetValueFromParameter(aColl, "ITEMINVENTORYSUBTYPE")

        End If

        ' Each load points wsDataset at ServiceUrl. A proxy is used unless proxy is the literal
        ' text noproxy, and CInt throws if proxyport is not a whole number.
        Me.wsDataset.Url = ServiceUrl
        If proxy <> "noproxy" Then
            proxyObject = New System.Net.WebProxy(proxyip, CInt(proxyport))
            ' Local addresses go direct instead of through the proxy.
            proxyObject.BypassProxyOnLocal = True
            Me.wsDataset.Proxy = proxyObject
        End If

        '----------------------------------------------------------------------------------------------------------------------------------
        '
        ' design button toolstrip
        ' Save Template >  click change idr & master project template save
        ' Restore Template > retrieve data from master project template 
        '----------------------------------------------------------------------------------------------------------------------------------

        btnsavetemplate.Text = "Save Template"
        btnsavetemplate.Name = "btnsavetemplate"
        ' Each button is appended after the items already on ToolStrip1.
        Me.ToolStrip1.Items.Add(btnsavetemplate)

        btnrestoretemplate.Text = "Restore Template"
        btnrestoretemplate.Name = "btnrestoretemplate"
        Me.ToolStrip1.Items.Add(btnrestoretemplate)

        Call InitLayoutUI()

        ' Settings and cached lookups load in only two cases: the form is hosted in a browser and
        ' named MainControl, or it runs standalone in an application not named TransBrowser. VB
        ' And and Or evaluate both sides, which changes nothing here because neither side has side
        ' effects.
        If (Me.Browser IsNot Nothing And Me.Name = "MainControl") Or _
                        (Me.Browser Is Nothing And Application.ProductName <> "TransBrowser") Then

            Call MergeProgramSetting(_PROGID)
            ' The domestic currency comes from the settings just merged; otherwise
            ' Domestic_Currency stays Nothing.
            Me.Domestic_Currency = GetSetting("currency_id")
            ' Fills the combo table from the cache with the filter project_parent='0', so only
            ' projects whose parent is '0' appear.
            Me.DataFillFromCache(Me.tbl_MstProject_cbo, "bgt03_MstProject_Select", " project_parent='0'", "")
            ' Copy duplicates both structure and rows into a separate table, so the grid's
            ' structure-unit table can change without touching tbl_MstStrukturUnit.
            Me.tbl_MstStrukturUnitGrid = Me.tbl_MstStrukturUnit.Copy
        End If

        ' A blank record is prepared on each load. Delete is turned off right after, since the
        ' blank record has nothing stored to delete.
        uiTrnMaster_Project_NewData()
        tbtnDel.Enabled = False

        tbtnLoad.Enabled = True
        tbtnQuery.Enabled = True

        ' The channel checkbox and combo follow the CHANNEL_CANBE_CHANGED and
        ' CHANNEL_CANBE_BROWSED flags. Outside a browser these are whatever the fields held
        ' before.
        chkSearchChannel.Enabled = _CHANNEL_CANBE_CHANGED
        cboSearchChannel.Enabled = _CHANNEL_CANBE_BROWSED

        Call Format_DgvTree()

        ' The search panel is shown on each load, whichever hosting case applied.
        PnlDfSearch.Visible = True

        If (Me.Browser IsNot Nothing And Me.Name = "MainControl") Or _
                        (Me.Browser Is Nothing And Application.ProductName <> "TransBrowser") Then
        Else
        End If
    End Sub

End Class
