Imports System.Data.OleDb
Public Class uiMstTraining

    Const mUiName As String = "Master Training Type"

    Const SHOW_SAVE_CONFIRMATION As Boolean = True

    ''' <summary>
    ''' These private events are raised around opening, saving, creating and deleting a record. Each
    ''' one except FormBeforeNew passes the record id ByRef, so a handler in this class could
    ''' replace the id before the code after RaiseEvent uses it.
    ''' </summary>
    Private Event FormBeforeOpenRow(ByRef id As Object)
    Private Event FormAfterOpenRow(ByRef id As Object)

    Private Event FormBeforeSave(ByRef id As Object)
    Private Event FormAfterSave(ByRef id As Object, ByVal result As FormSaveResult)

    Private Event FormBeforeNew()
    Private Event FormBeforeDelete(ByRef id As Object)
    Private Event FormAfterDelete(ByRef id As Object)

    ''' <summary>
    ''' Toggled together with the search panel's visibility and the query button's check state in
    ''' btnQuery_Click.
    ''' </summary>
    Private FILTER_QUERY_MODE As Boolean
    ''' <summary>
    ''' When True, the First/Prev/Next/Last moves on the edit tab skip the save-before-move
    ''' confirmation entirely.
    ''' </summary>
    Private DATA_ISLOCKED As Boolean
    Private objFormError As New ErrorProvider

    ''' <summary>
    ''' Snapshot of GetDataTableSize for the edit table, taken right after a blank row is added or a
    ''' record is loaded. ConfirmSaveBeforeMove compares against it to detect edits.
    ''' </summary>
    Private tbl_MstTrainingtype_Temp_Size As Long
    ''' <summary>
    ''' List of records for the current page, bound to DgvMstTraining and refilled by
    ''' uiMstTrainingType_Retrieve.
    ''' </summary>
    Private tbl_MstTrainingtype As DataTable = CreateTblMstTrainingtype()
    ''' <summary>
    ''' Single-record edit buffer: BindingStart binds every obj_Trainingtype_* control to it, and
    ''' the save and open-row code assumes the record sits in Rows(0).
    ''' </summary>
    Private tbl_MstTrainingtype_Temp As DataTable = CreateTblMstTrainingtype()
    ''' <summary>
    ''' Web service proxy used for paged save and delete calls; its Url is assigned from ServiceUrl
    ''' in the Load handler before any call is made.
    ''' </summary>
    Friend wsDataset As New wsHRMSdtl.wsHRMSdtl

    ''' <summary>
    ''' Shown while uiMstTrainingType_OpenRow waits for the worker thread, and hidden in that
    ''' method's Finally block.
    ''' </summary>
    Public WithEvents fLoadingIndicator As New frmLoading
#Region "Methods for BASE"

    'Additional List Function
    'cboCategories, txtSearchID, lbrow, Browser,PnlDfSearch ,fLoadingIndicator
    Friend Page As Integer
    ''' <summary>
    ''' Each click flips the search panel's visibility and keeps FILTER_QUERY_MODE and the toolbar
    ''' button's check state in step with it.
    ''' </summary>
    Public Overrides Function btnQuery_Click() As Boolean
        PnlDfSearch.Visible = Not PnlDfSearch.Visible
        If PnlDfSearch.Visible Then
            FILTER_QUERY_MODE = True
            Me.tbtnQuery.CheckState = CheckState.Checked
        Else
            FILTER_QUERY_MODE = False
            Me.tbtnQuery.CheckState = CheckState.Unchecked
        End If
        Return MyBase.btnQuery_Click()
    End Function
    Private bolcancelnewdialog As Boolean = True
    Private bolconfirmsavebeforemove As Boolean = True
    ''' <summary>
    ''' From the list tab this switches to the edit tab first, which fires SelectedIndexChanged and
    ''' loads the current row; the NewData call below then replaces that row with a blank one.
    ''' </summary>
    Public Overrides Function btnNew_Click() As Boolean
        Cursor = Cursors.WaitCursor
        If ftabMain.SelectedIndex = 0 Then
            ftabMain.SelectedIndex = 1
        Else
            Dim strMsg As String  'Messages for confirmation
            strMsg = "Data has been changed. " & vbCrLf _
                    & "Save data changes ?"
            ' A False answer (Cancel, or a failed save) leaves the current record untouched and
            ' returns the default False without calling the base handler.
            If uiMstTrainingType_ConfirmSaveBeforeMove(strMsg) = False Then
                Cursor = Cursors.Arrow
                Exit Function
            End If
        End If
        uiMstTrainingType_NewData()
        Cursor = Cursors.Arrow
        Return MyBase.btnNew_Click()
    End Function
    Public Overrides Function btnLoad_Click() As Boolean
        Cursor = Cursors.WaitCursor
        uiMstTrainingType_Retrieve()
        Cursor = Cursors.Arrow
        Return MyBase.btnLoad_Click()
    End Function
    Public Overrides Function btnSave_Click() As Boolean
        ' FormError returns True when validation fails, which stops the save before the cursor
        ' changes.
        If uiMstTrainingType_FormError() Then
            Return True
        End If
        Cursor = Cursors.WaitCursor
        uiMstTrainingType_Save()
        Cursor = Cursors.Arrow
        Return MyBase.btnSave_Click()
    End Function
    Public Overrides Function btnPrint_Click() As Boolean
        Cursor = Cursors.WaitCursor
        uiMstTrainingType_Print()
        Cursor = Cursors.Arrow
        Return MyBase.btnPrint_Click()
    End Function
    Public Overrides Function btnDel_Click() As Boolean
        Cursor = Cursors.WaitCursor
        uiMstTrainingType_Delete()
        Cursor = Cursors.Arrow
        Return MyBase.btnDel_Click()
    End Function
    Public Overrides Function btnRowAdd_Click() As Boolean
        Cursor = Cursors.WaitCursor
        Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function
    Public Overrides Function btnRowDel_Click() As Boolean
        Cursor = Cursors.WaitCursor
        Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function
    Public Overrides Function btnFirst_Click() As Boolean
        Cursor = Cursors.WaitCursor
        uiMstTrainingType_First()
        Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function
    Public Overrides Function btnPrev_Click() As Boolean
        Cursor = Cursors.WaitCursor
        uiMstTrainingType_Prev()
        Cursor = Cursors.Arrow
        Return MyBase.btnPrev_Click()
    End Function
    Public Overrides Function btnNext_Click() As Boolean
        Cursor = Cursors.WaitCursor
        uiMstTrainingType_Next()
        Cursor = Cursors.Arrow
        Return MyBase.btnNext_Click()
    End Function
    Public Overrides Function btnLast_Click() As Boolean
        Cursor = Cursors.WaitCursor
        uiMstTrainingType_Last()
        Cursor = Cursors.Arrow
        Return MyBase.btnLast_Click()
    End Function
#End Region

    ''' <summary>
    ''' Rebuilds the grid's column set from scratch, so calling it twice does not duplicate columns.
    ''' Each column's DataPropertyName matches a field name of the list table.
    ''' </summary>
    Private Function FormatDgvMstTrainingtype(ByRef objDgv As DataGridView) As Boolean

        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "trainingtype_modifydate", "trainingtype_modifydate", "trainingtype_modifydate", 100)

        objDgv.Columns.Clear()
        objDgv.Columns.AddRange(New DataGridViewColumn() _
        {CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "trainingtype_id", "ID", "trainingtype_id", 100) _
        , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "trainingtype_name", "Name", "trainingtype_name", 100) _
        , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "trainingtype_description", "Desc", "trainingtype_description", 100) _
        , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "trainingtype_category", "Category", "trainingtype_category", 100) _
        , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "trainingtype_createby", "Createby", "trainingtype_createby", 100) _
        , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "trainingtype_createdate", "Createdate", "trainingtype_createdate", 100) _
        , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "trainingtype_modifyby", "Modifyby", "trainingtype_modifyby", 100) _
        , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "trainingtype_modifydate", "Modifydate", "trainingtype_modifydate", 100)})

        ' The grid is display-only; adding, editing and deleting go through the edit tab and
        ' toolbar instead.
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False
        objDgv.AutoGenerateColumns = False
        objDgv.ReadOnly = True
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
    End Function


#Region "private Function"

    ''' <summary>
    ''' Adding the four AnchorStyles flags one by one yields all four edges, so the tab control
    ''' stretches with the form.
    ''' </summary>
    Private Function InitLayoutUI() As Boolean
        ftabMain.Anchor = AnchorStyles.Bottom
        ftabMain.Anchor += AnchorStyles.Top
        ftabMain.Anchor += AnchorStyles.Right
        ftabMain.Anchor += AnchorStyles.Left

        ftabMain.TabPages(1).BackColor = Color.Gainsboro
        PnlDfSearch.Dock = DockStyle.Top
        PnlDfSearch.Visible = False
        PnlDfMain.Dock = DockStyle.Fill

        DgvMstTraining.Dock = DockStyle.Fill

        ' Columns must be defined here, before data arrives, because AutoGenerateColumns is turned
        ' off in FormatDgvMstTrainingtype.
        Me.FormatDgvMstTrainingtype(DgvMstTraining)

        Me.tbtnRowAdd.Visible = False
        Me.tbtnRowDel.Visible = False
        Me.ToolStripSeparator4.Visible = False
    End Function


    ''' <summary>
    ''' Clears the existing bindings so that BindingStart can add them again; adding a second
    ''' binding to the same Text property would throw.
    ''' </summary>
    Private Function BindingStop() As Boolean
        obj_Trainingtype_id.DataBindings.Clear()
        obj_Trainingtype_name.DataBindings.Clear()
        obj_Trainingtype_description.DataBindings.Clear()
        obj_Trainingtype_category.DataBindings.Clear()
        obj_Trainingtype_createby.DataBindings.Clear()
        obj_Trainingtype_createdate.DataBindings.Clear()
        obj_Trainingtype_modifyby.DataBindings.Clear()
        obj_Trainingtype_modifydate.DataBindings.Clear()
        Return True
    End Function

    ''' <summary>
    ''' All eight controls bind to the same table, so they share one CurrencyManager and always show
    ''' the same row.
    ''' </summary>
    Private Function BindingStart() As Boolean
        obj_Trainingtype_id.DataBindings.Add(New Binding("Text", tbl_MstTrainingtype_Temp, "trainingtype_id"))
        obj_Trainingtype_name.DataBindings.Add(New Binding("Text", tbl_MstTrainingtype_Temp, "trainingtype_name"))
        obj_Trainingtype_description.DataBindings.Add(New Binding("Text", tbl_MstTrainingtype_Temp, "trainingtype_description"))
        obj_Trainingtype_category.DataBindings.Add(New Binding("Text", tbl_MstTrainingtype_Temp, "trainingtype_category"))
        obj_Trainingtype_createby.DataBindings.Add(New Binding("Text", tbl_MstTrainingtype_Temp, "trainingtype_createby"))
        obj_Trainingtype_createdate.DataBindings.Add(New Binding("Text", tbl_MstTrainingtype_Temp, "trainingtype_createdate"))
        obj_Trainingtype_modifyby.DataBindings.Add(New Binding("Text", tbl_MstTrainingtype_Temp, "trainingtype_modifyby"))
        obj_Trainingtype_modifydate.DataBindings.Add(New Binding("Text", tbl_MstTrainingtype_Temp, "trainingtype_modifydate"))
        Return True
    End Function


    ''' <summary>
    ''' Leaves the edit table holding exactly one blank row in Added state, and records its size as
    ''' the baseline for change detection.
    ''' </summary>
    Private Function uiMstTrainingType_NewData() As Boolean
        RaiseEvent FormBeforeNew()
        tbl_MstTrainingtype_Temp.Clear()
        ' Committing any pending edit before AddNew stops a half-edited row from being carried
        ' over into the cleared table.
        Me.BindingContext.Item(tbl_MstTrainingtype_Temp).EndCurrentEdit()
        Try
            Me.BindingContext.Item(tbl_MstTrainingtype_Temp).AddNew()
            Me.BindingContext.Item(tbl_MstTrainingtype_Temp).EndCurrentEdit()
            ' For an Added row, GetChanges(Modified) never reports edits, so this size baseline is
            ' what ConfirmSaveBeforeMove uses to notice that the user typed into a new record.
            tbl_MstTrainingtype_Temp_Size = GetDataTableSize(tbl_MstTrainingtype_Temp)
        Catch ex As Exception
            MessageBox.Show(ex.Source)
        End Try


    End Function

    ''' <summary>
    ''' Reads one page of records into the list table. It uses bnpage as the page number and bnrow
    ''' as the rows per page, which it stores in Page.
    ''' </summary>
    Private Function uiMstTrainingType_Retrieve() As Boolean
        Dim strWhere As String = ""
        Dim RowCount As Integer = 0

        Dim strFilter As String = ""
        Dim strlikeFilter As String = ""
        Dim strSearchBy As String
        ' The chosen category decides which single column the search text in txtSearchID is
        ' applied to.
        strSearchBy = cboCategories.SelectedItem

        strWhere = strFilter
        tbl_MstTrainingtype.Clear()

        Try
            ' A non-numeric bnrow throws here; the Catch below reports the error and the grid
            ' stays cleared.
            Page = CInt(bnrow.Text)

            ' A rows-per-page value of zero or less skips the fetch entirely, which also keeps the
            ' division that computes total pages from running with a zero divisor.
            If Page > 0 Then
                ' The filter is built only when chkCategories is ticked. ID uses RefParser, while
                ' DESCRIPTION and NAME use RefParserLike; any other category leaves the filter
                ' empty.
                If chkCategories.Checked Then
                    If strSearchBy = "ID" Then
                        strlikeFilter = RefParser("trainingtype_id", txtSearchID)
                        If strFilter = "" Then
                            strFilter = " (" & strlikeFilter & ") "
                        Else
                            strFilter = strFilter & " AND  (" & strlikeFilter & ") "
                        End If
                    End If
                    If strSearchBy = "DESCRIPTION" Then
                        strlikeFilter = RefParserLike("trainingtype_description", txtSearchID)
                        If strFilter = "" Then
                            strFilter = " (" & strlikeFilter & ") "
                        Else
                            strFilter = strFilter & " AND  (" & strlikeFilter & ") "
                        End If
                    End If
                    If strSearchBy = "NAME" Then
                        strlikeFilter = RefParserLike("trainingtype_name", txtSearchID)
                        If strFilter = "" Then
                            strFilter = " (" & strlikeFilter & ") "
                        Else
                            strFilter = strFilter & " AND  (" & strlikeFilter & ") "
                        End If
                    End If

                End If

                strWhere = strFilter

                ' The where clause, the current page number in bnpage and the rows-per-page value
                ' are all passed to the gcMstTraining_SelectWS source through DataFillPage.
                DataFillPage(tbl_MstTrainingtype, "gcMstTraining_SelectWS", strWhere, bnpage.Text, Page, _CHANNEL)

                If tbl_MstTrainingtype.Rows.Count > 0 Then
                    ' Every returned row carries the overall match count in its "rows" column, so
                    ' reading it from the first row is enough; an empty page leaves RowCount at 0.
                    RowCount = tbl_MstTrainingtype.Rows(0)("rows")
                End If
                DgvMstTraining.DataSource = tbl_MstTrainingtype

                ' Rounds up: for example, 25 rows at 10 per page gives 25 Mod 10 = 5, which is
                ' greater than 0, so Floor(2.5) + 1 = 3 pages; 20 rows gives 20 / 10 = 2.
                bntotalPages.Text = IIf(RowCount Mod Page > 0, Math.Floor(RowCount / Page) + 1, RowCount / Page)
                Me.FormatToolbarList()

            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Saves the edit record through the web service, not through a local transaction. It then
    ''' reflects the saved row in the list and reports the outcome through FormAfterSave.
    ''' </summary>
    Private Function uiMstTrainingType_Save() As Boolean
        Dim dbConn As New OleDbConnection(DSN)
        Dim MasterDataState As DataRowState
        Dim FormSaveState As FormSaveResult
        Dim trainingtype_id As New Object
        Dim tempRowCount As Integer = 0
        Dim tmpDataSet As New DataSet

        Cursor = Cursors.WaitCursor

        RaiseEvent FormBeforeSave(trainingtype_id)

        'Update Master Training Type
        Me.BindingContext.Item(tbl_MstTrainingtype_Temp).EndCurrentEdit()
        ' GetChanges returns Nothing when the record is unchanged, which leads to the "no changes"
        ' branch instead of a service call.
        Dim tbl_MstTrainingtype_Temp_Changes As DataTable = tbl_MstTrainingtype_Temp.GetChanges
        If Not tbl_MstTrainingtype_Temp_Changes Is Nothing Then
            Try
                ' The row state has to be captured before AcceptChanges resets it to Unchanged,
                ' because it later decides how the list table is updated.
                MasterDataState = tbl_MstTrainingtype_Temp.Rows(0).RowState
                trainingtype_id = tbl_MstTrainingtype_Temp.Rows(0).Item("trainingtype_id")

                'kasi ini disini biar gak bingung
                If Not tbl_MstTrainingtype_Temp_Changes Is Nothing Then
                    ' GetChanges produced a fresh table, so it can be added to this DataSet; the
                    ' service receives it under the name tbl_TrainingType_Temp.
                    tmpDataSet.Tables.Add(tbl_MstTrainingtype_Temp_Changes)
                    tmpDataSet.Tables(tmpDataSet.Tables.Count - 1).TableName = "tbl_TrainingType_Temp"
                End If
                ' A False reply from the service is turned into an exception, so the same error
                ' message path is used for both service failures and thrown errors.
                If Not wsDataset.uiMstTrainingType_Save(tmpDataSet, trainingtype_id, UserName) Then Throw New Exception("Cannot Save Data")
                If Not tbl_MstTrainingtype_Temp_Changes Is Nothing Then
                    ' The edit table is rebuilt from whatever tmpDataSet holds under that name
                    ' after the call. AcceptChanges then marks the record as saved.
                    tbl_MstTrainingtype_Temp.Clear()
                    tbl_MstTrainingtype_Temp.Merge(tmpDataSet.Tables("tbl_TrainingType_Temp"))
                    tbl_MstTrainingtype_Temp.AcceptChanges()
                End If


                ' A new record is appended to the list. An edited record first has its old list
                ' row removed and is then merged back in, so the list never shows both versions.
                If MasterDataState = DataRowState.Added Then
                    tbl_MstTrainingtype.Merge(tbl_MstTrainingtype_Temp)
                    ' Asking for a position equal to Count lands the list binding on its last row,
                    ' where the merged record was appended.
                    BindingContext.Item(tbl_MstTrainingtype).Position = BindingContext.Item(tbl_MstTrainingtype).Count
                ElseIf MasterDataState = DataRowState.Modified Then
                    ' The grid's current row is taken to be the record being edited; its index in
                    ' the list table identifies which row to drop.
                    Dim rowIndex As Integer = tbl_MstTrainingtype.Rows.IndexOf(CType(BindingContext.Item(tbl_MstTrainingtype).Current, DataRowView).Row)
                    tbl_MstTrainingtype.Rows.RemoveAt(rowIndex)
                    tbl_MstTrainingtype.Merge(tbl_MstTrainingtype_Temp)
                    BindingContext.Item(tbl_MstTrainingtype).Position = BindingContext.Item(tbl_MstTrainingtype).Count
                End If
                FormSaveState = FormSaveResult.SaveSuccess
                MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Catch ex As Exception
                FormSaveState = FormSaveResult.SaveError
                MessageBox.Show("Data Cannot Be Saved" & vbCrLf & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)

            Finally
            End Try

        Else
            FormSaveState = FormSaveResult.Nochanges
            MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        RaiseEvent FormAfterSave(trainingtype_id, FormSaveState)

        Cursor = Cursors.Arrow
    End Function

    ''' <summary>
    ''' Writes the changed rows to the database inside the caller's transaction by using stored
    ''' procedures. It hands the first row's id back through the ByRef trainingtype_id.
    ''' </summary>
    Private Function uiMstTrainingType_SaveMaster(ByRef dbConn As OleDbConnection, ByRef dbTrans As OleDbTransaction, ByRef trainingtype_id As Object, ByVal objTbl As DataTable, ByVal MasterDataState As DataRowState) As Boolean

        'Query Insert
        Dim cmdInsert As New OleDbCommand("emp_MstTrainingtype_Insert", dbConn)
        cmdInsert.CommandType = CommandType.StoredProcedure
        ' OleDb binds stored-procedure parameters by position, not by name, so the order of these
        ' Add calls must match the procedure's parameter order.
        cmdInsert.Parameters.Add(New OleDbParameter("@trainingtype_id", OleDbType.VarWChar, 100, "trainingtype_id"))
        cmdInsert.Parameters.Add(New OleDbParameter("@trainingtype_name", OleDbType.VarWChar, 100, "trainingtype_name"))
        cmdInsert.Parameters.Add(New OleDbParameter("@trainingtype_description", OleDbType.VarWChar, 400, "trainingtype_description"))
        cmdInsert.Parameters.Add(New OleDbParameter("@trainingtype_category", OleDbType.VarWChar, 100, "trainingtype_category"))
        ' This parameter has no source column; it takes UserName below, so inserts always record
        ' the current user as creator.
        cmdInsert.Parameters.Add(New OleDbParameter("@trainingtype_createby", OleDbType.VarWChar, 80))
        cmdInsert.Parameters.Add(New OleDbParameter("@trainingtype_createdate", OleDbType.DBTimeStamp, 4, "trainingtype_createdate"))
        cmdInsert.Parameters.Add(New OleDbParameter("@trainingtype_modifyby", OleDbType.VarWChar, 80, "trainingtype_modifyby"))
        cmdInsert.Parameters.Add(New OleDbParameter("@trainingtype_modifydate", OleDbType.DBTimeStamp, 4, "trainingtype_modifydate"))
        ' UserName fills the creator field on inserts, and the update command below does the same
        ' for the modifier field.
        cmdInsert.Parameters("@trainingtype_createby").Value = UserName


        'Query Update
        Dim cmdUpdate As New OleDbCommand("emp_MstTrainingtype_Update", dbConn)
        cmdUpdate.CommandType = CommandType.StoredProcedure
        cmdUpdate.Parameters.Add(New OleDbParameter("@trainingtype_id", OleDbType.VarWChar, 100, "trainingtype_id"))
        cmdUpdate.Parameters.Add(New OleDbParameter("@trainingtype_name", OleDbType.VarWChar, 100, "trainingtype_name"))
        cmdUpdate.Parameters.Add(New OleDbParameter("@trainingtype_description", OleDbType.VarWChar, 400, "trainingtype_description"))
        cmdUpdate.Parameters.Add(New OleDbParameter("@trainingtype_category", OleDbType.VarWChar, 100, "trainingtype_category"))
        cmdUpdate.Parameters.Add(New OleDbParameter("@trainingtype_createby", OleDbType.VarWChar, 80, "trainingtype_createby"))
        cmdUpdate.Parameters.Add(New OleDbParameter("@trainingtype_createdate", OleDbType.DBTimeStamp, 4, "trainingtype_createdate"))
        cmdUpdate.Parameters.Add(New OleDbParameter("@trainingtype_modifyby", OleDbType.VarWChar, 80))
        cmdUpdate.Parameters.Add(New OleDbParameter("@trainingtype_modifydate", OleDbType.DBTimeStamp, 4, "trainingtype_modifydate"))
        cmdUpdate.Parameters("@trainingtype_modifyby").Value = UserName


        ' Both commands must join the caller's transaction, or the connection rejects them while a
        ' transaction is open.
        cmdInsert.Transaction = dbTrans
        cmdUpdate.Transaction = dbTrans
        Dim daTrainingtype As New OleDbDataAdapter
        daTrainingtype.UpdateCommand = cmdUpdate
        daTrainingtype.InsertCommand = cmdInsert
        Try
            ' The adapter runs InsertCommand for Added rows and UpdateCommand for Modified rows.
            ' No DeleteCommand is set, so the table is expected to carry only added or modified
            ' rows.
            daTrainingtype.Update(objTbl)
            ' Reading the id after Update picks up any value the insert wrote back into the row.
            trainingtype_id = objTbl.Rows(0).Item("trainingtype_id")
            tbl_MstTrainingtype_Temp.Clear()
            tbl_MstTrainingtype_Temp.Merge(objTbl)
        Catch oleExc As OleDbException
            ' Both error kinds are rethrown as a plain Exception with context, so the caller's
            ' Catch can roll back and show one message.
            Throw New Exception("Error Saving Data at Me.uiMstTrainingType_SaveMaster(tbl_MstTrainingtype_Temp_Changes)" & vbCrLf & _
                                "OLE DB Error: " & oleExc.Message)
        Catch ex As Exception
            Throw New Exception("Error Saving Data at Me.uiMstTrainingType_SaveMaster(tbl_MstTrainingtype_Temp_Changes)" & vbCrLf & _
                                ex.Message)
        End Try
        Return True
    End Function

    Private Function uiMstTrainingType_Print() As Boolean


    End Function

    ''' <summary>
    ''' Asks for confirmation before deleting the grid's current row. The before and after delete
    ''' events fire whether or not anything was deleted.
    ''' </summary>
    Private Function uiMstTrainingType_Delete() As Boolean
        Dim ans As String = ""
        Dim trainingtype_id As New Object

        Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeDelete(trainingtype_id)
        Cursor = Cursors.WaitCursor

        ' Nothing happens when the grid has no current row, for example right after an empty
        ' retrieve.
        If Not DgvMstTraining.CurrentRow Is Nothing Then
            ans = MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            ' MessageBox.Show returns a DialogResult; it is stored as text and compared with
            ' vbYes, so only the Yes button proceeds.
            If ans = vbYes Then
                uiMstTrainingType_DeleteRow(DgvMstTraining.CurrentRow.Index)
            End If
        End If

        RaiseEvent FormAfterDelete(trainingtype_id)
        Cursor = Cursors.Arrow
    End Function

    ''' <summary>
    ''' Deletes the record on the server and then picks a neighbouring row to show in the edit
    ''' controls.
    ''' </summary>
    Private Function uiMstTrainingType_DeleteRow(ByVal rowIndex As Integer) As Boolean
        Dim trainingtype_id As String = CType(DgvMstTraining.Rows(rowIndex).Cells("trainingtype_id").Value, String)
        ' The DataRow is captured before the service call so that it can be removed from the list
        ' table whichever branch runs.
        Dim delRow As DataRow = CType(DgvMstTraining.Rows(rowIndex).DataBoundItem, DataRowView).Row

        Try

            wsDataset.uiMstTrainingType_DeleteRow(trainingtype_id)

            ' The neighbour is opened from the grid by index, so the removal order differs at each
            ' end of the list.
            If DgvMstTraining.Rows.Count > 1 Then
                ' When deleting the first row, row 1 is opened before the removal, while it still
                ' sits at index 1; after the removal it moves up to index 0.
                If rowIndex = 0 Then
                    Dim newRowIndex As Integer = rowIndex + 1
                    uiMstTrainingType_OpenRow(newRowIndex)
                    tbl_MstTrainingtype.Rows.Remove(delRow)
                ElseIf rowIndex = DgvMstTraining.Rows.Count - 1 Then
                    Dim newRowIndex As Integer = rowIndex - 1
                    uiMstTrainingType_OpenRow(newRowIndex)
                    tbl_MstTrainingtype.Rows.Remove(delRow)
                Else
                    ' A middle row is removed first, so the same index now holds the following
                    ' row. For example, deleting index 2 of 5 opens the row that was index 3.
                    tbl_MstTrainingtype.Rows.Remove(delRow)
                    uiMstTrainingType_OpenRow(rowIndex)
                End If
            Else
                ' When the deleted row was the only one, the edit controls are emptied because no
                ' neighbour is left to show.
                tbl_MstTrainingtype_Temp.Clear()
                tbl_MstTrainingtype.Rows.Remove(delRow)
            End If

        Catch oleExc As OleDbException
            MessageBox.Show(oleExc.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
        End Try

        Return Nothing
    End Function

    ''' <summary>
    ''' Loads the record at the given grid index into the edit table, keeping the loading window
    ''' visible while the worker thread runs.
    ''' </summary>
    Private Function uiMstTrainingType_OpenRow(ByVal rowIndex As Integer) As Boolean

        Dim dbConn As New OleDbConnection(DSN)

        ' Only the id is taken from the grid; all field values come from the worker thread's
        ' result.
        Dim trainingtype_id As String = CStr(DgvMstTraining.Rows(rowIndex).Cells("trainingtype_id").Value)

        Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeOpenRow(trainingtype_id)
        fLoadingIndicator.Show()


        Try

            ' Any failure, including an empty result, is reported here and leaves the edit table
            ' as it was before the call.
            uiMstTrainingType_OpenRowMaster(trainingtype_id, dbConn)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Master Training Type: uiMstPkp_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Hiding the indicator in Finally means it also closes when the load fails.
            fLoadingIndicator.Hide()
        End Try
        RaiseEvent FormAfterOpenRow(trainingtype_id)
        Cursor = Cursors.Arrow
        Return True
    End Function

    Private Function uiMstPkp_RowDetilAdd() As Boolean


    End Function

    Private Function uiMstPkp_RowDetilDelete() As Boolean


    End Function

    ''' <summary>
    ''' Moves to the first grid row. On the edit tab (index 1) it first offers to save, unless
    ''' DATA_ISLOCKED is set; on the list tab it moves without asking.
    ''' </summary>
    Private Function uiMstTrainingType_First() As Boolean
        Dim strMsg As String  'Messages for confirmation
        Dim selectedTab As Integer = ftabMain.SelectedIndex
        Dim ans As Boolean

        If DgvMstTraining.Rows.Count > 0 Then

            If selectedTab = 1 Then
                If Me.DATA_ISLOCKED = True Then
                    ans = True
                Else
                    strMsg = "Data has been changed. " & vbCrLf _
                           & "Save data changes before move to first record ?"
                    ans = uiMstTrainingType_ConfirmSaveBeforeMove(strMsg)
                End If
            Else
                ans = True
            End If

            If ans Then
                ' Column 1 is used when setting CurrentCell; RefreshPosition then reloads the edit
                ' controls only if the edit tab is showing.
                DgvMstTraining.CurrentCell = DgvMstTraining.Item(1, 0)
                uiMstTrainingType_RefreshPosition()
            End If
        End If
    End Function

    Private Function uiMstTrainingType_Prev() As Boolean
        Dim strMsg As String  'Messages for confirmation
        Dim selectedTab As Integer = ftabMain.SelectedIndex
        Dim ans As Boolean

        If DgvMstTraining.Rows.Count > 0 Then

            If selectedTab = 1 Then
                If Me.DATA_ISLOCKED = True Then
                    ans = True
                Else
                    strMsg = "Data has been changed. " & vbCrLf _
                           & "Save data changes before move to previous record ?"
                    ans = uiMstTrainingType_ConfirmSaveBeforeMove(strMsg)
                End If
            Else
                ans = True
            End If

            If ans Then
                ' Moving back from row 0 does nothing, and the edit record is then not reloaded.
                If DgvMstTraining.CurrentCell.RowIndex > 0 Then
                    DgvMstTraining.CurrentCell = DgvMstTraining.Item(1, DgvMstTraining.CurrentCell.RowIndex - 1)
                    uiMstTrainingType_RefreshPosition()
                End If
            End If
        End If
    End Function

    Private Function uiMstTrainingType_Next() As Boolean
        Dim strMsg As String  'Messages for confirmation
        Dim selectedTab As Integer = ftabMain.SelectedIndex
        Dim ans As Boolean
        If DgvMstTraining.Rows.Count > 0 Then

            If selectedTab = 1 Then
                If Me.DATA_ISLOCKED = True Then
                    ans = True
                Else
                    strMsg = "Data has been changed. " & vbCrLf _
                           & "Save data changes before move to next record ?"
                    ans = uiMstTrainingType_ConfirmSaveBeforeMove(strMsg)
                End If
            Else
                ans = True
            End If


            If ans Then
                ' Moving forward is blocked on the last row; the confirmation step above has still
                ' run by this point.
                If DgvMstTraining.CurrentCell.RowIndex < (DgvMstTraining.Rows.Count - 1) Then
                    DgvMstTraining.CurrentCell = DgvMstTraining.Item(1, DgvMstTraining.CurrentCell.RowIndex + 1)
                    uiMstTrainingType_RefreshPosition()
                End If
            End If
        End If
    End Function

    Private Function uiMstTrainingType_Last() As Boolean
        Dim strMsg As String  'Messages for confirmation
        Dim selectedTab As Integer = ftabMain.SelectedIndex
        Dim ans As Boolean

        If DgvMstTraining.Rows.Count > 0 Then

            If selectedTab = 1 Then
                If Me.DATA_ISLOCKED = True Then
                    ans = True
                Else
                    strMsg = "Data has been changed. " & vbCrLf _
                           & "Save data changes before move to next record ?"
                    ans = uiMstTrainingType_ConfirmSaveBeforeMove(strMsg)
                End If
            Else
                ans = True
            End If

            If ans Then
                ' Jumps to the final grid row, which is the last row of the current page, not of
                ' the whole result set.
                DgvMstTraining.CurrentCell = DgvMstTraining.Item(1, DgvMstTraining.Rows.Count - 1)
                uiMstTrainingType_RefreshPosition()
            End If
        End If
    End Function


    ''' <summary>
    ''' On the list tab, only the grid cursor moves; the edit record is reloaded the next time the
    ''' edit tab is selected.
    ''' </summary>
    Private Function uiMstTrainingType_RefreshPosition() As Boolean
        Dim selectedTab As Integer = ftabMain.SelectedIndex
        If selectedTab = 1 Then
            uiMstTrainingType_OpenRow(DgvMstTraining.CurrentRow.Index)
        End If
    End Function

    ''' <summary>
    ''' Returns True when it is fine to leave the current record: there are no changes, the user
    ''' chose No, or the save succeeded. Returns False on Cancel or a failed save.
    ''' </summary>
    Private Function uiMstTrainingType_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean
        Dim dbConn As New OleDbConnection(DSN) : Dim dbTrans As OleDbTransaction
        Dim rowCount As Integer = 0
        Dim MasterDataState As DataRowState
        Dim Changed As Boolean = True
        Dim IsChanged As Boolean = False
        Dim yn As DialogResult
        Dim FormSaveState As FormSaveResult
        Dim trainingtype_id As New Object

        Me.BindingContext.Item(tbl_MstTrainingtype_Temp).EndCurrentEdit()
        ' The record counts as unchanged only if its size still matches the baseline and no row is
        ' Modified. Edits to a new Added row show up only through the size check.
        If GetDataTableSize(tbl_MstTrainingtype_Temp) = tbl_MstTrainingtype_Temp_Size AndAlso tbl_MstTrainingtype_Temp.GetChanges(DataRowState.Modified) Is Nothing Then
            IsChanged = False
            Return True
        Else
            IsChanged = True
        End If


        If Not DgvMstTraining.CurrentCell Is Nothing Or IsChanged Then
            Me.BindingContext.Item(tbl_MstTrainingtype_Temp).EndCurrentEdit()
            ' GetChanges may still return Nothing here even though a size difference was seen; in
            ' that case the method returns True without asking.
            Dim tbl_MstTrainingtype_Temp_Changes As DataTable = tbl_MstTrainingtype_Temp.GetChanges
            DgvMstPkpdetail.EndEdit()

            If tbl_MstTrainingtype_Temp_Changes IsNot Nothing Then
                ' Yes saves before moving, No lets the move go ahead without saving, and Cancel
                ' blocks the move.
                yn = MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

                Select Case yn
                    Case DialogResult.Yes
                        RaiseEvent FormBeforeSave(trainingtype_id)

                        ' Unlike btnSave_Click, this path writes straight to the database through
                        ' uiMstTrainingType_SaveMaster inside a local OleDb transaction.
                        dbConn.Open() : dbTrans = dbConn.BeginTransaction
                        Try
                            MasterDataState = tbl_MstTrainingtype_Temp.Rows(0).RowState
                            trainingtype_id = tbl_MstTrainingtype_Temp.Rows(0).Item("trainingtype_id")

                            If Not tbl_MstTrainingtype_Temp_Changes Is Nothing Then
                                ' SaveMaster also replaces the edit table with the saved rows, so
                                ' AcceptChanges below runs on that refreshed data.
                                Dim MasterDataStatus As Boolean = uiMstTrainingType_SaveMaster(dbConn, dbTrans, trainingtype_id, tbl_MstTrainingtype_Temp_Changes, MasterDataState)

                                If MasterDataStatus = False Then
                                    Throw New Exception("Cannot Save Master Data")
                                End If

                                tbl_MstTrainingtype_Temp.AcceptChanges()
                            End If

                            ' Commit happens before the list table is touched, so a rollback never
                            ' leaves the grid showing a record the database does not hold.
                            dbTrans.Commit()

                            ' Same list update as in uiMstTrainingType_Save. For an edit, the row
                            ' at the list binding's position is removed before the saved copy is
                            ' merged back.
                            If MasterDataState = DataRowState.Added Then
                                tbl_MstTrainingtype.Merge(tbl_MstTrainingtype_Temp)
                                BindingContext.Item(tbl_MstTrainingtype).Position = BindingContext.Item(tbl_MstTrainingtype).Count
                            ElseIf MasterDataState = DataRowState.Modified Then
                                ' This position indexes the table's DefaultView, the view that the
                                ' list binding walks.
                                Dim rowIndex As Integer = BindingContext.Item(tbl_MstTrainingtype).Position
                                tbl_MstTrainingtype.Rows.Remove(tbl_MstTrainingtype.DefaultView(rowIndex).Row)
                                tbl_MstTrainingtype.Merge(tbl_MstTrainingtype_Temp)
                                BindingContext.Item(tbl_MstTrainingtype).Position = BindingContext.Item(tbl_MstTrainingtype).Count
                            End If

                            FormSaveState = FormSaveResult.SaveSuccess
                            MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Changed = True
                        Catch ex As Exception
                            ' Any exception, including one thrown by SaveMaster, undoes the whole
                            ' transaction, and the method returns False so the caller stays on the
                            ' record.
                            dbTrans.Rollback()

                            FormSaveState = FormSaveResult.SaveError
                            MessageBox.Show("Data Cannot Be Saved" & vbCrLf & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Changed = False
                        Finally
                            dbConn.Close()
                        End Try
                        RaiseEvent FormAfterSave(trainingtype_id, FormSaveState)
                    ' No returns True without reverting the edits, so the caller's next step, such
                    ' as loading another row, discards them.
                    Case DialogResult.No
                        Changed = True
                    Case DialogResult.Cancel
                        Changed = False
                End Select
            Else
                Changed = True
            End If
        End If

        Return Changed
    End Function

    ''' <summary>
    ''' With no checks in the Try block it returns False; a True result would make btnSave_Click
    ''' skip the save.
    ''' </summary>
    Private Function uiMstTrainingType_FormError() As Boolean
        Dim strError As String

        Try
            strError = ""
            Return False
        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return True

        End Try

    End Function

#End Region

    ''' <summary>
    ''' Parameters are read only when hosted by a Browser. The program setting and page size are
    ''' applied only when the form runs as "MainControl" in a browser, or standalone outside a
    ''' product named TransBrowser.
    ''' </summary>
    Private Sub uiMstPkp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Paramcoll As New Collection

        objFormError.Clear()
        If Not Browser Is Nothing Then
            Paramcoll = GetParameterCollection(Parameter)
            _PROGID = GetValueFromParameter(Paramcoll, "PROGID")
            _SESSIONID = GetValueFromParameter(Paramcoll, "SESSIONID")
            _Company = GetValueFromParameter(Paramcoll, "Company")
            _Company_CANBE_CHANGED = GetBolValueFromParameter(Paramcoll, "COMPANY_CANBE_CHANGED")
            _Company_CANBE_BROWSED = GetBolValueFromParameter(Paramcoll, "Company_CANBE_BROWSED")
        End If

        ' Binding the empty list table now means later retrieves only have to refill it.
        DgvMstTraining.DataSource = tbl_MstTrainingtype

        If (Not Browser Is Nothing And Me.Name = "MainControl") Or (Browser Is Nothing And Application.ProductName <> "TransBrowser") Then
            Call MergeProgramSetting(_PROGID)
        End If

        wsDataset.Url = ServiceUrl

        Me.FormatToolbarList()

        If (Not Browser Is Nothing And Me.Name = "MainControl") Or (Browser Is Nothing And Application.ProductName <> "TransBrowser") Then
            ' The stored page size goes into Page and is then shown in bnrow, which
            ' uiMstTrainingType_Retrieve reads back as rows per page.
            Page = GetSetting("page")
        End If
        bnrow.Text = Page
        Me.InitLayoutUI()

        ' Stop must come before Start, because Start adds bindings to the same Text properties and
        ' a duplicate binding would throw.
        Call BindingStop()
        Call BindingStart()
        ' Starting with a blank Added row gives the edit tab a record to show and sets the size
        ' baseline used for change detection.
        Call uiMstTrainingType_NewData()

        ' These toolbar states match the list tab; ftabMain_SelectedIndexChanged switches them
        ' when the tab changes.
        tbtnSave.Enabled = False
        tbtnDel.Enabled = False
        tbtnLoad.Enabled = True
        tbtnRowAdd.Enabled = False
        tbtnRowDel.Enabled = False
        tbtnQuery.Enabled = True

        ' Whether the company search controls can be used follows the flags read from the browser
        ' parameters; they stay False when no Browser is present.
        chkSearchCompany.Enabled = _Company_CANBE_CHANGED

        cboSearchCompany.Enabled = _Company_CANBE_BROWSED

        If (Not Browser Is Nothing And Me.Name = "MainControl") Or (Browser Is Nothing And Application.ProductName <> "TransBrowser") Then

        End If

    End Sub

    ''' <summary>
    ''' Sets the toolbar for the selected tab: save and delete are available only on the edit tab
    ''' (1), while load and query are available only on the list tab (0).
    ''' </summary>
    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged

        Select Case ftabMain.SelectedIndex
            Case 0
                tbtnSave.Enabled = False
                tbtnDel.Enabled = False
                tbtnLoad.Enabled = True
                Me.tbtnQuery.Enabled = True
                tbtnRowAdd.Enabled = False
                tbtnRowDel.Enabled = False
                ftabMain.TabPages(0).BackColor = Color.WhiteSmoke
                ftabMain.TabPages(1).BackColor = Color.Gainsboro
            Case 1
                tbtnSave.Enabled = True
                tbtnDel.Enabled = True
                tbtnLoad.Enabled = False
                Me.tbtnQuery.Enabled = False
                tbtnRowAdd.Enabled = False
                tbtnRowDel.Enabled = False
                ftabMain.TabPages(0).BackColor = Color.Gainsboro
                ftabMain.TabPages(1).BackColor = Color.WhiteSmoke

                ' Entering the edit tab shows the grid's current record, or a blank new record
                ' when the grid has no current row.
                If Not DgvMstTraining.CurrentRow Is Nothing Then
                    uiMstTrainingType_OpenRow(DgvMstTraining.CurrentRow.Index)
                Else
                    uiMstTrainingType_NewData()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' If ftabMain reports index 0 here, unsaved edits are confirmed first, and a False result
    ''' cancels the tab change.
    ''' </summary>
    Private Sub ftabMain_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles ftabMain.Selecting

        Select Case ftabMain.SelectedIndex
            Case 0
                Dim strMsg As String  'Messages for confirmation
                Dim ans As Boolean

                strMsg = "Data has been changed. " & vbCrLf _
                         & "Save data changes ?"
                ans = uiMstTrainingType_ConfirmSaveBeforeMove(strMsg)

                If ans = False Then
                    e.Cancel = True
                End If

            Case 1

        End Select
    End Sub

    ''' <summary>
    ''' Header clicks arrive with index -1 and are ignored. A double-click on a data cell switches
    ''' to the edit tab, which then opens that row.
    ''' </summary>
    Private Sub DgvMstPkp_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstTraining.CellDoubleClick
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then
            Exit Sub
        End If

        If Not DgvMstTraining.CurrentRow Is Nothing Then
            ftabMain.SelectedIndex = 1
        End If
    End Sub

    ''' <summary>
    ''' State shared with the worker thread: mdataset and finish are set through receiveThread and
    ''' polled by uiMstTrainingType_OpenRowMaster.
    ''' </summary>
    Private objThreadClass As clsThread_OpenRowTrainingType
    Private objNewThread As System.Threading.Thread
    Private mdataset As DataSet
    Private worker As Boolean = True
    Private finish As Boolean = False
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Called by the worker object to hand back its dataset and its completion flag; setting
    ''' mfinish True is what ends the wait loop in uiMstTrainingType_OpenRowMaster.
    ''' </summary>
    Public Sub receiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        mdataset = mds
        finish = mfinish
        worker = mworker
    End Sub

    ''' <summary>
    ''' Fetches the record's header through clsThread_OpenRowTrainingType on a worker thread, waits until
    ''' receiveThread reports it, and loads it into tbl_MstTrainingtype_Temp as the unchanged state.
    ''' </summary>
    Private Function uiMstTrainingType_OpenRowMaster(ByVal id As String, ByVal dbConn As OleDb.OleDbConnection) As Boolean
        ' Both fields are reset before the thread starts, so the loop cannot see a previous call's
        ' result or finished flag.
        mdataset = New DataSet
        finish = False
        ' The form passes itself to the worker so that the worker can report back through
        ' receiveThread.
        objThreadClass = New clsThread_OpenRowTrainingType(id, mdataset, ServiceUrl, Me, _CHANNEL, proxy, proxyip, proxyport, UserName, UserPassword)
        objNewThread = New System.Threading.Thread(AddressOf objThreadClass.StartThreadOpenRowMaster)
        objNewThread.Start()
        ' The loop ends only when receiveThread is called with mfinish True. DoEvents keeps the
        ' form responsive, and the 10 ms sleep stops the loop from spinning at full CPU.
        While Not finish
            Application.DoEvents()
            System.Threading.Thread.Sleep(10)
        End While
        ' A missing or table-less result is turned into an exception, which
        ' uiMstTrainingType_OpenRow shows to the user.
        If mdataset Is Nothing OrElse mdataset.Tables.Count = 0 Then
            Throw New Exception("Cannot open record " & id)
        End If
        tbl_MstTrainingtype_Temp.Clear()
        tbl_MstTrainingtype_Temp.Merge(mdataset.Tables(0))
        ' AcceptChanges marks the loaded record as Unchanged, so it only counts as edited after
        ' the user changes it.
        tbl_MstTrainingtype_Temp.AcceptChanges()
        ' The new size baseline is taken after the load, so a freshly opened record never triggers
        ' the save prompt.
        tbl_MstTrainingtype_Temp_Size = clsUtil.GetDataTableSize(tbl_MstTrainingtype_Temp)
        Return True
    End Function

