' Maintains medicalplafon records through a two-tab form: tab 0 shows a read-only grid filled by a
' stored procedure, and tab 1 edits one record held in a separate temp table that the detail
' controls are bound to. Opening a record starts a worker thread that fetches it from the web
' service and hands the dataset back through receiveThread, while the UI thread polls a flag. The
' row is then copied into the temp table as an unchanged baseline. The Save button writes through
' the web service, but the save offered by ConfirmSaveBeforeMove writes through a local OleDb
' transaction, and both merge the saved record back into the list table.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Public Class uiMstmedicalplafon
    Inherits uiBase

    ''' <summary>
    ''' Used as the caption of every message box this form shows.
    ''' </summary>
    Const mUiName As String = "uiMstmedicalplafon"
    Const SHOW_SAVE_CONFIRMATION As Boolean = True

    '------------------------------------------------------------------------------------------------------
    'Declarations, will be placed in PRIVATE SCOPE
    '------------------------------------------------------------------------------------------------------
    Private Event FormBeforeOpenRow(ByRef id As Object)
    ''' <summary>
    ''' These events are raised around open, save, new and delete; the ids are passed ByRef to the
    ''' handlers.
    ''' </summary>
    Private Event FormAfterOpenRow(ByRef id As Object)
    Private Event FormBeforeSave(ByRef id As Object)
    Private Event FormAfterSave(ByRef id As Object, ByVal result As FormSaveResult)
    Private Event FormBeforeNew()
    Private Event FormBeforeDelete(ByRef id As Object)
    Private Event FormAfterDelete(ByRef id As Object)

    '------------------------------------------------------------------------------------------------------
    'Declarations specific to this form, PRIVATE SCOPE
    '------------------------------------------------------------------------------------------------------
    Private FILTER_QUERY_MODE As Boolean
    ''' <summary>
    ''' When True, navigation on the data tab skips the save prompt.
    ''' </summary>
    Private DATA_ISLOCKED As Boolean
    Dim objFormError As New ErrorProvider

    ''' <summary>
    ''' Size of the temp table taken right after it is filled, so ConfirmSaveBeforeMove can detect
    ''' edits by comparing against it.
    ''' </summary>
    Private tbl_MstMedicalplafon_Temp_Size As Long = 0
    ''' <summary>
    ''' Rows behind the list grid; saved records are merged into it and deleted ones are removed
    ''' from it.
    ''' </summary>
    Dim tbl_MstMedicalplafon As DataTable = clsDataset.CreateTblMstMedicalplafon()
    ''' <summary>
    ''' Holds the single record shown on the data tab; every detail control binds to this table, and
    ''' its first row is the one that is saved.
    ''' </summary>
    Dim tbl_MstMedicalplafon_Temp As DataTable = clsDataset.CreateTblMstMedicalplafon()

    'DataSource for Lookup
    Dim tbl_MstEmployee_employeetype As New DataTable
    ''' <summary>
    ''' Lookup sources for the detail combo boxes, filled in Load and, for positions, again on each
    ''' drop-down.
    ''' </summary>
    Dim tbl_MstEmployee_grade As New DataTable
    Dim tbl_MstEmployee_position As New DataTable
    Dim tbl_employeetype As New DataTable
    Dim tbl_medicaltype As New DataTable
    Dim tbl_grade As New DataTable
    Dim tbl_position As New DataTable

    ''' <summary>
    ''' Web service proxy; its Url is set from ServiceUrl in Load, and that Url is also handed to
    ''' the open-row worker thread.
    ''' </summary>
    Friend wsDataset As New wsMedical.wsMedical

    'Loading Dialog
    Public WithEvents fLoadingIndicator As New frmLoading
    Friend Page As Integer

    Private _PROGID As String = ""
    Private _SESSIONID As String = ""
    ''' <summary>
    ''' Channel passed to the open-row worker; in Load it is replaced by the CHANNEL parameter when
    ''' a browser host is present.
    ''' </summary>
    Private _CHANNEL As String = "TTV"
    Private _CHANNEL_CANBE_CHANGED As Boolean = False
    Private _CHANNEL_CANBE_BROWSED As Boolean = False

    '------------------------------------------------------------------------------------------------------
    'Toolbar Events, will always be in PUBLIC Scope so it can be called
    'by the parentform
    '------------------------------------------------------------------------------------------------------
#Region "Main Toolbar Sub"
    ''' <summary>
    ''' Toggles the search panel and keeps FILTER_QUERY_MODE and the toolbar button's check state
    ''' matching its visibility.
    ''' </summary>
    Public Overrides Function btnQuery_Click() As Boolean
        PnlDfSearch.Visible = Not PnlDfSearch.Visible
        If PnlDfSearch.Visible = True Then
            FILTER_QUERY_MODE = True
            tbtnQuery.CheckState = CheckState.Checked
        Else
            FILTER_QUERY_MODE = False
            tbtnQuery.CheckState = CheckState.Unchecked
        End If
        Return MyBase.btnQuery_Click()
    End Function

    ''' <summary>
    ''' From the list tab this first switches to the data tab, which opens the current row or a
    ''' blank one; NewData then still replaces it with a fresh blank record.
    ''' </summary>
    Public Overrides Function btnNew_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        If Me.ftabMain.SelectedIndex = 0 Then
            Me.ftabMain.SelectedIndex = 1
        Else
            ' On the data tab, pending edits are offered for saving first; Cancel, or a failed
            ' save, leaves the current record in place and returns without a result.
            Dim ConfirmMessage As String = "Data has been changed. " & vbCrLf & "Save data changes ?"
            If Me.uiMstmedicalplafon_ConfirmSaveBeforeMove(ConfirmMessage) = False Then
                Me.Cursor = Cursors.Arrow
                Exit Function
            End If
        End If
        Call Me.uiMstmedicalplafon_NewData()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNew_Click()
    End Function

    Public Overrides Function btnLoad_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call Me.uiMstmedicalplafon_Retrieve()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLoad_Click()
    End Function

    Public Overrides Function btnSave_Click() As Boolean
        ' A True result from FormError stops the save but still reports True to the caller.
        If uiMstmedicalplafon_FormError() Then
            Return True
        End If

        Me.Cursor = Cursors.WaitCursor

        Call Me.uiMstmedicalplafon_Save()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnSave_Click()
    End Function

    Public Overrides Function btnPrint_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call Me.uiMstmedicalplafon_Print()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrint_Click()
    End Function

    Public Overrides Function btnDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call Me.uiMstmedicalplafon_Delete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnDel_Click()
    End Function

    Public Overrides Function btnRowAdd_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnRowDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnFirst_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call Me.uiMstmedicalplafon_First()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnPrev_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call Me.uiMstmedicalplafon_Prev()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrev_Click()
    End Function

    Public Overrides Function btnNext_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call Me.uiMstmedicalplafon_Next()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNext_Click()
    End Function

    Public Overrides Function btnLast_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call Me.uiMstmedicalplafon_Last()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLast_Click()
    End Function

