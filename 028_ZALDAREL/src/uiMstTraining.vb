' Maintains training master records and their detail lines in a two-tab Windows Forms screen built
' on uiBase. Tab 0 lists records from tbl_MstTraining, and tab 1 edits one record held in
' tbl_MstTraining_Temp, with its lines in tbl_MstTrainingdetail. Toolbar overrides set the wait
' cursor and route into the uiMstTraining_* routines, which call OleDb stored procedures through
' the DSN connection string. Opening a record refills the temp and detail tables and rebinds the
' text boxes. Saving writes the master, then the detail, in one transaction and merges the saved
' master back into the list table. Record moves, New, and leaving the data tab first pass through
' uiMstTraining_ConfirmSaveBeforeMove.
Imports System.Data.OleDb

Public Class uiMstTraining
    Inherits uiBase
    ''' <summary>
    ''' Caption for the confirmation, result and validation message boxes shown by this screen.
    ''' </summary>
    Private Const mUiName As String = "Master Training"
    Private Const SHOW_SAVE_CONFIRMATION As Boolean = True

    ''' <summary>
    ''' These events pass the id by reference, so a handler can read or replace it. In
    ''' uiMstTraining_Save, any value a FormBeforeSave handler writes back is overwritten from the
    ''' temp row before it is used.
    ''' </summary>
    Private Event FormBeforeOpenRow(ByRef id As Object)
    Private Event FormAfterOpenRow(ByRef id As Object)
    Private Event FormBeforeSave(ByRef id As Object)
    Private Event FormAfterSave(ByRef id As Object, ByVal result As uiBase.FormSaveResult)
    Private Event FormBeforeNew()
    Private Event FormBeforeDelete(ByRef id As Object)
    Private Event FormAfterDelete(ByRef id As Object)

    ''' <summary>
    ''' Set only by btnQuery_Click, and kept equal to the visibility of the search panel.
    ''' </summary>
    Private FILTER_QUERY_MODE As Boolean
    ''' <summary>
    ''' When True, First/Prev/Next/Last on the data tab move without asking to save.
    ''' </summary>
    Private DATA_ISLOCKED As Boolean

    ''' <summary>
    ''' Shows error icons next to empty required text boxes; set and cleared by
    ''' uiMstTraining_FormError.
    ''' </summary>
    Private objFormError As New ErrorProvider
    ''' <summary>
    ''' Snapshots from clsUtil.GetDataTableSize. Only uiMstTraining_NewData assigns them, so after
    ''' an existing record is opened they still hold the values taken for the last blank record.
    ''' </summary>
    Private tbl_MstTraining_Temp_Size As Long
    Private tbl_MstTrainingdetail_Size As Long

    ''' <summary>
    ''' tbl_MstTraining is the list behind DgvMstTraining, and tbl_MstTraining_Temp holds the single
    ''' record bound to the text boxes. Both come from the same factory, so merging the temp table
    ''' into the list after a save lines up column for column.
    ''' </summary>
    Private tbl_MstTraining As DataTable = clsDataset.CreateTblMstTraining()
    Private tbl_MstTraining_Temp As DataTable = clsDataset.CreateTblMstTraining()
    ''' <summary>
    ''' The field is replaced with a new instance in uiMstTraining_NewData and
    ''' uiMstTraining_OpenRowDetil. Anything holding the old table, such as the detail grid's
    ''' DataSource, must be pointed at the new one, as both methods do.
    ''' </summary>
    Private tbl_MstTrainingdetail As DataTable = clsDataset.CreateTblMstTrainingdetail()

    ''' <summary>
    ''' Filled from the host's parameter collection in uiMstTraining_Load, and only when Browser is
    ''' set; otherwise the initial values stay. The two CANBE flags only enable the search channel
    ''' controls.
    ''' </summary>
    Private _PROGID As String = ""
    Private _SESSIONID As String = ""
    Private _CHANNEL As String = "TTV"
    Private _CHANNEL_CANBE_CHANGED As Boolean = False
    Private _CHANNEL_CANBE_BROWSED As Boolean = False

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub


#Region "ToolBar processing"
    ''' <summary>
    ''' Toggles the search panel and keeps the Query button's checked state and FILTER_QUERY_MODE in
    ''' step with the panel's new visibility before deferring to the base handler.
    ''' </summary>
    Public Overrides Function btnQuery_Click() As Boolean
        Me.PnlDfSearch.Visible = Not Me.PnlDfSearch.Visible
        If Me.PnlDfSearch.Visible = True Then
            Me.FILTER_QUERY_MODE = True
            Me.tbtnQuery.CheckState = CheckState.Checked
        Else
            Me.FILTER_QUERY_MODE = False
            Me.tbtnQuery.CheckState = CheckState.Unchecked
        End If

        Return MyBase.btnQuery_Click()
    End Function
    ''' <summary>
    ''' From the list tab, selecting tab 1 fires ftabMain_SelectedIndexChanged, which opens the
    ''' current row or starts a new one; uiMstTraining_NewData below then clears that, so the data
    ''' tab always ends on a blank record. From the data tab, pending changes are offered for saving
    ''' first.
    ''' </summary>
    Public Overrides Function btnNew_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        If Me.ftabMain.SelectedIndex = 0 Then 'ListForm
            Me.ftabMain.SelectedIndex = 1 'Move to DataForm
        Else 'DataForm; Save data 
            Dim Message As String = "Data has been changed. " & vbNewLine & _
                                    "Save data changes ?"
            ' On Cancel or a failed save the function exits with no Return, so it yields False and
            ' the base handler is not called.
            If uiMstTraining_ConfirmSaveBeforeMove(Message) = False Then ' data error or save ; do not move
                Me.Cursor = Cursors.Arrow
                Exit Function
            End If
        End If
        Call uiMstTraining_NewData()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNew_Click()
    End Function
    ''' <summary>
    ''' Reloads the whole list; any filtering comes from the channel combo box read in
    ''' uiMstTraining_Retrieve.
    ''' </summary>
    Public Overrides Function btnLoad_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstTraining_Retrieve()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLoad_Click()
    End Function
    ''' <summary>
    ''' When a required field is empty, returns True at once: nothing is saved and the base handler
    ''' is skipped. The error message has already been shown by uiMstTraining_FormError.
    ''' </summary>
    Public Overrides Function btnSave_Click() As Boolean
        If Me.uiMstTraining_FormError = True Then
            Return True
        End If


        Me.Cursor = Cursors.WaitCursor
        Call uiMstTraining_Save()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnSave_Click()
    End Function
    Public Overrides Function btnPrint_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstTraining_Print()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrint_Click()
    End Function
    ''' <summary>
    ''' Deletes the record selected in the list grid, not the temp table, after the user confirms.
    ''' </summary>
    Public Overrides Function btnDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstTraining_Delete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnDel_Click()
    End Function
    ''' <summary>
    ''' Adds a blank detail line. The button is enabled only while tab 1 is selected; see
    ''' ftabMain_SelectedIndexChanged.
    ''' </summary>
    Public Overrides Function btnRowAdd_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstTraining_RowDetilAdd()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function
    ''' <summary>
    ''' Removes the current detail line from the table. An existing line is deleted from the
    ''' database only at the next save, through the detail adapter's delete command.
    ''' </summary>
    Public Overrides Function btnRowDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstTraining_RowDetilDelete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function
    ''' <summary>
    ''' Each of the four navigation handlers moves the list grid's current cell. On the data tab,
    ''' the matching routine may first ask to save and then reloads the record.
    ''' </summary>
    Public Overrides Function btnFirst_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstTraining_First()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function
    Public Overrides Function btnPrev_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstTraining_Prev()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrev_Click()
    End Function
    Public Overrides Function btnNext_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstTraining_Next()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNext_Click()
    End Function
    Public Overrides Function btnLast_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstTraining_Last()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLast_Click()
    End Function

#End Region