#Region "Form Properties"
    ''' <summary>
    ''' Defaults used when no Browser parameters are supplied; _CHANNEL is passed to both the paged
    ''' fetch and the worker thread.
    ''' </summary>
    Private _PROGID As String = ""
    Private _SESSIONID As String = ""
    Private _Company As String = "Sample Company"
    Private _CHANNEL As String = "HR"
    Private _Company_CANBE_CHANGED As Boolean = False
    Private _Company_CANBE_BROWSED As Boolean = False

#End Region

#Region "FUNCTION FORMATTOOLBARLIST"
    ''' <summary>
    ''' Shows the pager and enables its move buttons according to the current page in bnpage and the
    ''' total in bntotalPages.
    ''' </summary>
    Private Function FormatToolbarList() As Boolean
        'Making Command Button
        bnList.Visible = True
        bnpage.Enabled = True
        bntotalPages.Enabled = True
        bnRefresh.Enabled = True

        ' A page number of 0 is raised to 1, so the first/previous check below treats it as the
        ' first page.
        If bnList.Items("bnpage").Text = 0 Then
            bnList.Items("bnpage").Text = 1
        End If
        ' On the last page, next and last are disabled; for example, page 3 of 3 disables both.
        If CInt(bntotalPages.Text) = CInt(bnpage.Text) Then
            bnMoveLastItem.Enabled = False
            bnMoveNextItem.Enabled = False
            bnMoveLastItem.Enabled = False
        Else
            bnMoveLastItem.Enabled = True
            bnMoveNextItem.Enabled = True
            bnMoveLastItem.Enabled = True
        End If
        ' Previous and first are enabled only past page 1.
        If CInt(bnpage.Text) > 1 Then
            bnMovePreviousItem.Enabled = True
            bnMoveFirstItem.Enabled = True
        Else
            bnMovePreviousItem.Enabled = False
            bnMoveFirstItem.Enabled = False
        End If
    End Function