#End Region

    '------------------------------------------------------------------------------------------------------
    ' PRIVATE FUNCTIONS
    '------------------------------------------------------------------------------------------------------
#Region "Private Sub"

    'Formating Datagrid
    Private Function FormatDgvMstMedicalplafon(ByRef objDgv As DataGridView) As Boolean
        CreateDataGridViewColumn(New Windows.Forms.DataGridViewTextBoxColumn, "medicalplafon_modifydate", "medicalplafon_modifydate", "medicalplafon_modifydate", 100)

        'Others columns
        objDgv.Columns.Clear()
        ' The grid keeps only these columns because AutoGenerateColumns is turned off below.
        objDgv.Columns.AddRange( _
            CreateDataGridViewColumn(New Windows.Forms.DataGridViewTextBoxColumn, "medicalplafon_id", "ID", "medicalplafon_id", 100), _
            CreateDataGridViewColumn(New Windows.Forms.DataGridViewTextBoxColumn, "medicaltype_id", "Medical Type ID", "medicaltype_id", 100), _
            CreateDataGridViewColumn(New Windows.Forms.DataGridViewTextBoxColumn, "medicalplafon_year", "Year", "medicalplafon_year", 100), _
            CreateDataGridViewColumn(New Windows.Forms.DataGridViewTextBoxColumn, "medicalplafon_amount", "Amount", "medicalplafon_amount", 100), _
            CreateDataGridViewColumn(New Windows.Forms.DataGridViewTextBoxColumn, "medicalplafon_description", "Description", "medicalplafon_description", 100), _
            CreateDataGridViewColumn(New Windows.Forms.DataGridViewTextBoxColumn, "grade_id", "Grade", "grade_id", 100), _
            CreateDataGridViewColumn(New Windows.Forms.DataGridViewTextBoxColumn, "position_id", "Position", "position_id", 100), _
            CreateDataGridViewColumn(New Windows.Forms.DataGridViewTextBoxColumn, "employeetype_id", "Employee Type", "employeetype_id", 100), _
            CreateDataGridViewColumn(New Windows.Forms.DataGridViewTextBoxColumn, "medicalplafon_createby", "Create By", "medicalplafon_createby", 100), _
            CreateDataGridViewColumn(New Windows.Forms.DataGridViewTextBoxColumn, "medicalplafon_createdate", "Create Date", "medicalplafon_createdate", 100), _
            CreateDataGridViewColumn(New Windows.Forms.DataGridViewTextBoxColumn, "medicalplafon_modifyby", "Modify By", "medicalplafon_modifyby", 100), _
            CreateDataGridViewColumn(New Windows.Forms.DataGridViewTextBoxColumn, "medicalplafon_modifydate", "Modify Date", "medicalplafon_modifydate", 100))

        ' The grid is display-only and selects whole rows, so edits happen only through the bound
        ' controls on the data tab.
        With objDgv
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeRows = False
            .AutoGenerateColumns = False
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
        End With
    End Function

    'Initial Layout
    Private Function InitLayoutUI() As Boolean
        ' The anchor flags are distinct bits, so adding them equals combining them, and the tab
        ' control stretches with the form on all four sides.
        Me.ftabMain.Anchor = AnchorStyles.Bottom
        Me.ftabMain.Anchor += AnchorStyles.Top
        Me.ftabMain.Anchor += AnchorStyles.Right
        Me.ftabMain.Anchor += AnchorStyles.Left
        Me.ftabMain.TabPages(1).BackColor = Color.Gainsboro

        'Dock to parent
        PnlDfSearch.Dock = DockStyle.Top
        ' The search panel starts hidden; btnQuery_Click shows it.
        PnlDfSearch.Visible = False
        PnlDfMain.Dock = DockStyle.Fill
        DgvMstMedicalplafon.Dock = DockStyle.Fill

        Call FormatDgvMstMedicalplafon(DgvMstMedicalplafon)

        ' Row add and delete are hidden because this form edits one record at a time.
        tbtnRowAdd.Visible = False
        tbtnRowDel.Visible = False
        ToolStripSeparator4.Visible = False
    End Function

    'Start and Stop Binding
    Private Function BindingStop() As Boolean
        ' Must run before BindingStart: a control property can hold only one binding, so adding a
        ' second binding for the same property throws.
        obj_Medicalplafon_id.DataBindings.Clear()
        obj_Medicaltype_id.DataBindings.Clear()
        obj_Medicalplafon_year.DataBindings.Clear()
        obj_Medicalplafon_amount.DataBindings.Clear()
        obj_Medicalplafon_description.DataBindings.Clear()
        obj_Grade_id.DataBindings.Clear()
        obj_Position_id.DataBindings.Clear()
        obj_Employeetype_id.DataBindings.Clear()
        obj_Medicalplafon_createby.DataBindings.Clear()
        obj_Medicalplafon_createdate.DataBindings.Clear()
        obj_Medicalplafon_modifyby.DataBindings.Clear()
        obj_Medicalplafon_modifydate.DataBindings.Clear()
        Return True
    End Function

    Private Function BindingStart() As Boolean
        ' Each control binds to the temp table through the form's BindingContext, so they share
        ' the currency manager that NewData and the save code use.
        obj_Medicalplafon_id.DataBindings.Add(New Binding("Text", tbl_MstMedicalplafon_Temp, "medicalplafon_id"))
        ' Combo boxes bind SelectedValue, so the value column of the selected lookup item is
        ' written into the row.
        obj_Medicaltype_id.DataBindings.Add(New Binding("SelectedValue", tbl_MstMedicalplafon_Temp, "medicaltype_id"))
        obj_Medicalplafon_year.DataBindings.Add(New Binding("Text", tbl_MstMedicalplafon_Temp, "medicalplafon_year"))
        ' Formatting is on and updates push on each property change; a DBNull amount is shown
        ' using 0, and a value of 1500 displays as 1,500.00.
        obj_Medicalplafon_amount.DataBindings.Add(New Binding("Text", tbl_MstMedicalplafon_Temp, "medicalplafon_amount", True, DataSourceUpdateMode.OnPropertyChanged, 0, "#,##0.00"))
        obj_Medicalplafon_description.DataBindings.Add(New Binding("Text", tbl_MstMedicalplafon_Temp, "medicalplafon_description"))
        obj_Grade_id.DataBindings.Add(New Binding("SelectedValue", tbl_MstMedicalplafon_Temp, "grade_id"))
        obj_Position_id.DataBindings.Add(New Binding("SelectedValue", tbl_MstMedicalplafon_Temp, "position_id"))
        obj_Employeetype_id.DataBindings.Add(New Binding("SelectedValue", tbl_MstMedicalplafon_Temp, "employeetype_id"))
        obj_Medicalplafon_createby.DataBindings.Add(New Binding("Text", tbl_MstMedicalplafon_Temp, "medicalplafon_createby"))
        obj_Medicalplafon_createdate.DataBindings.Add(New Binding("Text", tbl_MstMedicalplafon_Temp, "medicalplafon_createdate"))
        obj_Medicalplafon_modifyby.DataBindings.Add(New Binding("Text", tbl_MstMedicalplafon_Temp, "medicalplafon_modifyby"))
        obj_Medicalplafon_modifydate.DataBindings.Add(New Binding("Text", tbl_MstMedicalplafon_Temp, "medicalplafon_modifydate"))
        Return True
    End Function

    'Add New Data
    Private Function uiMstmedicalplafon_NewData() As Boolean
        ' Leaves the temp table with exactly one new, blank row in Added state and records its
        ' size as the unchanged baseline.
        RaiseEvent FormBeforeNew()
        tbl_MstMedicalplafon_Temp.Clear()
        ' Ends any pending edit before AddNew so a half-edited row is not left open.
        Me.BindingContext(tbl_MstMedicalplafon_Temp).EndCurrentEdit()
        Try
            ' AddNew through the currency manager appends a row to the bound view, and
            ' EndCurrentEdit commits it to the table as an Added row.
            Me.BindingContext(tbl_MstMedicalplafon_Temp).AddNew()
            Me.BindingContext(tbl_MstMedicalplafon_Temp).EndCurrentEdit()
            ' Taking the baseline here means a blank new record counts as unchanged until a
            ' control edits it.
            tbl_MstMedicalplafon_Temp_Size = clsUtil.GetDataTableSize(tbl_MstMedicalplafon_Temp)
        Catch Exp As System.Exception
            MessageBox.Show(Exp.Message)
        End Try
    End Function

    'Retrieve Recordset
    Private Function uiMstmedicalplafon_Retrieve() As Boolean
        Dim FilterCriteria As String = ""

        ' Clearing first means a failed fill leaves an empty list rather than stale rows.
        tbl_MstMedicalplafon.Clear()

        Try
            ' The filter is empty, so only the channel chosen in the search combo narrows the
            ' rows.
            Call DataFill(tbl_MstMedicalplafon, "mdc_tcfMstMedicalplafon_Select", FilterCriteria, CStr(Me.cboSearchChannel.SelectedValue))
            DgvMstMedicalplafon.DataSource = tbl_MstMedicalplafon
        Catch ex As System.Exception
            MsgBox(ex.Message)
        End Try
    End Function

    'Save Recordset
    Private Function uiMstmedicalplafon_Save() As Boolean
        ' Saves the temp record through the web service; the connection and transaction declared
        ' here are not used on this path.
        Dim dbConn As New OleDbConnection(DSN)
        Dim dbTrans As OleDbTransaction
        Dim DeletedRowCount As Integer = 0
        Dim tblDataState As DataRowState
        Dim id As Object = New Object
        Dim Result As FormSaveResult
        Dim saveMasterOK As Boolean

        Me.Cursor = Cursors.WaitCursor
        ' Raised before id is read from the row, so any value a handler places in id is
        ' overwritten below.
        RaiseEvent FormBeforeSave(id)

        'Update All Chages
        Me.BindingContext(tbl_MstMedicalplafon_Temp).EndCurrentEdit()
        ' GetChanges returns Nothing when the temp table has no Added, Modified or Deleted rows,
        ' which selects the no-changes branch.
        Dim Tbl_TmpChanges As DataTable = tbl_MstMedicalplafon_Temp.GetChanges
        Dim rowposition As Integer

        If Not Tbl_TmpChanges Is Nothing Then
            Try
                ' The state is taken before AcceptChanges below resets it, because it decides how
                ' the list table is updated afterwards.
                tblDataState = tbl_MstMedicalplafon_Temp.Rows(0).RowState
                'Save Master Data
                id = tbl_MstMedicalplafon_Temp.Rows(0).Item("medicalplafon_id")
                If Not Tbl_TmpChanges Is Nothing Then
                    ' The framework's DataRowState is cast to the service proxy's DataRowState
                    ' type by its numeric value.
                    saveMasterOK = wsDataset.uiMstmedicalplafon_SaveMaster(id, Tbl_TmpChanges, CType(tblDataState, wsMedical.DataRowState))
                    ' The service generates a new record's id and hands it back through the ByRef id.
                    tbl_MstMedicalplafon_Temp.Rows(0).Item("medicalplafon_id") = id
                    tbl_MstMedicalplafon_Temp.AcceptChanges()
                End If

                ' A new record is appended to the list, and the binding manager is moved to the
                ' end.
                If tblDataState = DataRowState.Added Then
                    tbl_MstMedicalplafon.Merge(tbl_MstMedicalplafon_Temp)
                    ' Setting Position to Count is past the last index, so the currency manager
                    ' clamps it to the last row; with 5 rows it lands on index 4.
                    Me.BindingContext(tbl_MstMedicalplafon).Position = Me.BindingContext(tbl_MstMedicalplafon).Count
                ElseIf tblDataState = DataRowState.Modified Then
                    ' An edited record replaces its old list row: the row at the current position
                    ' is removed, then the saved copy is merged in.
                    rowposition = Me.BindingContext(tbl_MstMedicalplafon).Position
                    ' The binding position is used as a DefaultView index, which matches the grid
                    ' order because a grid bound to a DataTable shows its default view.
                    tbl_MstMedicalplafon.Rows.Remove(tbl_MstMedicalplafon.DefaultView(rowposition).Row)
                    tbl_MstMedicalplafon.Merge(tbl_MstMedicalplafon_Temp)
                    Me.BindingContext(tbl_MstMedicalplafon).Position = Me.BindingContext(tbl_MstMedicalplafon).Count
                End If

                Result = FormSaveResult.SaveSuccess
                MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As System.Exception
                ' Any exception, including one from the service call, ends here; the temp row
                ' keeps its changes because AcceptChanges was not reached.
                Result = FormSaveResult.SaveError
                MessageBox.Show("Data Cannot Be Saved" & vbCrLf & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally

            End Try
        Else
            'No data to save
            Result = FormSaveResult.Nochanges
            MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        ' Raised on every path, with Nochanges, SaveSuccess or SaveError.
        RaiseEvent FormAfterSave(id, Result)
        Me.Cursor = Cursors.Arrow
    End Function

    ''' <summary>
    ''' Writes objTbl with a data adapter inside the caller's transaction and returns the saved id
    ''' through medicalplafon_id. It also replaces the temp table's contents with the saved rows;
    ''' the caller must commit or roll back.
    ''' </summary>
    Private Function uiMstmedicalplafon_SaveMaster(ByRef dbConn As OleDb.OleDbConnection, ByRef dbTrans As OleDb.OleDbTransaction, ByRef medicalplafon_id As Object, ByVal objTbl As DataTable, ByVal MasterDataState As DataRowState) As Boolean
        ' Create Instance of OleDbCommand object for InsertCommand
        Dim objInsCmd As New OleDbCommand("mdc_tcfMstMedicalplafon_Insert", dbConn)
        ' The insert procedure takes twelve parameters, each filled from the column of the same
        ' name in the row being written.
        objInsCmd.CommandType = CommandType.StoredProcedure

        ' Add Parameters to Insert Command
        objInsCmd.Parameters.Add(New OleDbParameter("@medicalplafon_id", OleDbType.VarWChar, 100, "medicalplafon_id"))
        ' Text ids are 100 characters, the description 1000 and the user names 80; these sizes
        ' bound what the parameter sends.
        objInsCmd.Parameters.Add(New OleDbParameter("@medicaltype_id", OleDbType.VarWChar, 100, "medicaltype_id"))
        ' Year is sent as a 4-byte integer, and amount as a decimal with precision 18 and scale 0,
        ' taken from the row's current version.
        objInsCmd.Parameters.Add(New OleDbParameter("@medicalplafon_year", OleDbType.Integer, 4, "medicalplafon_year"))
        objInsCmd.Parameters.Add(New OleDbParameter("@medicalplafon_amount", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 0, "medicalplafon_amount", DataRowVersion.Current, Nothing))
        objInsCmd.Parameters.Add(New OleDbParameter("@medicalplafon_description", OleDbType.VarWChar, 1000, "medicalplafon_description"))
        objInsCmd.Parameters.Add(New OleDbParameter("@grade_id", OleDbType.VarWChar, 100, "grade_id"))
        objInsCmd.Parameters.Add(New OleDbParameter("@position_id", OleDbType.VarWChar, 100, "position_id"))
        objInsCmd.Parameters.Add(New OleDbParameter("@employeetype_id", OleDbType.VarWChar, 100, "employeetype_id"))
        objInsCmd.Parameters.Add(New OleDbParameter("@medicalplafon_createby", OleDbType.VarWChar, 80, "medicalplafon_createby"))
        objInsCmd.Parameters.Add(New OleDbParameter("@medicalplafon_createdate", OleDbType.DBTimeStamp, 8, "medicalplafon_createdate"))
        objInsCmd.Parameters.Add(New OleDbParameter("@medicalplafon_modifyby", OleDbType.VarWChar, 80, "medicalplafon_modifyby"))
        objInsCmd.Parameters.Add(New OleDbParameter("@medicalplafon_modifydate", OleDbType.DBTimeStamp, 8, "medicalplafon_modifydate"))

        ' Create Instance of OleDbCommand object for UpdateCommand
        Dim objUpdCmd As New OleDbCommand("mdc_tcfMstMedicalplafon_Update", dbConn)
        ' The update procedure uses the same twelve parameters, in the same order, as the insert
        ' procedure.
        objUpdCmd.CommandType = CommandType.StoredProcedure

        ' Add Parameters to Update Command
        objUpdCmd.Parameters.Add(New OleDbParameter("@medicalplafon_id", OleDbType.VarWChar, 100, "medicalplafon_id"))
        objUpdCmd.Parameters.Add(New OleDbParameter("@medicaltype_id", OleDbType.VarWChar, 100, "medicaltype_id"))
        objUpdCmd.Parameters.Add(New OleDbParameter("@medicalplafon_year", OleDbType.Integer, 4, "medicalplafon_year"))
        objUpdCmd.Parameters.Add(New OleDbParameter("@medicalplafon_amount", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 0, "medicalplafon_amount", DataRowVersion.Current, Nothing))
        objUpdCmd.Parameters.Add(New OleDbParameter("@medicalplafon_description", OleDbType.VarWChar, 1000, "medicalplafon_description"))
        objUpdCmd.Parameters.Add(New OleDbParameter("@grade_id", OleDbType.VarWChar, 100, "grade_id"))
        objUpdCmd.Parameters.Add(New OleDbParameter("@position_id", OleDbType.VarWChar, 100, "position_id"))
        objUpdCmd.Parameters.Add(New OleDbParameter("@employeetype_id", OleDbType.VarWChar, 100, "employeetype_id"))
        objUpdCmd.Parameters.Add(New OleDbParameter("@medicalplafon_createby", OleDbType.VarWChar, 80, "medicalplafon_createby"))
        objUpdCmd.Parameters.Add(New OleDbParameter("@medicalplafon_createdate", OleDbType.DBTimeStamp, 8, "medicalplafon_createdate"))
        objUpdCmd.Parameters.Add(New OleDbParameter("@medicalplafon_modifyby", OleDbType.VarWChar, 80, "medicalplafon_modifyby"))
        objUpdCmd.Parameters.Add(New OleDbParameter("@medicalplafon_modifydate", OleDbType.DBTimeStamp, 8, "medicalplafon_modifydate"))

        ' Update to Database
        objInsCmd.Transaction = dbTrans
        ' Both commands must join the caller's transaction; a command on a connection with an open
        ' transaction fails without it.
        objUpdCmd.Transaction = dbTrans

        Dim objDa As New OleDbDataAdapter
        ' The adapter runs the insert command for Added rows and the update command for Modified
        ' rows.
        objDa.UpdateCommand = objUpdCmd
        objDa.InsertCommand = objInsCmd

        Try
            ' After a successful update, the adapter accepts the changes on each row it wrote, so
            ' the rows merged back below come in as unchanged.
            objDa.Update(objTbl)
            ' The first row's id is passed back to the caller; only this row is read, because the
            ' temp table carries one record.
            medicalplafon_id = objTbl.Rows(0).Item("medicalplafon_id")
            tbl_MstMedicalplafon_Temp.Clear()
            ' Clearing and then merging replaces the temp contents with what was written, so the
            ' bound controls show the saved values.
            tbl_MstMedicalplafon_Temp.Merge(objTbl)
        Catch odbExp As OleDbException
            ' Errors are rethrown with a location prefix so that the caller's catch can roll back
            ' the transaction and show one message.
            Throw New Exception("Error Saving Data at Me.uiMstmedicalplafon_SaveMaster(tbl_MstMedicalplafon_Temp_Changes)" & vbCrLf & "OLE DB Error: " & odbExp.Message)
        Catch exp As Exception
            Throw New Exception("Error Saving Data at Me.uiMstmedicalplafon_SaveMaster(tbl_MstMedicalplafon_Temp_Changes)" & vbCrLf & exp.Message)
        End Try
        Return True
    End Function
    'Print Report
    Private Function uiMstmedicalplafon_Print() As Boolean

    End Function

    ''' <summary>
    ''' Deletes the grid's current row after a Yes answer; with no current row, only the before and
    ''' after events are raised.
    ''' </summary>
    Private Function uiMstmedicalplafon_Delete() As Boolean
        Dim ReturnValue As String = ""
        Dim id As Object = New Object
        Me.Cursor = Cursors.WaitCursor
        ' The id raised to both delete events is a fresh placeholder object, not the deleted
        ' record's id.
        RaiseEvent FormBeforeDelete(id)
        Me.Cursor = Cursors.WaitCursor

        If Not DgvMstMedicalplafon.CurrentRow Is Nothing Then
            ReturnValue = MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If ReturnValue = Windows.Forms.DialogResult.Yes Then
                ' The grid row index is passed on, and DeleteRow reads the record id from that row
                ' itself.
                Call uiMstmedicalplafon_DeleteRow(DgvMstMedicalplafon.CurrentRow.Index)
            End If
        End If
        RaiseEvent FormAfterDelete(id)
        Me.Cursor = Cursors.Arrow
    End Function

    ''' <summary>
    ''' Deletes the record through the service, then removes the row from the list and opens a
    ''' neighbouring record, or clears the temp table when none remains.
    ''' </summary>
    Private Function uiMstmedicalplafon_DeleteRow(ByVal rowIndex As Integer) As Boolean
        ' The id comes from the grid cell before any row is removed, because the index is reused
        ' below.
        Dim medicalplafon_id As String = CType(DgvMstMedicalplafon.Rows(rowIndex).Cells("medicalplafon_id").Value, String)

        'Execute Delete
        wsDataset.uiMstmedicalplafon_DeleteRow(rowIndex, medicalplafon_id)

        'Clear from Tabel
        Dim newCurrentRow As Integer
        ' The open and remove steps are ordered so the index stays valid. At the first or last
        ' row, the neighbour is opened before removal; in the middle, removal shifts the next row
        ' into rowIndex. Example, 5 rows: deleting index 2 removes it, then opens the former index
        ' 3, now at 2. Deleting index 0 opens index 1 and then removes index 0.
        If DgvMstMedicalplafon.Rows.Count > 1 Then
            If rowIndex = 0 Then
                newCurrentRow = rowIndex + 1
                Call uiMstmedicalplafon_OpenRow(newCurrentRow)
                tbl_MstMedicalplafon.Rows.Remove(tbl_MstMedicalplafon.DefaultView(rowIndex).Row)
            ElseIf rowIndex = DgvMstMedicalplafon.Rows.Count - 1 Then
                ' At the last row, the previous row is opened; with 5 rows, deleting index 4 opens
                ' index 3.
                newCurrentRow = rowIndex - 1
                Call uiMstmedicalplafon_OpenRow(newCurrentRow)
                tbl_MstMedicalplafon.Rows.Remove(tbl_MstMedicalplafon.DefaultView(rowIndex).Row)
            Else
                tbl_MstMedicalplafon.Rows.Remove(tbl_MstMedicalplafon.DefaultView(rowIndex).Row)
                Call uiMstmedicalplafon_OpenRow(rowIndex)
            End If
        Else
            ' With only one row, there is no neighbour to open, so the edit record is emptied
            ' together with the list.
            tbl_MstMedicalplafon_Temp.Clear()
            tbl_MstMedicalplafon.Rows.Remove(tbl_MstMedicalplafon.DefaultView(rowIndex).Row)
        End If
    End Function

    ''' <summary>
    ''' Opens the grid row at rowIndex on the data tab; load errors are shown in a message box and
    ''' the method still returns True.
    ''' </summary>
    Private Function uiMstmedicalplafon_OpenRow(ByVal rowIndex As Integer) As Boolean
        Dim dbConn As New OleDbConnection(DSN)
        ' The record is located by the id in the grid cell, not by the index, so it is reloaded
        ' through the service.
        Dim id As String = CType(DgvMstMedicalplafon.Rows(rowIndex).Cells("medicalplafon_id").Value, String)
        Dim filter As String = ""
        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeOpenRow(id)
        Try
            ' The filter and connection are passed along but are not used by OpenRowMaster.
            Call uiMstmedicalplafon_OpenRowMaster(filter, id, dbConn)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "uiMstmedicalplafon: uiMstmedicalplafon_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
        End Try
        ' Raised even when the load failed.
        RaiseEvent FormAfterOpenRow(id)
        Me.Cursor = Cursors.Arrow
        Return True
    End Function

    ''' <summary>
    ''' Fetches the record through the open-row worker on its own thread, waits for it, and shows
    ''' it on the data tab as the unchanged baseline.
    ''' </summary>
    Private Function uiMstmedicalplafon_OpenRowMaster(ByVal filter As String, ByVal id As String, ByVal dbConn As OleDbConnection) As Boolean
        ' Must be reset before the thread starts; otherwise a True value left from a previous open
        ' would end the wait loop at once.
        finish = False
        ' The form is passed as Me so the worker can call receiveThread; the channel, proxy
        ' settings and web credentials go with the service Url.
        objThreadClass = New clsThread_OpenRowmedicalplafon(id, New DataSet, wsDataset.Url, Me, _CHANNEL, proxy, proxyip, proxyport, UserNameweb, UserPassword)
        objNewThread = New System.Threading.Thread(AddressOf objThreadClass.StartThreadOpenRowMaster)
        objNewThread.Start()
        ' The loop keeps the UI pumping messages and ends only when receiveThread is called with
        ' mfinish True; each pass sleeps 10 ms.
        While Not finish
            Application.DoEvents()
            System.Threading.Thread.Sleep(10)
        End While
        ' Bindings are dropped while the temp table is rebuilt, then re-added so the controls show
        ' the imported row.
        Me.BindingStop()
        Me.tbl_MstMedicalplafon_Temp.Clear()
        ' Only the first table of the returned dataset is copied, row by row into the temp table's
        ' schema.
        For Each row As DataRow In mdataset.Tables(0).Rows
            Me.tbl_MstMedicalplafon_Temp.ImportRow(row)
        Next
        ' Accepting the rows marks them Unchanged, so a record that was only opened produces no
        ' changes for the save paths.
        Me.tbl_MstMedicalplafon_Temp.AcceptChanges()
        Me.BindingStart()
        ' The new baseline matches the freshly loaded record, so ConfirmSaveBeforeMove sees no
        ' change until a control edits it.
        Me.tbl_MstMedicalplafon_Temp_Size = clsUtil.GetDataTableSize(Me.tbl_MstMedicalplafon_Temp)
        Return True
    End Function

    ''' <summary>
    ''' First, Prev, Next and Last follow the same pattern. On the data tab, unless DATA_ISLOCKED is
    ''' set, pending edits are offered for saving, and a False answer blocks the move. The move sets
    ''' the grid's current cell, and RefreshPosition loads the new row into the data tab.
    ''' </summary>
    Private Function uiMstmedicalplafon_First() As Boolean
        Dim ConfirmMessage As String = "Data has been changed. " & vbCrLf & "Save data changes before move to first record ?"
        Dim selectedTabPage As Integer = Me.ftabMain.SelectedIndex
        Dim maySavingMoved As Boolean
        ' An empty grid makes the call do nothing.
        If DgvMstMedicalplafon.Rows.Count > 0 Then
            If selectedTabPage = 1 Then
                If DATA_ISLOCKED Then
                    maySavingMoved = True
                Else
                    maySavingMoved = uiMstmedicalplafon_ConfirmSaveBeforeMove(ConfirmMessage)
                End If
            Else
                maySavingMoved = True
            End If

            If maySavingMoved = True Then
                ' The current cell is set in column 1 of the target row, which moves the grid's
                ' current row.
                DgvMstMedicalplafon.CurrentCell = DgvMstMedicalplafon(1, 0)
                Call uiMstmedicalplafon_RefreshPosition()
            End If
        End If
    End Function

    Private Function uiMstmedicalplafon_Prev() As Boolean
        Dim ConfirmMessage As String = "Data has been changed. " & vbCrLf & "Save data changes before move to previous record ?"
        Dim selectedTabPage As Integer = Me.ftabMain.SelectedIndex
        Dim maySavingMoved As Boolean
        If DgvMstMedicalplafon.Rows.Count > 0 Then
            If selectedTabPage = 1 Then
                If DATA_ISLOCKED Then
                    maySavingMoved = True
                Else
                    maySavingMoved = uiMstmedicalplafon_ConfirmSaveBeforeMove(ConfirmMessage)
                End If
            Else
                maySavingMoved = True
            End If

            If maySavingMoved = True Then
                ' At the first row, Prev does nothing, though the save prompt may already have
                ' run.
                If DgvMstMedicalplafon.CurrentCell.RowIndex > 0 Then
                    DgvMstMedicalplafon.CurrentCell = DgvMstMedicalplafon(1, DgvMstMedicalplafon.CurrentCell.RowIndex - 1)
                    Call uiMstmedicalplafon_RefreshPosition()
                End If
            End If
        End If
    End Function

    Private Function uiMstmedicalplafon_Next() As Boolean
        Dim ConfirmMessage As String = "Data has been changed. " & vbCrLf & "Save data changes before move to next record ?"
        Dim selectedTabPage As Integer = Me.ftabMain.SelectedIndex
        Dim maySavingMoved As Boolean
        If DgvMstMedicalplafon.Rows.Count > 0 Then
            If selectedTabPage = 1 Then
                If DATA_ISLOCKED Then
                    maySavingMoved = True
                Else
                    maySavingMoved = uiMstmedicalplafon_ConfirmSaveBeforeMove(ConfirmMessage)
                End If
            Else
                maySavingMoved = True
            End If

            If maySavingMoved = True Then
                ' At the last row, Next does nothing; for example, with 5 rows it moves only while
                ' the current index is below 4.
                If DgvMstMedicalplafon.CurrentCell.RowIndex < DgvMstMedicalplafon.Rows.Count - 1 Then
                    DgvMstMedicalplafon.CurrentCell = DgvMstMedicalplafon(1, DgvMstMedicalplafon.CurrentCell.RowIndex + 1)
                    Call uiMstmedicalplafon_RefreshPosition()
                End If
            End If
        End If
    End Function

    Private Function uiMstmedicalplafon_Last() As Boolean
        Dim ConfirmMessage As String = "Data has been changed. " & vbCrLf & "Save data changes before move to next record ?"
        Dim selectedTabPage As Integer = Me.ftabMain.SelectedIndex
        Dim maySavingMoved As Boolean
        If DgvMstMedicalplafon.Rows.Count > 0 Then
            If selectedTabPage = 1 Then
                If DATA_ISLOCKED Then
                    maySavingMoved = True
                Else
                    maySavingMoved = uiMstmedicalplafon_ConfirmSaveBeforeMove(ConfirmMessage)
                End If
            Else
                maySavingMoved = True
            End If

            If maySavingMoved = True Then
                ' The last row index is Count - 1; with 5 rows, that is index 4.
                DgvMstMedicalplafon.CurrentCell = DgvMstMedicalplafon(1, DgvMstMedicalplafon.Rows.Count - 1)
                Call uiMstmedicalplafon_RefreshPosition()
            End If
        End If
    End Function

    ''' <summary>
    ''' Reloading happens only on the data tab; on the list tab the grid selection alone changes.
    ''' </summary>
    Private Function uiMstmedicalplafon_RefreshPosition() As Boolean
        Dim tabDataSelected As Integer = Me.ftabMain.SelectedIndex
        If tabDataSelected = 1 Then
            Call uiMstmedicalplafon_OpenRow(DgvMstMedicalplafon.CurrentRow.Index)
        End If
    End Function
    'Confirm Save Data
    Private Function uiMstmedicalplafon_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean
        ' Returns True when the caller may go on: there are no changes, the user answered No, or
        ' the save succeeded. It returns False on Cancel or on a failed save. The save here uses a
        ' local OleDb transaction, not the web service.
        Dim dbConn As New OleDbConnection(DSN)
        Dim dbTrans As OleDbTransaction
        Dim DeletedRowCount As Integer = 0
        Dim tblDataState As DataRowState
        Dim id As Object = New Object
        Dim result As Boolean = True
        Dim myMustSave As Boolean = False
        Dim Result2 As FormSaveResult
        Dim saveMasterOK As Boolean

        'Make sure the unsaved data hasn't been saved
        Me.BindingContext(tbl_MstMedicalplafon_Temp).EndCurrentEdit()
        ' The temp table's size is compared with the baseline taken in NewData. An equal size
        ' with no modified row means no edits, so this returns True at once without asking or
        ' saving. In this class the baseline is set only at its declaration and in NewData.
        If clsUtil.GetDataTableSize(tbl_MstMedicalplafon_Temp) = tbl_MstMedicalplafon_Temp_Size And tbl_MstMedicalplafon_Temp.GetChanges(DataRowState.Modified) Is Nothing Then
            ' Example: a record that was opened and left alone has the baseline size and no
            ' Modified rows, so this returns True with no prompt.
            myMustSave = False
            Return True
        Else
            myMustSave = True
        End If

        ' This is reached only with myMustSave True, so the block always runs.
        If Not DgvMstMedicalplafon.CurrentCell Is Nothing Or myMustSave = True Then
            Me.BindingContext(tbl_MstMedicalplafon_Temp).EndCurrentEdit()
            ' A size change can come with no row changes; in that case GetChanges is Nothing and
            ' the move is allowed without a prompt.
            Dim Tbl_TmpChanges As DataTable = tbl_MstMedicalplafon_Temp.GetChanges
            Dim rowposition As Integer

            If Not Tbl_TmpChanges Is Nothing Then

                ' Yes saves and allows the move, No allows the move while keeping the edits in the
                ' temp table, and Cancel blocks the move.
                Dim ConfirmSave As DialogResult = MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

                Select Case ConfirmSave
                    Case Windows.Forms.DialogResult.Yes
                        'SAVE MODE - ADD NEW DATA
                        RaiseEvent FormBeforeSave(id)
                        ' The connection is opened and the transaction begun here, and both are
                        ' handed to SaveMaster so the insert or update runs inside it.
                        dbConn.Open()
                        dbTrans = dbConn.BeginTransaction

                        Try
                            ' As in the Save method, the state is read before SaveMaster and
                            ' AcceptChanges reset it, because it decides how the list is updated.
                            tblDataState = tbl_MstMedicalplafon_Temp.Rows(0).RowState
                            'Save Master Data
                            id = tbl_MstMedicalplafon_Temp.Rows(0).Item("medicalplafon_id")
                            If Not Tbl_TmpChanges Is Nothing Then
                                saveMasterOK = uiMstmedicalplafon_SaveMaster(dbConn, dbTrans, id, Tbl_TmpChanges, tblDataState)
                                ' SaveMaster returns True on success and throws otherwise, so this
                                ' check only guards a False result.
                                If Not saveMasterOK Then Throw New Exception("Cannot Save Master Data")
                                'Accept Changes
                                tbl_MstMedicalplafon_Temp.AcceptChanges()
                            End If
                            ' The commit comes before the list table is touched, so a failure
                            ' while updating the list still reaches the Rollback below.
                            dbTrans.Commit()

                            ' Added rows are appended to the list; Modified rows replace the row
                            ' at the current binding position, and Count then clamps to the last
                            ' row.
                            If tblDataState = DataRowState.Added Then
                                tbl_MstMedicalplafon.Merge(tbl_MstMedicalplafon_Temp)
                                Me.BindingContext(tbl_MstMedicalplafon).Position = Me.BindingContext(tbl_MstMedicalplafon).Count
                            ElseIf tblDataState = DataRowState.Modified Then
                                rowposition = Me.BindingContext(tbl_MstMedicalplafon).Position
                                tbl_MstMedicalplafon.Rows.Remove(tbl_MstMedicalplafon.DefaultView(rowposition).Row)
                                tbl_MstMedicalplafon.Merge(tbl_MstMedicalplafon_Temp)
                                Me.BindingContext(tbl_MstMedicalplafon).Position = Me.BindingContext(tbl_MstMedicalplafon).Count
                            End If

                            Result2 = FormSaveResult.SaveSuccess
                            MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            result = True
                        Catch ex As System.Exception
                            ' Rolling back undoes the database write, and a False result stops the
                            ' pending move.
                            dbTrans.Rollback()
                            Result2 = FormSaveResult.SaveError
                            MessageBox.Show("Data Cannot Be Saved" & vbCrLf & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            result = False
                        Finally
                            ' The connection is closed on both outcomes.
                            dbConn.Close()
                        End Try
                        ' Raised only after a Yes answer, with SaveSuccess or SaveError.
                        RaiseEvent FormAfterSave(id, Result2)
                    Case Windows.Forms.DialogResult.No
                        result = True
                    Case Windows.Forms.DialogResult.Cancel
                        result = False
                End Select
            Else
                'No data to save
                result = True
            End If
        End If
        Return result
    End Function

    ''' <summary>
    ''' Returns True only when an exception is raised inside the Try block; this stops
    ''' btnSave_Click.
    ''' </summary>
    Private Function uiMstmedicalplafon_FormError() As Boolean

        Try


        Catch Exp As Exception
            MessageBox.Show(Exp.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return True
        End Try

        Return False
    End Function


#End Region

    '------------------------------------------------------------------------------------------------------
    'Events, that will be handled in PRIVATE SCOPE
    '------------------------------------------------------------------------------------------------------
    Private Sub uiMstmedicalplafon_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Sets up the lookups, layout and bindings, then starts with a blank new record and the
        ' toolbar in list-tab mode.
        Dim paramCol As New Collection

        ' Host parameters are read only when a browser host is present; otherwise, the field
        ' defaults stay, including channel TTV and both channel flags False.
        If Not Me.Browser Is Nothing Then
            paramCol = Me.GetParameterCollection(Parameter)
            _PROGID = Me.GetValueFromParameter(paramCol, "PROGID")
            _SESSIONID = Me.GetValueFromParameter(paramCol, "SESSIONID")
            _CHANNEL = Me.GetValueFromParameter(paramCol, "CHANNEL")
            _CHANNEL_CANBE_CHANGED = Me.GetBolValueFromParameter(paramCol, "CHANNEL_CANBE_CHANGED")
            _CHANNEL_CANBE_BROWSED = Me.GetBolValueFromParameter(paramCol, "CHANNEL_CANBE_BROWSED")

        End If
        ' The grid is bound before any fill, so Retrieve only has to fill the table.
        DgvMstMedicalplafon.DataSource = tbl_MstMedicalplafon

        ' And binds tighter than Or, so lookups load when hosted as MainControl, or when unhosted
        ' and the product is not TransBrowser; both sides are always evaluated.
        If Not Me.Browser Is Nothing And Me.Name = "MainControl" Or Me.Browser Is Nothing And Not Application.ProductName = "TransBrowser" Then
            MergeProgramSetting(_PROGID)


            ' Each lookup table is filled and then linked to its combo box with a value column and
            ' a display column; the position list is refilled on each drop-down.
            Call DataFillFromCache(tbl_MstEmployee_grade, "gc_Mstgrade_SelectComboDefault", "", "")
            Call ComboLink(obj_Grade_id, "grade_id", "grade_name", tbl_MstEmployee_grade, True)
            Call DataFillFromCache(tbl_MstEmployee_position, "gc_Mstposition_SelectComboDefault", "", "")
            Call ComboLink(obj_Position_id, "position_id", "position_name", tbl_MstEmployee_position, True)
            Call DataFillFromCache(tbl_employeetype, "gc_Mstemployeetype_SelectComboDefault", "", "")
            Call ComboLink(obj_Employeetype_id, "employeetype_id", "employeetype_name", tbl_employeetype, True)

            Call DataFillFromCache(tbl_medicaltype, "mdc_tcfMstMedicaltype_Select", "", "")
            Call ComboLink(obj_Medicaltype_id, "medicaltype_id", "medicaltype_name", tbl_medicaltype, True)

        End If

        ' The Url must be set before any service call, including the open-row worker, which is
        ' handed this Url.
        wsDataset.Url = Me.ServiceUrl

        Call Me.InitLayoutUI()
        ' Stopping before starting keeps a second Load from adding duplicate bindings.
        Call Me.BindingStop()
        Call Me.BindingStart()
        ' NewData must follow BindingStart so the controls show the new blank row through the
        ' shared currency manager.
        Call Me.uiMstmedicalplafon_NewData()

        ' These settings match what SelectedIndexChanged sets for tab 0.
        tbtnSave.Enabled = False
        tbtnDel.Enabled = False
        tbtnLoad.Enabled = True
        tbtnRowAdd.Enabled = False
        tbtnRowDel.Enabled = False
        tbtnQuery.Enabled = True

        ' The two channel flags come from the host parameters and are False by default.
        chkSearchChannel.Enabled = _CHANNEL_CANBE_CHANGED
        cboSearchChannel.Enabled = _CHANNEL_CANBE_BROWSED

        If Not Me.Browser Is Nothing And Me.Name = "MainControl" Or Me.Browser Is Nothing And Not Application.ProductName = "TransBrowser" Then

        End If

    End Sub

    ''' <summary>
    ''' Sets the toolbar state for the tab that is now shown; entering the data tab also loads its
    ''' record.
    ''' </summary>
    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged
        Dim mSelectedTabPage As Integer = Me.ftabMain.SelectedIndex
        Select Case mSelectedTabPage
            ' On the list tab, saving and deleting are off and loading and querying are on.
            Case 0
                tbtnSave.Enabled = False
                tbtnDel.Enabled = False
                tbtnLoad.Enabled = True
                tbtnQuery.Enabled = True
                tbtnRowAdd.Enabled = False
                tbtnRowDel.Enabled = False

                ftabMain.TabPages(0).BackColor = Color.WhiteSmoke
                ftabMain.TabPages(1).BackColor = Color.Gainsboro

            ' On the data tab, the toolbar is the reverse of the list tab's.
            Case 1
                tbtnSave.Enabled = True
                tbtnDel.Enabled = True
                tbtnLoad.Enabled = False
                tbtnQuery.Enabled = False
                tbtnRowAdd.Enabled = True
                tbtnRowDel.Enabled = True

                ftabMain.TabPages(0).BackColor = Color.Gainsboro
                ftabMain.TabPages(1).BackColor = Color.WhiteSmoke

                'Open Row
                If Not DgvMstMedicalplafon.CurrentRow Is Nothing Then
                    ' The grid's current row is opened; with no current row, a blank new record is
                    ' created instead.
                    uiMstmedicalplafon_OpenRow(DgvMstMedicalplafon.CurrentRow.Index)

                Else
                    'No row is selected to Open, so create a new Blank row
                    uiMstmedicalplafon_NewData()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Runs before the selection completes; setting e.Cancel keeps the current tab. When
    ''' SelectedIndex reads 0 here, pending edits are offered for saving first.
    ''' </summary>
    Private Sub ftabMain_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles ftabMain.Selecting
        Dim mSelectedTabPage As Integer = Me.ftabMain.SelectedIndex

        Select Case mSelectedTabPage
            Case 0
                Dim ConfirmMessage As String = "Data has been changed. " & vbCrLf & "Save data changes ?"
                If Me.uiMstmedicalplafon_ConfirmSaveBeforeMove(ConfirmMessage) = False Then
                    ' A Cancel answer, or a failed save, aborts the tab switch.
                    e.Cancel = True
                    Exit Sub
                End If

            Case 1

        End Select
    End Sub

    Private Sub DgvMstMedicalplafon_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstMedicalplafon.CellDoubleClick
        ' Negative indexes mean a header was clicked, which opens nothing.
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then Exit Sub
        If Not DgvMstMedicalplafon.CurrentRow Is Nothing Then
            ' Switching the tab raises SelectedIndexChanged, which opens the current row.
            Me.ftabMain.SelectedIndex = 1
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the position list for the selected grade each time the list drops down.
    ''' </summary>
    Private Sub obj_Position_id_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Position_id.DropDown
        obj_Position_id.Enabled = True
        ' The filter text puts the grade value inside quotes; for grade G1, it becomes
        ' grade_id='G1'.
        Call DataFillFromCache(tbl_MstEmployee_position, "gc_Mstposition_SelectComboDefault", String.Format("grade_id='{0}'", obj_Grade_id.SelectedValue), "")
        Call ComboLink(obj_Position_id, "position_id", "position_name", tbl_MstEmployee_position, True)
    End Sub

    ''' <summary>
    ''' Called from the worker thread with the fetched dataset; mdataset is set before finish, so
    ''' the waiting loop sees the data once finish turns True.
    ''' </summary>
    Public Sub receiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        mdataset = mds
        finish = mfinish
        worker = mworker
    End Sub


    ''' <summary>
    ''' These fields carry the state shared between OpenRowMaster's wait loop and receiveThread.
    ''' </summary>
    Dim worker As Boolean = True
    Dim finish As Boolean = False
    Dim objThreadClass As clsThread_OpenRowmedicalplafon
    Dim objNewThread As System.Threading.Thread
    Dim mdataset As DataSet
End Class