#Region "UI subs/function"
    ''' <summary>
    ''' The grid keeps AutoGenerateColumns off, so only these columns appear even though the table
    ''' also holds point, result and company columns. Full-row, read-only selection makes CurrentRow
    ''' identify a whole record for open, delete and navigation.
    ''' </summary>
    Private Function FormatDgvMstTraining(ByRef objDgv As DataGridView) As Boolean
        Call CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "company_id", "company_id", "company_id", 100)
        ' Clearing first lets the method run again without duplicating columns.
        objDgv.Columns.Clear()
        ' The first argument is the column name. "training_id" must keep that name because
        ' uiMstTraining_OpenRow and uiMstTraining_DeleteRow read Cells.Item("training_id"). Column
        ' index 1 is the cell the navigation routines make current.
        objDgv.Columns.AddRange(New DataGridViewColumn() _
            {CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "training_id", "ID", "training_id", 100),
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "training_name", "Name", "training_name", 100),
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "training_hour", "Hour", "training_hour", 100),
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "training_vendor", "Vendor", "training_vendor", 100),
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "training_trainer", "Trainer", "training_trainer", 100),
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "training_materi", "Materi", "training_materi", 100),
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "training_location", "Location", "training_location", 100),
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "training_date", "Date", "training_date", 100),
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "training_createby", "Create by", "training_createby", 100),
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "training_createdate", "Create date", "training_createdate", 100),
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "training_modifyby", "Modify by", "training_modifyby", 100),
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "training_modifydate", "Modify date", "training_modifydate", 100)
            })

        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False
        objDgv.AutoGenerateColumns = False
        objDgv.ReadOnly = True
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect


    End Function
    ''' <summary>
    ''' The detail grid is left editable, so lines are typed directly into tbl_MstTrainingdetail.
    ''' The training_id column is hidden because the save step supplies the master id.
    ''' </summary>
    Private Function FormatDgvMstTrainingdetail(ByRef objDgv As DataGridView) As Boolean
        Call CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "rowid", "rowid", "rowid", 100)
        objDgv.Columns.Clear()
        objDgv.Columns.AddRange(New DataGridViewColumn() _
            {CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "training_id", "ID", "training_id", 100),
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "trainingdetail_line", "Line", "trainingdetail_line", 100),
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "trainingdetail_name", "Name", "trainingdetail_name", 100),
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "trainingdetail_value", "Value", "trainingdetail_value", 100),
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "trainingdetail_descr", "Descr", "trainingdetail_descr", 100),
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "rowid", "Rowid", "rowid", 100)
            })
        ' With user row adds off, new lines come only from tbtnRowAdd through the binding context,
        ' and the grid shows no placeholder new row.
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.Columns("training_id").Visible = False

    End Function
    ''' <summary>
    ''' AnchorStyles are bit flags, and each added value is distinct, so += builds the same set as
    ''' Or. Both tab controls end anchored on all four sides and stretch with the form.
    ''' </summary>
    Private Function InitLayoutUI() As Boolean
        'Init Layout and resize component
        Me.ftabMain.Anchor = AnchorStyles.Bottom
        Me.ftabMain.Anchor += AnchorStyles.Top
        Me.ftabMain.Anchor += AnchorStyles.Right
        Me.ftabMain.Anchor += AnchorStyles.Left
        Me.ftabDataDetil.Anchor = AnchorStyles.Bottom
        Me.ftabDataDetil.Anchor += AnchorStyles.Top
        Me.ftabDataDetil.Anchor += AnchorStyles.Right
        Me.ftabDataDetil.Anchor += AnchorStyles.Left

        ' Tab 1 starts in the inactive colour; ftabMain_SelectedIndexChanged swaps the two colours
        ' on every tab change.
        Me.ftabMain.TabPages.Item(1).BackColor = Color.Gainsboro

        ' The search panel docks above the list and starts hidden; btnQuery_Click toggles it.
        Me.PnlDfSearch.Dock = DockStyle.Top
        Me.PnlDfSearch.Visible = False
        Me.PnlDfMain.Dock = DockStyle.Fill
        Me.DgvMstTraining.Dock = DockStyle.Fill

        Call FormatDgvMstTraining(Me.DgvMstTraining)
        Call FormatDgvMstTrainingdetail(Me.DgvMstTrainingdetail)
        ' The row buttons are made visible here but stay disabled until the data tab is selected.
        Me.tbtnRowAdd.Visible = True
        Me.tbtnRowDel.Visible = True
        Me.ToolStripSeparator4.Visible = True

    End Function
    ''' <summary>
    ''' Each control's binding must be cleared before BindingStart runs again, because binding the
    ''' same property of a control twice throws in WinForms.
    ''' </summary>
    Private Function BindingStop() As Boolean
        Me.obj_Training_id.DataBindings.Clear()
        Me.obj_Training_name.DataBindings.Clear()
        Me.obj_Training_hour.DataBindings.Clear()
        Me.obj_Training_vendor.DataBindings.Clear()
        Me.obj_Training_trainer.DataBindings.Clear()
        Me.obj_Training_materi.DataBindings.Clear()
        Me.obj_Training_location.DataBindings.Clear()
        Me.obj_Training_date.DataBindings.Clear()
        Me.obj_Training_point.DataBindings.Clear()
        Me.obj_Training_result.DataBindings.Clear()
        Me.obj_Training_createby.DataBindings.Clear()
        Me.obj_Training_createdate.DataBindings.Clear()
        Me.obj_Training_modifyby.DataBindings.Clear()
        Me.obj_Training_modifydate.DataBindings.Clear()
        Me.obj_Company_id.DataBindings.Clear()

        Return True
    End Function
    ''' <summary>
    ''' Binds each box's Text to a column of tbl_MstTraining_Temp. They all share the form's
    ''' currency manager for that table, so AddNew and EndCurrentEdit on
    ''' BindingContext(tbl_MstTraining_Temp) drive these boxes. The boxes show the row at that
    ''' manager's position, which is the only row.
    ''' </summary>
    Private Function BindingStart() As Boolean
        Me.obj_Training_id.DataBindings.Add(New Binding("Text", tbl_MstTraining_Temp, "training_id"))
        Me.obj_Training_name.DataBindings.Add(New Binding("Text", tbl_MstTraining_Temp, "training_name"))
        Me.obj_Training_hour.DataBindings.Add(New Binding("Text", tbl_MstTraining_Temp, "training_hour"))
        Me.obj_Training_vendor.DataBindings.Add(New Binding("Text", tbl_MstTraining_Temp, "training_vendor"))
        Me.obj_Training_trainer.DataBindings.Add(New Binding("Text", tbl_MstTraining_Temp, "training_trainer"))
        Me.obj_Training_materi.DataBindings.Add(New Binding("Text", tbl_MstTraining_Temp, "training_materi"))
        Me.obj_Training_location.DataBindings.Add(New Binding("Text", tbl_MstTraining_Temp, "training_location"))
        Me.obj_Training_date.DataBindings.Add(New Binding("Text", tbl_MstTraining_Temp, "training_date"))
        Me.obj_Training_point.DataBindings.Add(New Binding("Text", tbl_MstTraining_Temp, "training_point"))
        Me.obj_Training_result.DataBindings.Add(New Binding("Text", tbl_MstTraining_Temp, "training_result"))
        Me.obj_Training_createby.DataBindings.Add(New Binding("Text", tbl_MstTraining_Temp, "training_createby"))
        Me.obj_Training_createdate.DataBindings.Add(New Binding("Text", tbl_MstTraining_Temp, "training_createdate"))
        Me.obj_Training_modifyby.DataBindings.Add(New Binding("Text", tbl_MstTraining_Temp, "training_modifyby"))
        Me.obj_Training_modifydate.DataBindings.Add(New Binding("Text", tbl_MstTraining_Temp, "training_modifydate"))
        Me.obj_Company_id.DataBindings.Add(New Binding("Text", tbl_MstTraining_Temp, "company_id"))

        Return True
    End Function

#End Region

#Region "Data processing"
    ''' <summary>
    ''' Starts a blank record: it clears both edit tables, rebuilds the detail table, commits one
    ''' empty master row and takes the size snapshots used for change detection.
    ''' </summary>
    Private Function uiMstTraining_NewData() As Boolean
        RaiseEvent FormBeforeNew()

        'Clear temporary dataset
        tbl_MstTraining_Temp.Clear()
        ' The old detail table is emptied before being replaced, so a binding still holding the
        ' old instance shows no stale lines.
        tbl_MstTrainingdetail.Clear()
        'Buat kolom-2 detil
        tbl_MstTrainingdetail = clsDataset.CreateTblMstTrainingdetail()
        ' New lines default to id 0 until the save loop stamps Added rows with the real
        ' training_id.
        tbl_MstTrainingdetail.Columns("training_id").DefaultValue = 0
        tbl_MstTrainingdetail.Columns("trainingdetail_line").DefaultValue = DBNull.Value
        tbl_MstTrainingdetail.Columns("trainingdetail_line").AutoIncrement = True
        tbl_MstTrainingdetail.Columns("trainingdetail_line").AutoIncrementSeed = 10
        tbl_MstTrainingdetail.Columns("trainingdetail_line").AutoIncrementStep = 10


        ' The grid must be repointed because the table object was replaced above.
        Me.DgvMstTrainingdetail.DataSource = tbl_MstTrainingdetail

        ' Ending any pending edit first keeps a half-typed value from being carried into the new
        ' row.
        Me.BindingContext(tbl_MstTraining_Temp).EndCurrentEdit()
        Try
            ' AddNew followed by EndCurrentEdit commits a blank row in the Added state. The save
            ' then finds Rows(0) and takes the insert path for it.
            Me.BindingContext(tbl_MstTraining_Temp).AddNew()
            Me.BindingContext(tbl_MstTraining_Temp).EndCurrentEdit()
            Me.BindingContext(tbl_MstTrainingdetail).EndCurrentEdit()

            ' The snapshot is taken after the blank row exists, so an untouched new record matches
            ' it and moving away does not prompt.
            tbl_MstTraining_Temp_Size = clsUtil.GetDataTableSize(tbl_MstTraining_Temp)
            tbl_MstTrainingdetail_Size = clsUtil.GetDataTableSize(tbl_MstTrainingdetail)

        Catch ex As Exception
            ' Only the exception's Source is shown here, not its message.
            System.Windows.Forms.MessageBox.Show(ex.Source)
        End Try


    End Function
    ''' <summary>
    ''' Empties the list, then refills it from the select procedure with an empty selection and the
    ''' channel chosen in cboSearchChannel. On failure the message is shown and the list stays
    ''' empty.
    ''' </summary>
    Private Function uiMstTraining_Retrieve() As Boolean
        Dim selection As String = ""

        tbl_MstTraining.Clear()
        Try
            DataFill(tbl_MstTraining, "gcMstTraining_Select", selection, Me.cboSearchChannel.SelectedValue)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Saves the record on the data tab: it commits pending edits, collects changed rows, writes
    ''' master then detail in one transaction, and updates the list table. FormAfterSave is raised
    ''' on every path, including no changes and errors.
    ''' </summary>
    Private Function uiMstTraining_Save() As Boolean
        Dim dbConn As New OleDbConnection(DSN)
        Dim dbTrans As OleDbTransaction
        Dim training_id As New Object
        Dim MasterDataState As DataRowState
        Dim saveResult As uiBase.FormSaveResult
        Dim result As Boolean
        Dim tbl_MstTraining_Temp_Changes As DataTable
        Dim tbl_MstTrainingdetail_Changes As DataTable
        Dim rowIndex As Integer
        Dim counter As Integer = 0

        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeSave(training_id)

        'Reading Data from DataGridView
        Me.BindingContext(tbl_MstTraining_Temp).EndCurrentEdit()
        ' GetChanges returns Nothing when a table has no added, modified or deleted rows, which
        ' selects the "no changes" branch below.
        tbl_MstTraining_Temp_Changes = tbl_MstTraining_Temp.GetChanges
        Me.DgvMstTrainingdetail.EndEdit()
        Me.BindingContext(tbl_MstTrainingdetail).EndCurrentEdit()
        ' The grid's own edit must end before the currency manager's, or the last typed cell would
        ' not reach the table.
        tbl_MstTrainingdetail_Changes = tbl_MstTrainingdetail.GetChanges

        If Not (tbl_MstTraining_Temp_Changes Is Nothing) Or Not (tbl_MstTrainingdetail_Changes Is Nothing) Then
            'Save Data
            dbConn.Open()
            ' One transaction is shared by the master and detail adapters, so both writes commit
            ' or roll back together.
            dbTrans = dbConn.BeginTransaction
            Try
                'Update MasterData
                MasterDataState = tbl_MstTraining_Temp.Rows(0).RowState
                training_id = tbl_MstTraining_Temp.Rows(0).Item("training_id")
                If Not (tbl_MstTraining_Temp_Changes Is Nothing) Then
                    ' SaveMaster updates training_id by reference from the saved row, so the
                    ' detail save below uses the id as stored.
                    result = Me.uiMstTraining_SaveMaster(dbConn, dbTrans, training_id, tbl_MstTraining_Temp_Changes, MasterDataState)
                    ' Accepting here marks the temp row Unchanged, so a later move or save does
                    ' not see it as pending.
                    tbl_MstTraining_Temp.AcceptChanges()
                End If


                'Update Detil Data
                If Not (tbl_MstTrainingdetail_Changes Is Nothing) Then
                    ' Stamps the id onto added lines in the live table. The changes copy was taken
                    ' earlier and keeps the old value, but the detail commands send training_id as
                    ' a fixed parameter value, not from the row.
                    For counter = 0 To tbl_MstTrainingdetail.Rows.Count - 1
                        If (tbl_MstTrainingdetail.Rows(counter).RowState = DataRowState.Added) Then
                            tbl_MstTrainingdetail.Rows(counter).Item("training_id") = training_id
                        End If
                    Next
                    result = Me.uiMstTraining_SaveDetil(dbConn, dbTrans, training_id, tbl_MstTrainingdetail_Changes, MasterDataState)
                    tbl_MstTrainingdetail.AcceptChanges()
                End If

                dbTrans.Commit()

                ' Added: the saved temp row is merged into the list and the position is set to the
                ' list's count, aiming at the end of the list.
                If MasterDataState = DataRowState.Added Then
                    tbl_MstTraining.Merge(tbl_MstTraining_Temp)
                    Me.BindingContext(tbl_MstTraining).Position = Me.BindingContext(tbl_MstTraining).Count
                ElseIf MasterDataState = DataRowState.Modified Then
                    ' Modified: the current list row is removed first and the saved temp row is
                    ' merged in, so the edited record now sits at the end of the list.
                    rowIndex = Me.BindingContext(tbl_MstTraining).Position
                    Me.tbl_MstTraining.Rows.Remove(CType(Me.BindingContext(tbl_MstTraining).Current, DataRowView).Row)
                    tbl_MstTraining.Merge(tbl_MstTraining_Temp)
                    Me.BindingContext(tbl_MstTraining).Position = Me.BindingContext(tbl_MstTraining).Count
                End If
                saveResult = uiBase.FormSaveResult.SaveSuccess

                If True = True Then
                    MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            Catch ex As Exception
                ' SaveMaster and SaveDetil rethrow any failure, so a failure in either step
                ' reaches this rollback and neither table is written.
                dbTrans.Rollback()
                saveResult = uiBase.FormSaveResult.SaveError

                MessageBox.Show("Data Cannot Be Saved" & vbNewLine & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)

            Finally
                ' Runs on success and failure alike, so the connection opened for this save is
                ' always closed.
                dbConn.Close()
            End Try
        Else
            ' Neither table had pending rows, so no connection is opened.
            saveResult = uiBase.FormSaveResult.Nochanges
            If True = True Then
                MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        End If
        RaiseEvent FormAfterSave(training_id, saveResult)
        Me.Cursor = Cursors.Arrow
    End Function
    ''' <summary>
    ''' Writes the master changes with an adapter whose insert and update commands are stored
    ''' procedures. Update runs the insert for Added rows and the update for Modified ones. There is
    ''' no delete command, so the changes passed in must hold only added or modified rows. It
    ''' returns True whenever it returns; failures come out only as exceptions.
    ''' </summary>
    Private Function uiMstTraining_SaveMaster(ByRef dbConn As OleDbConnection, _
                                               ByRef dbTrans As OleDbTransaction, _
                                               ByRef training_id As Object, _
                                               ByVal objTbl As DataTable, _
                                               ByVal MasterDataState As DataRowState) As Boolean
        Dim cmdInsert As New OleDbCommand("gcMstTraining_Insert", dbConn)
        Dim cmdUpdate As New OleDbCommand("gcMstTraining_Update", dbConn)

        'CommandText.Insert Command
        cmdInsert.CommandType = CommandType.StoredProcedure
        ' OleDb passes stored-procedure parameters by position, not by name, so this order must
        ' match the procedure's parameter list. The source column lets the adapter fill each value
        ' from the row being written.
        cmdInsert.Parameters.Add(New OleDbParameter("@training_id", OleDbType.VarWChar, 50, "training_id"))
        cmdInsert.Parameters.Add(New OleDbParameter("@training_name", OleDbType.VarWChar, 50, "training_name"))
        cmdInsert.Parameters.Add(New OleDbParameter("@training_hour", OleDbType.Integer, 4, "training_hour"))
        cmdInsert.Parameters.Add(New OleDbParameter("@training_vendor", OleDbType.VarWChar, 50, "training_vendor"))
        cmdInsert.Parameters.Add(New OleDbParameter("@training_trainer", OleDbType.VarWChar, 50, "training_trainer"))
        cmdInsert.Parameters.Add(New OleDbParameter("@training_materi", OleDbType.VarWChar, 50, "training_materi"))
        cmdInsert.Parameters.Add(New OleDbParameter("@training_location", OleDbType.VarWChar, 50, "training_location"))
        cmdInsert.Parameters.Add(New OleDbParameter("@training_date", OleDbType.DBTimeStamp, 8, "training_date"))
        cmdInsert.Parameters.Add(New OleDbParameter("@training_point", OleDbType.VarWChar, 100, "training_point"))
        cmdInsert.Parameters.Add(New OleDbParameter("@training_result", OleDbType.VarWChar, 100, "training_result"))
        cmdInsert.Parameters.Add(New OleDbParameter("@training_createby", OleDbType.VarWChar, 100, "training_createby"))
        cmdInsert.Parameters.Add(New OleDbParameter("@training_createdate", OleDbType.DBTimeStamp, 8, "training_createdate"))
        cmdInsert.Parameters.Add(New OleDbParameter("@training_modifyby", OleDbType.VarWChar, 100, "training_modifyby"))
        cmdInsert.Parameters.Add(New OleDbParameter("@training_modifydate", OleDbType.DBTimeStamp, 8, "training_modifydate"))
        cmdInsert.Parameters.Add(New OleDbParameter("@company_id", OleDbType.VarWChar, 100, "company_id"))


        'CommandText.Update Command
        cmdUpdate.CommandType = CommandType.StoredProcedure
        ' Same positional list as the insert command; keep both in the procedure's order.
        cmdUpdate.Parameters.Add(New OleDbParameter("@training_id", OleDbType.VarWChar, 50, "training_id"))
        cmdUpdate.Parameters.Add(New OleDbParameter("@training_name", OleDbType.VarWChar, 50, "training_name"))
        cmdUpdate.Parameters.Add(New OleDbParameter("@training_hour", OleDbType.Integer, 4, "training_hour"))
        cmdUpdate.Parameters.Add(New OleDbParameter("@training_vendor", OleDbType.VarWChar, 50, "training_vendor"))
        cmdUpdate.Parameters.Add(New OleDbParameter("@training_trainer", OleDbType.VarWChar, 50, "training_trainer"))
        cmdUpdate.Parameters.Add(New OleDbParameter("@training_materi", OleDbType.VarWChar, 50, "training_materi"))
        cmdUpdate.Parameters.Add(New OleDbParameter("@training_location", OleDbType.VarWChar, 50, "training_location"))
        cmdUpdate.Parameters.Add(New OleDbParameter("@training_date", OleDbType.DBTimeStamp, 8, "training_date"))
        cmdUpdate.Parameters.Add(New OleDbParameter("@training_point", OleDbType.VarWChar, 100, "training_point"))
        cmdUpdate.Parameters.Add(New OleDbParameter("@training_result", OleDbType.VarWChar, 100, "training_result"))
        cmdUpdate.Parameters.Add(New OleDbParameter("@training_createby", OleDbType.VarWChar, 100, "training_createby"))
        cmdUpdate.Parameters.Add(New OleDbParameter("@training_createdate", OleDbType.DBTimeStamp, 8, "training_createdate"))
        cmdUpdate.Parameters.Add(New OleDbParameter("@training_modifyby", OleDbType.VarWChar, 100, "training_modifyby"))
        cmdUpdate.Parameters.Add(New OleDbParameter("@training_modifydate", OleDbType.DBTimeStamp, 8, "training_modifydate"))
        cmdUpdate.Parameters.Add(New OleDbParameter("@company_id", OleDbType.VarWChar, 100, "company_id"))

        ' A command on a connection with an open local transaction must have that transaction
        ' assigned before it runs.
        cmdInsert.Transaction = dbTrans
        cmdUpdate.Transaction = dbTrans
        Dim da As New OleDbDataAdapter
        da.UpdateCommand = cmdUpdate
        da.InsertCommand = cmdInsert

        Try
            ' After Update, the changes copy holds whatever the commands returned into the row.
            ' The adapter's default UpdatedRowSource applies, so training_id is read back from it.
            da.Update(objTbl)
            training_id = objTbl.Rows(0).Item("training_id")
            ' Replacing the temp table's contents with the saved copy makes the bound boxes show
            ' the values as written.
            tbl_MstTraining_Temp.Clear()
            tbl_MstTraining_Temp.Merge(objTbl)

        Catch ex As OleDbException
            ' The OLE DB message is wrapped with the method's name so the caller's "Data Cannot Be
            ' Saved" box shows where the failure happened.
            Throw New Exception("Error Saving Data at " & _
                               "Me.uiMstTraining_SaveMaster(tbl_MstTraining_Temp_Changes)" & vbNewLine & _
                               "OLE DB Error: " & _
                               ex.Message)
        Catch ex As Exception
            Throw New Exception("Error Saving Data at " & _
                               "Me.uiMstTraining_SaveMaster(tbl_MstTraining_Temp_Changes)" & vbNewLine & _
                               ex.Message)
        End Try

        Return True
    End Function
    ''' <summary>
    ''' Writes detail changes with insert, update and delete stored procedures in the caller's
    ''' transaction. Every line in the batch is sent under the single training_id passed in.
    ''' </summary>
    Private Function uiMstTraining_SaveDetil(ByRef dbConn As OleDbConnection, _
                                             ByRef dbTrans As OleDbTransaction, _
                                             ByRef training_id As Object, _
                                             ByVal objTbl As DataTable, _
                                             ByVal MasterDataState As DataRowState) As Boolean
        Dim cmdInsert As New OleDbCommand("gcMstTrainingdetail_Insert", dbConn)
        Dim cmdUpdate As New OleDbCommand("gcMstTrainingdetail_Update", dbConn)
        Dim cmdDelete As New OleDbCommand("gcMstTrainingdetail_Delete", dbConn)

        'CommandText.Insert Command, Detil
        cmdInsert.CommandType = CommandType.StoredProcedure
        ' This parameter has no source column; its value is set once from training_id. The adapter
        ' therefore sends the master id for every row, whatever the row's own training_id column
        ' holds.
        cmdInsert.Parameters.Add(New OleDbParameter("@training_id", OleDbType.VarWChar, 100))
        cmdInsert.Parameters.Add(New OleDbParameter("@trainingdetail_line", OleDbType.Integer, 4, "trainingdetail_line"))
        cmdInsert.Parameters.Add(New OleDbParameter("@trainingdetail_name", OleDbType.VarWChar, 100, "trainingdetail_name"))
        cmdInsert.Parameters.Add(New OleDbParameter("@trainingdetail_value", OleDbType.VarWChar, 50, "trainingdetail_value"))
        cmdInsert.Parameters.Add(New OleDbParameter("@trainingdetail_descr", OleDbType.VarWChar, 255, "trainingdetail_descr"))
        cmdInsert.Parameters.Add(New OleDbParameter("@rowid", OleDbType.VarWChar, 50, "rowid"))
        cmdInsert.Parameters.Item("@training_id").Value = CStr(training_id)

        'CommandText.Update Command, Detil
        cmdUpdate.CommandType = CommandType.StoredProcedure
        cmdUpdate.Parameters.Add(New OleDbParameter("@training_id", OleDbType.VarWChar, 100))
        cmdUpdate.Parameters.Add(New OleDbParameter("@trainingdetail_line", OleDbType.Integer, 4, "trainingdetail_line"))
        cmdUpdate.Parameters.Add(New OleDbParameter("@trainingdetail_name", OleDbType.VarWChar, 100, "trainingdetail_name"))
        cmdUpdate.Parameters.Add(New OleDbParameter("@trainingdetail_value", OleDbType.VarWChar, 50, "trainingdetail_value"))
        cmdUpdate.Parameters.Add(New OleDbParameter("@trainingdetail_descr", OleDbType.VarWChar, 255, "trainingdetail_descr"))
        cmdUpdate.Parameters.Add(New OleDbParameter("@rowid", OleDbType.VarWChar, 50, "rowid"))
        cmdUpdate.Parameters.Item("@training_id").Value = CStr(training_id)


        ' The delete command takes the same positional parameter list as insert and update, with
        ' the master id fixed the same way.
        cmdDelete.CommandType = CommandType.StoredProcedure
        cmdDelete.Parameters.Add(New OleDbParameter("@training_id", OleDbType.VarWChar, 100))
        cmdDelete.Parameters.Add(New OleDbParameter("@trainingdetail_line", OleDbType.Integer, 4, "trainingdetail_line"))
        cmdDelete.Parameters.Add(New OleDbParameter("@trainingdetail_name", OleDbType.VarWChar, 100, "trainingdetail_name"))
        cmdDelete.Parameters.Add(New OleDbParameter("@trainingdetail_value", OleDbType.VarWChar, 50, "trainingdetail_value"))
        cmdDelete.Parameters.Add(New OleDbParameter("@trainingdetail_descr", OleDbType.VarWChar, 255, "trainingdetail_descr"))
        cmdDelete.Parameters.Add(New OleDbParameter("@rowid", OleDbType.VarWChar, 50, "rowid"))
        cmdDelete.Parameters.Item("@training_id").Value = CStr(training_id)

        'Specify transaction
        cmdInsert.Transaction = dbTrans
        cmdUpdate.Transaction = dbTrans
        cmdDelete.Transaction = dbTrans

        Dim da As New OleDbDataAdapter
        da.UpdateCommand = cmdUpdate
        da.InsertCommand = cmdInsert
        da.DeleteCommand = cmdDelete

        Try
            ' Only rows in the changes copy are sent. It was taken before the id loop, so
            ' deletions made in the grid since then would wait for the next save.
            da.Update(objTbl)
        Catch ex As OleDbException
            Throw New Exception("Error Saving Data at " & _
                               "Me.uiMstTraining_SaveDetil(tbl_MstTrainingdetail_Changes)" & vbNewLine & _
                               "OLE DB Error: " & _
                               ex.Message)
        Catch ex As Exception
            Throw New Exception("Error Saving Data at " & _
                               "Me.uiMstTraining_SaveDetil(tbl_MstTrainingdetail_Changes)" & vbNewLine & _
                               ex.Message)
        End Try
        Return True
    End Function
    Private Function uiMstTraining_Print() As Boolean

    End Function
    ''' <summary>
    ''' Works from the list grid's current row, even when the data tab is showing. Nothing happens
    ''' when the grid has no current row or the user answers No. Both delete events are raised with
    ''' an empty id whether or not a row was deleted.
    ''' </summary>
    Private Function uiMstTraining_Delete() As Boolean
        Dim strEXE_RESULT As String = ""
        Dim id As New Object

        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeDelete(id)

        Me.Cursor = Cursors.WaitCursor
        If Not Me.DgvMstTraining.CurrentRow Is Nothing Then
            strEXE_RESULT = MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If strEXE_RESULT = vbYes Then
                Call uiMstTraining_DeleteRow(Me.DgvMstTraining.CurrentRow.Index)
            End If
        End If

        RaiseEvent FormAfterDelete(id)
        Me.Cursor = Cursors.Arrow
    End Function
    ''' <summary>
    ''' Deletes one record through the delete procedure, then drops it from the list and opens a
    ''' neighbouring record.
    ''' </summary>
    Private Function uiMstTraining_DeleteRow(ByVal rowIndex As Integer) As Boolean
        Dim DBCmd As OleDbCommand
        Dim dbConn As New OleDbConnection(DSN)
        Dim idLocationToRowIndex As Integer
        Dim uiBaseLocation As String

        ' The id comes from the list grid row by column name and is sent as the only non-null
        ' parameter.
        uiBaseLocation = Me.DgvMstTraining.Rows.Item(rowIndex).Cells.Item("training_id").Value
        '' Menghapus data di database
        DBCmd = New OleDbCommand("gcMstTraining_Delete", dbConn)
        DBCmd.CommandType = CommandType.StoredProcedure
        '' Menyiapkan berbagai Parameter
        DBCmd.Parameters.Add(New OleDbParameter("@training_id", OleDbType.VarWChar, _
            50))
        DBCmd.Parameters.Item("@training_id").Value = uiBaseLocation
        ' The remaining parameters are sent as DBNull so the positional list keeps the same shape
        ' as the insert and update commands.
        DBCmd.Parameters.Add(New OleDbParameter("@training_name", OleDbType.VarWChar, _
            50))
        DBCmd.Parameters.Item("@training_name").Value = DBNull.Value
        DBCmd.Parameters.Add(New OleDbParameter("@training_hour", OleDbType.Integer, _
            4))
        DBCmd.Parameters.Item("@training_hour").Value = DBNull.Value
        DBCmd.Parameters.Add(New OleDbParameter("@training_vendor", OleDbType.VarWChar, _
            50))
        DBCmd.Parameters.Item("@training_vendor").Value = DBNull.Value
        DBCmd.Parameters.Add(New OleDbParameter("@training_trainer", OleDbType.VarWChar, _
            50))
        DBCmd.Parameters.Item("@training_trainer").Value = DBNull.Value
        DBCmd.Parameters.Add(New OleDbParameter("@training_materi", OleDbType.VarWChar, _
            50))
        DBCmd.Parameters.Item("@training_materi").Value = DBNull.Value
        DBCmd.Parameters.Add(New OleDbParameter("@training_location", OleDbType.VarWChar, _
            50))
        DBCmd.Parameters.Item("@training_location").Value = DBNull.Value
        DBCmd.Parameters.Add(New OleDbParameter("@training_date", OleDbType.[DBTimeStamp], _
            8))
        DBCmd.Parameters.Item("@training_date").Value = DBNull.Value
        DBCmd.Parameters.Add(New OleDbParameter("@training_point", OleDbType.VarWChar, _
            100))
        DBCmd.Parameters.Item("@training_point").Value = DBNull.Value
        DBCmd.Parameters.Add(New OleDbParameter("@training_result", OleDbType.VarWChar, _
            100))
        DBCmd.Parameters.Item("@training_result").Value = DBNull.Value
        DBCmd.Parameters.Add(New OleDbParameter("@training_createby", OleDbType.VarWChar, _
            100))
        DBCmd.Parameters.Item("@training_createby").Value = DBNull.Value
        DBCmd.Parameters.Add(New OleDbParameter("@training_createdate", OleDbType.[DBTimeStamp], _
            8))
        DBCmd.Parameters.Item("@training_createdate").Value = DBNull.Value
        DBCmd.Parameters.Add(New OleDbParameter("@training_modifyby", OleDbType.VarWChar, _
            100))
        DBCmd.Parameters.Item("@training_modifyby").Value = DBNull.Value
        DBCmd.Parameters.Add(New OleDbParameter("@training_modifydate", OleDbType.[DBTimeStamp], _
            8))
        DBCmd.Parameters.Item("@training_modifydate").Value = DBNull.Value
        DBCmd.Parameters.Add(New OleDbParameter("@company_id", OleDbType.VarWChar, _
            100))
        DBCmd.Parameters.Item("@company_id").Value = DBNull.Value

        Try
            dbConn.Open()
            DBCmd.ExecuteNonQuery()

            ''Menghapus baris dalam tabel sementara UiBase
            If Me.DgvMstTraining.Rows.Count > 1 Then
                If rowIndex = 0 Then
                    idLocationToRowIndex = rowIndex + 1
                    uiMstTraining_OpenRow(idLocationToRowIndex)
                    Me.tbl_MstTraining.Rows.Remove(CType(Me.DgvMstTraining.Rows(rowIndex).DataBoundItem, DataRowView).Row)
                ElseIf rowIndex = Me.DgvMstTraining.Rows.Count - 1 Then
                    idLocationToRowIndex = rowIndex - 1
                    uiMstTraining_OpenRow(idLocationToRowIndex)
                    Me.tbl_MstTraining.Rows.Remove(CType(Me.DgvMstTraining.Rows(rowIndex).DataBoundItem, DataRowView).Row)
                Else
                    Me.tbl_MstTraining.Rows.Remove(CType(Me.DgvMstTraining.Rows(rowIndex).DataBoundItem, DataRowView).Row)
                    uiMstTraining_OpenRow(rowIndex)
                End If
            Else
                ' With one row left, the edit table is emptied and the list row is removed, so no
                ' record stays open.
                Me.tbl_MstTraining_Temp.Clear()
                Me.tbl_MstTraining.Rows.RemoveAt(rowIndex)

            End If
        Catch OleDBEx As OleDbException
            System.Windows.Forms.MessageBox.Show(OleDBEx.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch Ex As Exception
            System.Windows.Forms.MessageBox.Show(Ex.Message)
        Finally
            dbConn.Close()
        End Try
    End Function
    ''' <summary>
    ''' Loads the record at the given list-grid index into the edit tables. Master and detail are
    ''' read over one connection. Any failure is shown in a box naming this method, and
    ''' FormAfterOpenRow is still raised.
    ''' </summary>
    Private Function uiMstTraining_OpenRow(ByVal rowIndex As Integer) As Boolean
        Dim dbConn As New OleDbConnection(DSN)
        Dim training_id As String
        'Get training_id at DataGridView, based on selected-row
        training_id = Me.DgvMstTraining.Rows.Item(rowIndex).Cells.Item("training_id").Value

        'Open Data based on the selected ID
        Me.Cursor = Cursors.WaitCursor
        ' training_id is passed by reference, so a handler that changes it changes which record is
        ' loaded.
        RaiseEvent FormBeforeOpenRow(training_id)

        Try
            dbConn.Open()
            uiMstTraining_OpenRowMaster(training_id, dbConn)
            uiMstTraining_OpenRowDetil(training_id, dbConn)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Master Training: uiMstTraining_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            dbConn.Close()
        End Try
        RaiseEvent FormAfterOpenRow(training_id)
        Me.Cursor = Cursors.Arrow

        Return True
    End Function
    ''' <summary>
    ''' Fills tbl_MstTraining_Temp by passing a criteria string to the select procedure. Quotes are
    ''' doubled, so an id of AB'C becomes training_id='AB''C'.
    ''' </summary>
    Private Function uiMstTraining_OpenRowMaster(ByVal training_id As String, ByVal dbConn As OleDbConnection) As Boolean
        Dim cmdSelect As New OleDbCommand("gcMstTraining_Select", dbConn)
        Dim da As OleDbDataAdapter

        'Select Command
        cmdSelect.Parameters.Add("@Criteria", OleDbType.VarChar)
        cmdSelect.Parameters("@Criteria").Value = String.Format("training_id='{0}'", Replace(training_id, "'", "''"))
        cmdSelect.CommandType = CommandType.StoredProcedure
        da = New OleDbDataAdapter(cmdSelect)


        ' Bindings are stopped during the fill and restarted afterwards, so the boxes attach to
        ' the newly loaded row.
        tbl_MstTraining_Temp.Clear()
        Try
            BindingStop()
            da.Fill(tbl_MstTraining_Temp)
            BindingStart()
        Catch ex As Exception
            Throw New Exception("Master Training: uiMstTraining_OpenRowMaster()" & vbNewLine & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Fills the detail lines for one record into a freshly built table and repoints the detail
    ''' grid at it.
    ''' </summary>
    Private Function uiMstTraining_OpenRowDetil(ByVal training_id As String, ByVal dbConn As OleDbConnection) As Boolean
        Dim cmdSelect As New OleDbCommand("gcMstTrainingdetail_Select", dbConn)
        Dim da As OleDbDataAdapter

        'Select Command
        cmdSelect.Parameters.Add("@Criteria", OleDbType.VarChar)
        cmdSelect.Parameters("@Criteria").Value = String.Format("training_id='{0}'", Replace(training_id, "'", "''"))
        cmdSelect.CommandType = CommandType.StoredProcedure
        da = New OleDbDataAdapter(cmdSelect)

        tbl_MstTrainingdetail.Clear()
        'Buat kolom-2 detil
        tbl_MstTrainingdetail = clsDataset.CreateTblMstTrainingdetail()
        ' Lines added to this record default to its id, and line numbering again starts at seed 10
        ' with step 10.
        tbl_MstTrainingdetail.Columns("training_id").DefaultValue = training_id
        tbl_MstTrainingdetail.Columns("trainingdetail_line").DefaultValue = DBNull.Value
        tbl_MstTrainingdetail.Columns("trainingdetail_line").AutoIncrement = True
        tbl_MstTrainingdetail.Columns("trainingdetail_line").AutoIncrementSeed = 10
        tbl_MstTrainingdetail.Columns("trainingdetail_line").AutoIncrementStep = 10

        Try
            da.Fill(tbl_MstTrainingdetail)
            ' The grid is repointed only after a successful fill; on failure it keeps the previous
            ' table instance.
            Me.DgvMstTrainingdetail.DataSource = tbl_MstTrainingdetail
        Catch ex As Exception
            Throw New Exception("Master Training: uiMstTraining_OpenRowDetil()" & vbNewLine & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Adds the row through the same currency manager the grid uses. The new line becomes current
    ''' and takes its number from the auto-increment column. It stays pending until the
    ''' EndCurrentEdit calls in the save paths.
    ''' </summary>
    Private Function uiMstTraining_RowDetilAdd() As Boolean

        Me.BindingContext(tbl_MstTrainingdetail).AddNew()


    End Function
    ''' <summary>
    ''' SelectedCells(0) throws when no cell is selected; the catch turns that into a silent exit.
    ''' </summary>
    Private Function uiMstTraining_RowDetilDelete() As Boolean
        Try
            If Me.DgvMstTrainingdetail.SelectedCells(0) Is Nothing Then
            End If
        Catch ex As Exception
            Exit Function
        End Try
        If Not Me.DgvMstTrainingdetail.CurrentRow Is Nothing Then
            If Not Me.DgvMstTrainingdetail.CurrentRow.IsNewRow Then
                ' Removing a bound grid row deletes its DataRow. A line not yet saved disappears,
                ' and an existing line becomes Deleted and is removed from the database at the
                ' next save.
                Me.DgvMstTrainingdetail.Rows.Remove(Me.DgvMstTrainingdetail.CurrentRow)
            End If
        End If
    End Function
    ''' <summary>
    ''' Does nothing when the list is empty. On the data tab it asks to save unless DATA_ISLOCKED is
    ''' set; on the list tab it moves at once.
    ''' </summary>
    Private Function uiMstTraining_First() As Boolean
        Dim Message As String = "Data has been changed. " & vbNewLine & _
                                "Save data changes before move to first record ?"
        Dim FormSelectedIndex As Integer = Me.ftabMain.SelectedIndex
        Dim moveByProgram As Boolean

        If Me.DgvMstTraining.Rows.Count <= 0 Then
            Exit Function
        End If

        If FormSelectedIndex = 1 Then
            If DATA_ISLOCKED = True Then
                moveByProgram = True
            Else
                moveByProgram = uiMstTraining_ConfirmSaveBeforeMove(Message)
            End If
        Else
            moveByProgram = True
        End If

        If moveByProgram = True Then
            ' Making a cell of row 0 current moves the list's selection.
            ' uiMstTraining_RefreshPosition then loads that record if the data tab is showing.
            Me.DgvMstTraining.CurrentCell = Me.DgvMstTraining.Item(1, 0)
            uiMstTraining_RefreshPosition()
        End If
    End Function
    Private Function uiMstTraining_Prev() As Boolean
        Dim Message As String = "Data has been changed. " & vbNewLine & _
                                "Save data changes before move to previous record ?"
        Dim FormSelectedIndex As Integer = Me.ftabMain.SelectedIndex
        Dim moveByProgram As Boolean

        If Me.DgvMstTraining.Rows.Count <= 0 Then
            Exit Function
        End If

        If FormSelectedIndex = 1 Then
            If DATA_ISLOCKED = True Then
                moveByProgram = True
            Else
                moveByProgram = uiMstTraining_ConfirmSaveBeforeMove(Message)
            End If
        Else
            moveByProgram = True
        End If

        If moveByProgram = True Then
            ' Stays put when already on the first row, and then no reload happens.
            If Me.DgvMstTraining.CurrentCell.RowIndex > 0 Then
                Me.DgvMstTraining.CurrentCell = Me.DgvMstTraining.Item(1, Me.DgvMstTraining.CurrentCell.RowIndex - 1)
                uiMstTraining_RefreshPosition()
            End If
        End If
    End Function
    Private Function uiMstTraining_Next() As Boolean
        Dim Message As String = "Data has been changed. " & vbNewLine & _
                                "Save data changes before move to next record ?"
        Dim FormSelectedIndex As Integer = Me.ftabMain.SelectedIndex
        Dim moveByProgram As Boolean

        If Me.DgvMstTraining.Rows.Count <= 0 Then
            Exit Function
        End If


        If FormSelectedIndex = 1 Then
            If DATA_ISLOCKED = True Then
                moveByProgram = True
            Else
                moveByProgram = uiMstTraining_ConfirmSaveBeforeMove(Message)
            End If
        Else
            moveByProgram = True
        End If

        If moveByProgram = True Then
            ' Stays put when already on the last row.
            If Me.DgvMstTraining.CurrentCell.RowIndex < Me.DgvMstTraining.Rows.Count - 1 Then
                Me.DgvMstTraining.CurrentCell = Me.DgvMstTraining.Item(1, Me.DgvMstTraining.CurrentCell.RowIndex + 1)
                uiMstTraining_RefreshPosition()
            End If
        End If
    End Function
    Private Function uiMstTraining_Last() As Boolean
        Dim Message As String = "Data has been changed. " & vbNewLine & _
                                "Save data changes before move to next record ?"
        Dim FormSelectedIndex As Integer = Me.ftabMain.SelectedIndex
        Dim moveByProgram As Boolean

        If Me.DgvMstTraining.Rows.Count <= 0 Then
            Exit Function
        End If

        If FormSelectedIndex = 1 Then
            If DATA_ISLOCKED = True Then
                moveByProgram = True
            Else
                moveByProgram = uiMstTraining_ConfirmSaveBeforeMove(Message)
            End If
        Else
            moveByProgram = True
        End If

        If moveByProgram = True Then
            ' Targets the last index, Rows.Count - 1.
            Me.DgvMstTraining.CurrentCell = Me.DgvMstTraining.Item(1, Me.DgvMstTraining.Rows.Count - 1)
            uiMstTraining_RefreshPosition()
        End If
    End Function
    ''' <summary>
    ''' Reloads only on the data tab; on the list tab the grid selection is enough.
    ''' </summary>
    Private Function uiMstTraining_RefreshPosition() As Boolean
        Dim FormSelectedIndex As Integer = Me.ftabMain.SelectedIndex
        If FormSelectedIndex = 1 Then
            uiMstTraining_OpenRow(Me.DgvMstTraining.CurrentRow.Index)
        End If
    End Function
    ''' <summary>
    ''' Returns True when the move may go ahead: no changes, a successful save, or No. It returns
    ''' False on Cancel or a failed save. Despite its name, saveError holds this "may move" result.
    ''' </summary>
    Private Function uiMstTraining_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean
        Dim dbConn As New OleDbConnection(DSN)
        Dim dbTrans As OleDbTransaction
        Dim training_id As New Object
        Dim MasterDataState As DataRowState
        Dim result As Boolean
        Dim tbl_MstTraining_Temp_Changes As DataTable
        Dim tbl_MstTrainingdetail_Changes As DataTable
        Dim saveBeforMoving As System.Windows.Forms.DialogResult
        Dim saveResult As uiBase.FormSaveResult
        Dim rowIndex As Integer
        Dim counter As Integer = 0
        Dim saveError As Boolean
        Dim DataChanged As Boolean
        Dim moveByProgram As Boolean

        saveError = True
        moveByProgram = False
        ' Pending text-box and grid edits are pushed into the tables first, or the checks below
        ' would miss the last edit. Changes are found by comparing each table's size with the
        ' snapshot taken in uiMstTraining_NewData. When both sizes match and no row is modified, the
        ' move is allowed at once without asking.
        Me.BindingContext(Me.tbl_MstTraining_Temp).EndCurrentEdit()
        Me.BindingContext(Me.tbl_MstTrainingdetail).EndCurrentEdit()

        'Cek apakah ada data yang diubah
        If (clsUtil.GetDataTableSize(Me.tbl_MstTraining_Temp) = Me.tbl_MstTraining_Temp_Size) And Me.tbl_MstTraining_Temp.GetChanges(DataRowState.Modified) Is Nothing And _
            (clsUtil.GetDataTableSize(Me.tbl_MstTrainingdetail) = Me.tbl_MstTrainingdetail_Size) And Me.tbl_MstTrainingdetail.GetChanges(DataRowState.Modified) Is Nothing Then
            DataChanged = False
            Return True
        Else
            DataChanged = True
        End If
        ' DataChanged is True at this point, so this block is always entered.
        If Not Me.DgvMstTraining.CurrentCell Is Nothing Or DataChanged = True Then

            'Reading Data from DataGridView
            Me.BindingContext(tbl_MstTraining_Temp).EndCurrentEdit()
            tbl_MstTraining_Temp_Changes = tbl_MstTraining_Temp.GetChanges
            Me.DgvMstTrainingdetail.EndEdit()
            Me.BindingContext(tbl_MstTrainingdetail).EndCurrentEdit()
            tbl_MstTrainingdetail_Changes = tbl_MstTrainingdetail.GetChanges()

            ' A size difference with no pending row changes falls to the Else branch and allows
            ' the move without asking.
            If Not (tbl_MstTraining_Temp_Changes Is Nothing) Or Not (tbl_MstTrainingdetail_Changes Is Nothing) Then
                'Membuat pertanyaan untuk tindakan validasi pada saat pergantian baris

                saveBeforMoving = MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                ' Yes saves exactly like uiMstTraining_Save. No allows the move and leaves the
                ' edits in the tables until the next open or new record replaces them. Cancel
                ' blocks the move.
                Select Case saveBeforMoving
                    Case DialogResult.Yes
                        'User memilih melakukan validasi atas data yang diubah

                        RaiseEvent FormBeforeSave(training_id)

                        'Save Data
                        Try
                            dbConn.Open()
                            dbTrans = dbConn.BeginTransaction

                            'Update MasterData
                            MasterDataState = tbl_MstTraining_Temp.Rows(0).RowState
                            ' As in uiMstTraining_Save, the id and row state are read from the
                            ' live temp row before AcceptChanges clears the state.
                            training_id = tbl_MstTraining_Temp.Rows(0).Item("training_id")

                            If Not tbl_MstTraining_Temp_Changes Is Nothing Then
                                result = Me.uiMstTraining_SaveMaster(dbConn, dbTrans, training_id, tbl_MstTraining_Temp_Changes, MasterDataState)

                                If Not result = True Then
                                    Throw New Exception("Cannot Save Master Data")
                                End If

                                tbl_MstTraining_Temp.AcceptChanges()
                            End If

                            'Update Detil Data
                            If Not tbl_MstTrainingdetail_Changes Is Nothing Then
                                For counter = 0 To tbl_MstTrainingdetail.Rows.Count - 1
                                    If (tbl_MstTrainingdetail.Rows(counter).RowState = DataRowState.Added) Then
                                        tbl_MstTrainingdetail.Rows(counter).Item("training_id") = training_id
                                    End If
                                Next

                                result = Me.uiMstTraining_SaveDetil(dbConn, dbTrans, training_id, tbl_MstTrainingdetail_Changes, MasterDataState)

                                If Not result = True Then
                                    Throw New Exception("Cannot Save Detil Data")
                                End If

                                tbl_MstTrainingdetail.AcceptChanges()
                            End If

                            dbTrans.Commit()

                            'Memasukkan atau mengedit data pada tabel induk
                            If MasterDataState = DataRowState.Added Then
                                tbl_MstTraining.Merge(tbl_MstTraining_Temp)
                                Me.BindingContext(tbl_MstTraining).Position = Me.BindingContext(tbl_MstTraining).Count
                            ElseIf MasterDataState = DataRowState.Modified Then
                                rowIndex = Me.BindingContext(tbl_MstTraining).Position
                                Me.tbl_MstTraining.Rows.Remove(CType(Me.BindingContext(tbl_MstTraining).Current, DataRowView).Row)
                                tbl_MstTraining.Merge(tbl_MstTraining_Temp)
                                Me.BindingContext(tbl_MstTraining).Position = Me.BindingContext(tbl_MstTraining).Count
                            End If

                            saveResult = uiBase.FormSaveResult.SaveSuccess
                            If True = True Then
                                MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                            ' A successful save allows the move.
                            saveError = True

                        Catch ex As Exception
                            ' dbTrans is still Nothing if opening the connection failed, so the
                            ' rollback is guarded.
                            If Not dbTrans Is Nothing Then dbTrans.Rollback()
                            saveResult = uiBase.FormSaveResult.SaveError

                            MessageBox.Show("Data Cannot Be Saved" & vbNewLine & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            ' A failed save blocks the move, keeping the user on the unsaved data.
                            saveError = False

                        Finally
                            dbConn.Close()
                        End Try

                        RaiseEvent FormAfterSave(training_id, saveResult)

                    Case DialogResult.No
                        'User memilih membatalkan data yang diedit
                        'Different data but don't save it

                        saveError = True

                    Case DialogResult.Cancel
                        'User tidak pindah baris dan tidak ada validasi yang dilakukan

                        saveError = False

                End Select
            Else
                'Do pending change, due to change in user-interface
                saveError = True
            End If

        End If

        Return saveError
    End Function
    ''' <summary>
    ''' Checks five required boxes in order. The first empty one gets an error icon and a warning
    ''' box, and the method returns True. Boxes before it that pass have their icon cleared; later
    ''' boxes keep their previous state. Only an exactly empty string fails, and id, hour and date
    ''' are not checked.
    ''' </summary>
    Private Function uiMstTraining_FormError() As Boolean
        'Cek isi header
        Try
            Dim errMsg As String = ""
            Dim errBln As Boolean = False

            If obj_Training_name.Text = "" Then
                errMsg = "Nama Training Harus di isi!!!"
                Me.objFormError.SetError(Me.obj_Training_name, errMsg)
                Throw New Exception(errMsg)
            Else
                Me.objFormError.SetError(Me.obj_Training_name, "")
            End If

            If obj_Training_vendor.Text = "" Then
                errMsg = "Nama Vendor Harus di isi!!!"
                Me.objFormError.SetError(Me.obj_Training_vendor, errMsg)
                Throw New Exception(errMsg)
            Else
                Me.objFormError.SetError(Me.obj_Training_vendor, "")
            End If

            If obj_Training_trainer.Text = "" Then
                errMsg = "Nama Trainer Harus di isi!!!"
                Me.objFormError.SetError(Me.obj_Training_trainer, errMsg)
                Throw New Exception(errMsg)
            Else
                Me.objFormError.SetError(Me.obj_Training_trainer, "")
            End If

            If obj_Training_materi.Text = "" Then
                errMsg = "Nama Materi Harus di isi!!!"
                Me.objFormError.SetError(Me.obj_Training_materi, errMsg)
                Throw New Exception(errMsg)
            Else
                Me.objFormError.SetError(Me.obj_Training_materi, "")
            End If

            If obj_Training_location.Text = "" Then
                errMsg = "Nama Lokasi Harus di isi!!!"
                Me.objFormError.SetError(Me.obj_Training_location, errMsg)
                Throw New Exception(errMsg)
            Else
                Me.objFormError.SetError(Me.obj_Training_location, "")
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return True
        End Try

        Return False
    End Function
#End Region

#Region "Event Methods"
    ''' <summary>
    ''' The order matters. The grid source is set before the layout formats its columns, and
    ''' bindings must exist before uiMstTraining_NewData so that AddNew on the temp table's context
    ''' drives the text boxes.
    ''' </summary>
    Private Sub uiMstTraining_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim col As New Collection

        If Not (Me.Browser Is Nothing) Then
            ''Get Parameter
            col = Me.GetParameterCollection(Me.Parameter)
            _PROGID = GetValueFromParameter(col, "PROGID")
            _SESSIONID = GetValueFromParameter(col, "SESSIONID")
            _CHANNEL = GetValueFromParameter(col, "CHANNEL")
            _CHANNEL_CANBE_CHANGED = GetBolValueFromParameter(col, "CHANNEL_CANBE_CHANGED")
            _CHANNEL_CANBE_BROWSED = GetBolValueFromParameter(col, "CHANNEL_CANBE_BROWSED")
        End If

        Me.DgvMstTraining.DataSource = tbl_MstTraining

        ' Program settings merge when hosted as "MainControl" under a Browser, or when there is no
        ' Browser and the application's product name is not the one compared here.
        If ((Not Me.Browser Is Nothing) And Me.Name = "MainControl") Or _
            (Me.Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then
            ''Hanya execute di comet dan cara development(running from VS)
            ''Saat running dari portal ini didapat dari proses Comet
            Me.MergeProgramSetting(Me._PROGID)
        End If


        'Init Layout and resize component
        Call InitLayoutUI()

        'Buat binding antara input text-box dan data-source
        Call BindingStop()
        Call BindingStart()

        'Set initial Mode of uiMstTraining form
        Call uiMstTraining_NewData()
        ' Starting toolbar state matches what ftabMain_SelectedIndexChanged sets for tab 0.
        Me.tbtnSave.Enabled = False
        Me.tbtnDel.Enabled = False
        Me.tbtnLoad.Enabled = True
        Me.tbtnRowAdd.Enabled = False
        Me.tbtnRowDel.Enabled = False
        Me.tbtnQuery.Enabled = True

        ' The channel controls follow the parameter flags; both stay disabled without a Browser.
        Me.chkSearchChannel.Enabled = _CHANNEL_CANBE_CHANGED
        Me.cboSearchChannel.Enabled = _CHANNEL_CANBE_BROWSED


        If ((Not Me.Browser Is Nothing) And Me.Name = "MainControl") Or _
          (Me.Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then
            ''Hanya execute di comet dan cara development(running from VS)
            ''Saat running dari portal ini didapat dari proses Comet
            ''Refresh record index after Tab Index changed

        End If
    End Sub
    ''' <summary>
    ''' Tab 0 is list mode, with Load and Query enabled. Tab 1 is edit mode, with Save, Delete and
    ''' the row buttons enabled. Entering tab 1 opens the list's current row, or a blank record when
    ''' the list has none.
    ''' </summary>
    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged
        Select Case ftabMain.SelectedIndex
            Case 0
                Me.tbtnSave.Enabled = False
                Me.tbtnDel.Enabled = False
                Me.tbtnLoad.Enabled = True
                Me.tbtnQuery.Enabled = True
                Me.tbtnRowAdd.Enabled = False
                Me.tbtnRowDel.Enabled = False
                Me.ftabMain.TabPages.Item(0).BackColor = Color.WhiteSmoke
                Me.ftabMain.TabPages.Item(1).BackColor = Color.Gainsboro
            Case 1
                Me.tbtnSave.Enabled = True
                Me.tbtnDel.Enabled = True
                Me.tbtnLoad.Enabled = False
                Me.tbtnQuery.Enabled = False
                Me.tbtnRowAdd.Enabled = True
                Me.tbtnRowDel.Enabled = True
                Me.ftabMain.TabPages.Item(0).BackColor = Color.Gainsboro
                Me.ftabMain.TabPages.Item(1).BackColor = Color.WhiteSmoke

                'Check current row at Listform
                If (Not Me.DgvMstTraining.CurrentRow Is Nothing) Then
                    uiMstTraining_OpenRow(Me.DgvMstTraining.CurrentRow.Index)
                Else
                    Me.uiMstTraining_NewData()
                End If

        End Select
    End Sub
    ''' <summary>
    ''' SelectedIndex already holds the tab being entered, so case 0 means returning to the list.
    ''' Setting Cancel keeps the data tab when the user cancels or the save fails.
    ''' </summary>
    Private Sub ftabMain_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles ftabMain.Selecting
        Select Case ftabMain.SelectedIndex
            Case 0
                'User saat ini berada di Form kedua(DataForm) dan mau kembali ke Form pertama(ListForm)
                'Simpan perubahan data terakhir sebelum pindah tab form

                Dim Message As String = "Data has been changed. " & vbNewLine & _
                                      "Save data changes ?"

                If uiMstTraining_ConfirmSaveBeforeMove(Message) = False Then
                    e.Cancel = True
                End If

            Case 1
                'Do nothing
        End Select
    End Sub
    ''' <summary>
    ''' Switching to the data tab makes ftabMain_SelectedIndexChanged open the double-clicked row,
    ''' which is already the grid's current row.
    ''' </summary>
    Private Sub DgvMstTraining_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstTraining.CellDoubleClick
        ' A negative index means a header was clicked rather than a data cell.
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then
            'e.ColumnIndex -1 = Mouse clicked on header
            'e.RowIndex -1= Mouse clicked on scrollbar
            Exit Sub
        End If

        If Not Me.DgvMstTraining.CurrentRow Is Nothing Then
            'Ask user to save changes before moving to next record
            Me.ftabMain.SelectedIndex = 1
        End If
    End Sub
#End Region
End Class