#End Region

#Region "FUNCTION MOVENEXTITEM"
    ''' <summary>
    ''' Each pager handler disables its own button while the page loads, so repeated clicks cannot
    ''' start overlapping retrieves; Finally always re-enables it.
    ''' </summary>
    Private Sub bnMoveNextItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveNextItem.Click
        bnMoveNextItem.Enabled = False
        Try
            ' Already at or beyond the last page, the handler leaves without fetching; conversion
            ' errors from non-numeric text are ignored by the empty Catch.
            If CInt(bnpage.Text) >= CInt(bntotalPages.Text) Then
                Exit Sub
            Else
                bnpage.Text = CInt(bnpage.Text) + 1
                uiMstTrainingType_Retrieve()
            End If
        Catch ex As Exception

        Finally
            bnMoveNextItem.Enabled = True
        End Try
    End Sub
#End Region

#Region "FUNCTION MOVEPREVIOUSITEM"
    Private Sub bnMovePreviousItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMovePreviousItem.Click
        bnMovePreviousItem.Enabled = False
        Try
            If CInt(bnpage.Text) <= 1 Then
                Exit Sub
            Else
                bnpage.Text = CInt(bnpage.Text) - 1
                uiMstTrainingType_Retrieve()
            End If
        Catch ex As Exception

        Finally
            bnMovePreviousItem.Enabled = True
        End Try
    End Sub
#End Region

#Region "FUNCTION MOVELASTITEM"
    ''' <summary>
    ''' Jumps straight to the page count shown in bntotalPages and fetches that page.
    ''' </summary>
    Private Sub bnMoveLastItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveLastItem.Click
        bnMoveLastItem.Enabled = False
        Try
            bnpage.Text = CInt(bntotalPages.Text)
            uiMstTrainingType_Retrieve()
        Catch ex As Exception

        Finally
            bnMoveLastItem.Enabled = True
        End Try
    End Sub
#End Region

#Region "FUNCTION MOVEFIRSTITEM"
    ''' <summary>
    ''' Resets the page number to 1 and fetches it.
    ''' </summary>
    Private Sub bnMoveFirstItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveFirstItem.Click
        bnMoveFirstItem.Enabled = False
        Try
            bnpage.Text = 1
            uiMstTrainingType_Retrieve()
        Catch ex As Exception

        Finally
            bnMoveFirstItem.Enabled = True
        End Try
    End Sub
#End Region

#Region "FUNCTION REFRESH"
    ''' <summary>
    ''' Re-runs the fetch for the current page, filter and rows-per-page value.
    ''' </summary>
    Private Sub bnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnRefresh.Click
        uiMstTrainingType_Retrieve()
    End Sub
#End Region

End Class
