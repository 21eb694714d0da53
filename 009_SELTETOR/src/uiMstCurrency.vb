' A Windows Forms screen for maintaining currency master records, built on uiBase, whose toolbar
' button handlers it overrides. tbl_MstCurrency is the list shown in the grid on tab 0.
' tbl_MstCurrency_Temp is the record buffer bound to the edit controls on tab 1. Opening a row
' refills the buffer by id through a stored procedure. Saving pushes the buffer's changes through
' insert or update procedures and then merges the result back into the list. The move buttons
' shift the grid's current cell and, on the edit tab, reopen the row after offering to save
' pending changes. Private events raised around new, open, save and delete drive the handlers near
' the end, which switch the id box between editable and read-only.
Imports System.Data.OleDb

Public Class uiMstCurrency
    Inherits uiBase

    ''' <summary>
    ''' Used as the caption of every message box this screen shows.
    ''' </summary>
    Private Const mUiName As String = "MstCurrency"
    ''' <summary>
    ''' Controls whether the "Data Saved" and "All changes has been saved" notices appear; error
    ''' messages are shown regardless.
    ''' </summary>
    Private Const SHOW_SAVE_CONFIRMATION As Boolean = True

    ' #Start Form Event#
    Private Event FormBeforeOpenRow(ByRef id As Object)
    Private Event FormAfterOpenRow(ByRef id As Object)
    Private Event FormBeforeSave(ByRef id As Object)
    ''' <summary>
    ''' Raised after every save attempt with SaveSuccess, SaveError or Nochanges; the listener acts
    ''' only on SaveSuccess.
    ''' </summary>
    Private Event FormAfterSave(ByRef id As Object, ByVal result As uiBase.FormSaveResult)
    Private Event FormBeforeNew()
    Private Event FormBeforeDelete(ByRef id As Object)
    Private Event FormAfterDelete(ByRef id As Object)
    ' #End Form Event#

    Private FILTER_QUERY_MODE As Boolean
    ''' <summary>
    ''' When True, moves made on the edit tab skip uiMstCurrency_ConfirmSaveBeforeMove and go ahead
    ''' without asking.
    ''' </summary>
    Private DATA_ISLOCKED As Boolean

    Private objFormError As New ErrorProvider

    ''' <summary>
    ''' List table; the grid's DataSource, refilled by btnLoad and kept in step after saves and
    ''' deletes.
    ''' </summary>
    Private tbl_MstCurrency As DataTable = clsDataset.CreateTblMstCurrency()
    ''' <summary>
    ''' Edit buffer bound to the tab 1 controls; save and delete read only Rows(0), so it is
    ''' expected to hold the single record being edited.
    ''' </summary>
    Private tbl_MstCurrency_Temp As DataTable = clsDataset.CreateTblMstCurrency()

#Region "Override = Button Action"
    ''' <summary>
    ''' Toggles the search panel and keeps FILTER_QUERY_MODE and the toolbar button's checked state
    ''' matching its visibility before handing on to the base handler.
    ''' </summary>
    Public Overrides Function btnQuery_Click() As Boolean
        PnlDfSearch.Visible = Not PnlDfSearch.Visible
        If PnlDfSearch.Visible = True Then
            FILTER_QUERY_MODE = True
            Me.tbtnQuery.CheckState = CheckState.Checked
        Else
            FILTER_QUERY_MODE = False
            Me.tbtnQuery.CheckState = CheckState.Unchecked
        End If
        btnQuery_Click = MyBase.btnQuery_Click()
    End Function

    ''' <summary>
    ''' Switching to tab 1 fires ftabMain_SelectedIndexChanged, which may open the current grid row
    ''' into the buffer; the NewData call after it then clears that and starts a blank record.
    ''' </summary>
    Public Overrides Function btnNew_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        If Me.ftabMain.SelectedIndex = 0 Then Me.ftabMain.SelectedIndex = 1
        Call uiMstCurrency_NewData()
        Me.Cursor = Cursors.Arrow
        btnNew_Click = MyBase.btnNew_Click()
    End Function

    ''' <summary>
    ''' Reloads the whole list into the grid; the edit buffer is left untouched.
    ''' </summary>
    Public Overrides Function btnLoad_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstCurrency_Retrieve()
        Me.Cursor = Cursors.Arrow
        btnLoad_Click = MyBase.btnLoad_Click()
    End Function

    ''' <summary>
    ''' When uiMstCurrency_FormError reports an error, the save and the base handler are both
    ''' skipped and True is returned.
    ''' </summary>
    Public Overrides Function btnSave_Click() As Boolean
        If uiMstCurrency_FormError() = True Then Return True
        Me.Cursor = Cursors.WaitCursor
        Call uiMstCurrency_Save()
        Me.Cursor = Cursors.Arrow
        btnSave_Click = MyBase.btnSave_Click()
    End Function

    Public Overrides Function btnPrint_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstCurrency_Print()
        Me.Cursor = Cursors.Arrow
        btnPrint_Click = MyBase.btnPrint_Click()
    End Function

    ''' <summary>
    ''' Delete confirmation and the guard against unsaved records live in uiMstCurrency_Delete; this
    ''' only wraps it with the wait cursor.
    ''' </summary>
    Public Overrides Function btnDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstCurrency_Delete()
        Me.Cursor = Cursors.Arrow
        btnDel_Click = MyBase.btnDel_Click()
    End Function

    ''' <summary>
    ''' The four move handlers share one shape: a wait cursor around the matching move routine, then
    ''' the base handler's result.
    ''' </summary>
    Public Overrides Function btnFirst_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstCurrency_First()
        Me.Cursor = Cursors.Arrow
        btnFirst_Click = MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnPrev_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstCurrency_Prev()
        Me.Cursor = Cursors.Arrow
        btnPrev_Click = MyBase.btnPrev_Click()
    End Function

    Public Overrides Function btnNext_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstCurrency_Next()
        Me.Cursor = Cursors.Arrow
        btnNext_Click = MyBase.btnNext_Click()
    End Function

    Public Overrides Function btnLast_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstCurrency_Last()
        Me.Cursor = Cursors.Arrow
        btnLast_Click = MyBase.btnLast_Click()
    End Function
#End Region

#Region "Format Grid"
    ''' <summary>
    ''' Builds the five grid columns, each bound by DataPropertyName to the list table's column of
    ''' the same name. Existing columns are cleared first, so calling this again does not duplicate
    ''' them.
    ''' </summary>
    Private Function FormatDgvMstCurrency(ByRef objDgv As DataGridView) As Boolean
        Dim _dgvTxtColumn_Currency_ID As New DataGridViewTextBoxColumn
        Dim _dgvTxtColumn_Currency_name As New DataGridViewTextBoxColumn
        Dim _dgvChkColumn_Currency_isdisabled As New DataGridViewCheckBoxColumn
        Dim _dgvTxtColumn_Currency_shortname As New DataGridViewTextBoxColumn
        Dim _dgvTxtColumn_currency_defaultrate As New DataGridViewTextBoxColumn


        With _dgvTxtColumn_Currency_ID
            .Name = "currency_id"
            .HeaderText = "ID"
            .DataPropertyName = "currency_id"
            .Width = 100
            .Visible = True
            .ReadOnly = False
        End With
        With _dgvTxtColumn_Currency_name
            .Name = "currency_name"
            .HeaderText = "Name"
            .DataPropertyName = "currency_name"
            .Width = 100
            .Visible = True
            .ReadOnly = False
        End With
      
        With _dgvTxtColumn_Currency_shortname
            .Name = "currency_shortname"
            .HeaderText = "Short Name"
            .DataPropertyName = "currency_shortname"
            .Width = 100
            .Visible = True
            .ReadOnly = False
        End With

        With _dgvChkColumn_Currency_isdisabled
            .Name = "Currency_isdisabled"
            .HeaderText = "Disabled"
            .DataPropertyName = "Currency_isdisabled"
            .Width = 100
            .Visible = True
            .ReadOnly = False
        End With

        With _dgvTxtColumn_currency_defaultrate
            .Name = "currency_defaultrate"
            .HeaderText = "Default Rate"
            .DataPropertyName = "currency_defaultrate"
            .Width = 100
            .Visible = True
            .ReadOnly = False
            ' Shows the rate with thousand separators and two decimals, so 1234.5 displays as
            ' 1,234.50.
            .DefaultCellStyle.Format = "#,##0.00"
        End With
        With objDgv
            .Columns.Clear()
            ' This order puts currency_name at column index 1, the visible column the move
            ' routines use when setting CurrentCell.
            .Columns.AddRange(New DataGridViewColumn() _
            {_dgvTxtColumn_Currency_ID, _
            _dgvTxtColumn_Currency_name, _
            _dgvTxtColumn_Currency_shortname, _
            _dgvChkColumn_Currency_isdisabled, _
            _dgvTxtColumn_currency_defaultrate})
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeRows = False
            ' Grid-level ReadOnly overrides the per-column ReadOnly = False settings, so records
            ' can be changed only through the tab 1 controls.
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
        End With
    End Function
#End Region

#Region "Init Layout UI"
    Private Function InitLayoutUI() As Boolean
        With Me
            .ftabMain.Anchor = Windows.Forms.AnchorStyles.Bottom
            ' AnchorStyles values are separate bit flags, so adding them combines them like Or,
            ' anchoring the tab control on all four sides.
            .ftabMain.Anchor += Windows.Forms.AnchorStyles.Top
            .ftabMain.Anchor += Windows.Forms.AnchorStyles.Right
            .ftabMain.Anchor += Windows.Forms.AnchorStyles.Left
            .ftabMain.TabPages(1).BackColor = Color.Gainsboro

            .PnlDfSearch.Dock = DockStyle.Top
            ' Starts hidden; btnQuery_Click toggles it and FILTER_QUERY_MODE together.
            .PnlDfSearch.Visible = False
            .PnlDfMain.Dock = DockStyle.Fill
            .DgvMstCurrency.Dock = DockStyle.Fill
            Call FormatDgvMstCurrency(.DgvMstCurrency)
        End With
    End Function
#End Region

#Region "Binding"
    ''' <summary>
    ''' Must run before BindingStart whenever bindings are recreated, because adding a second
    ''' binding to the same control property raises an exception.
    ''' </summary>
    Private Function BindingStop() As Boolean
        With Me
            .obj_Currency_id.DataBindings.Clear()
            .obj_Currency_name.DataBindings.Clear()
            .obj_Currency_shortname.DataBindings.Clear()
            .obj_Currency_isdisabled.DataBindings.Clear()
            .obj_Currency_defaultrate.DataBindings.Clear()

        End With
        Return True
    End Function

    ''' <summary>
    ''' All five controls bind to the buffer through the form's BindingContext, so they share one
    ''' currency manager and show the row at its position.
    ''' </summary>
    Private Function BindingStart() As Boolean
        With Me.obj_Currency_id
            .DataBindings.Add(New Binding("Text", tbl_MstCurrency_Temp, "currency_id"))
        End With
        With Me.obj_Currency_name
            .DataBindings.Add(New Binding("Text", tbl_MstCurrency_Temp, "currency_name"))
        End With
        With Me.obj_Currency_shortname
            .DataBindings.Add(New Binding("Text", tbl_MstCurrency_Temp, "currency_shortname"))
        End With
        With Me.obj_Currency_isdisabled
            ' The check box binds its Checked property, so the column is expected to hold a
            ' boolean value.
            .DataBindings.Add(New Binding("Checked", tbl_MstCurrency_Temp, "currency_isdisabled"))
        End With
        With Me.obj_Currency_defaultrate
            .DataBindings.Add(New Binding("Text", tbl_MstCurrency_Temp, "currency_defaultrate"))
        End With
        Return True

    End Function
#End Region

#Region "Insert New Data"
    ''' <summary>
    ''' FormBeforeNew makes the id box editable before the buffer is emptied. The row from AddNew
    ''' stays pending in the currency manager until an EndCurrentEdit in save or
    ''' ConfirmSaveBeforeMove commits it. Only then does GetChanges see it as an Added row.
    ''' </summary>
    Private Function uiMstCurrency_NewData() As Boolean
        RaiseEvent FormBeforeNew()

        Me.tbl_MstCurrency_Temp.Clear()

        Me.BindingContext(tbl_MstCurrency_Temp).EndCurrentEdit()
        Try
            Me.BindingContext(tbl_MstCurrency_Temp).AddNew()
        Catch ex As Exception
            MessageBox.Show(ex.Source)
        End Try
    End Function
#End Region

#Region "Retrieve Data"
    ''' <summary>
    ''' Clears the list and refills it through the base DataFill with the list procedure and an
    ''' empty filter. On failure the message is shown and the list stays as the clear left it.
    ''' </summary>
    Private Function uiMstCurrency_Retrieve() As Boolean
        Dim _SQL_Filter As String = ""

        Me.tbl_MstCurrency.Clear()
        Try
            Me.DataFill(tbl_MstCurrency, "ms_MstCurrency_Select", _SQL_Filter, "")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Function
#End Region

#Region "Save Data"
    ''' <summary>
    ''' Commits pending edits, collects the buffer's changes and, if there are any, writes them
    ''' through uiMstCurrency_SaveMaster. It then accepts them so the buffer reads as unchanged.
    ''' FormAfterSave is raised whatever the outcome, carrying the saved id when one was read.
    ''' </summary>
    Private Function uiMstCurrency_Save() As Boolean
        Dim Currency_id = New Object ' Passing additional parameter varible, when last insertid need to caught
        Dim counter As Integer = 0

        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeSave(Currency_id)

        ' Without this, text still held in the bound controls, or a row started by AddNew, would
        ' not be in the table yet, and GetChanges could return Nothing and report no changes.
        Me.BindingContext(tbl_MstCurrency_Temp).EndCurrentEdit()
        ' GetChanges returns Nothing when no row is added, modified or deleted, which selects the
        ' Nochanges branch below.
        Dim tbl_MstCurrency_Temp_Changes As DataTable = Me.tbl_MstCurrency_Temp.GetChanges
        Dim _res As FormSaveResult
        If Not tbl_MstCurrency_Temp_Changes Is Nothing Then
            Dim _MasterState As DataRowState
            Dim _IsSaveMaster As Boolean

            Try
                ' The state is captured before the save: Added or Modified later decides how the
                ' list table is updated inside SaveMaster.
                _MasterState = CType(Me.tbl_MstCurrency_Temp.Rows(0).RowState, DataRowState)
                Currency_id = Me.tbl_MstCurrency_Temp.Rows(0)("currency_id")

                If Not tbl_MstCurrency_Temp_Changes Is Nothing Then
                    _IsSaveMaster = uiMstCurrency_SaveMaster(Currency_id, tbl_MstCurrency_Temp_Changes, _MasterState)
                    ' Turning a False result into an exception routes it to the SaveError branch
                    ' and its message below.
                    If _IsSaveMaster = False Then Throw New Exception("Error: Saving Master Data at Me.uiMstBranc_SaveMaster(tbl_MstCurrency_Temp_Changes)")

                    ' Marks the buffer unchanged, so pressing Save again without edits reports
                    ' Nochanges instead of saving twice.
                    Me.tbl_MstCurrency_Temp.AcceptChanges()
                End If

                _res = FormSaveResult.SaveSuccess
                Dim _confirm_message As String = "Data Saved"
                If SHOW_SAVE_CONFIRMATION Then
                    MessageBox.Show(_confirm_message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Catch ex As Exception
                _res = FormSaveResult.SaveError
                Dim _err_message As String = "Data Cannot Be Saved" & vbNewLine & ex.Message
                MessageBox.Show(_err_message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else 'Changes return nothing
            _res = FormSaveResult.Nochanges
            Dim _nochanges_message As String = "All changes has been saved"
            If SHOW_SAVE_CONFIRMATION Then
                MessageBox.Show(_nochanges_message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
        RaiseEvent FormAfterSave(Currency_id, _res)
        Me.Cursor = Cursors.Arrow
    End Function

    ''' <summary>
    ''' The adapter sends Added rows to the insert procedure and Modified rows to the update
    ''' procedure. Both take the same five parameters, filled from the row's columns through
    ''' SourceColumn. After a successful write, the buffer and the list table are refreshed from
    ''' objTbl, and the list moves to its last row.
    ''' </summary>
    Private Function uiMstCurrency_SaveMaster(ByRef Currency_id As Object, ByVal objTbl As DataTable, ByVal MasterDataState As DataRowState) As Boolean
        Dim _conn As New OleDbConnection(DSN)

        Dim cmdCurrencySave As New OleDbCommand("ms_MstCurrency_Insert", _conn)
        cmdCurrencySave.CommandType = CommandType.StoredProcedure
        cmdCurrencySave.Parameters.Add(New OleDbParameter("@currency_id", OleDbType.VarWChar, 30, "currency_id"))
        cmdCurrencySave.Parameters.Add(New OleDbParameter("@currency_name", OleDbType.VarWChar, 100, "currency_name"))
        cmdCurrencySave.Parameters.Add(New OleDbParameter("@currency_shortname", OleDbType.VarWChar, 100, "currency_shortname"))
        cmdCurrencySave.Parameters.Add(New OleDbParameter("@currency_isdisabled", OleDbType.Boolean, 1, "currency_isdisabled"))
        ' The rate goes as a decimal with precision 18 and scale 2, read from the row's Current
        ' version.
        cmdCurrencySave.Parameters.Add(New OleDbParameter("@currency_defaultrate", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, "currency_defaultrate", DataRowVersion.Current, Nothing))

        Dim cmdCurrencyUpdate As New OleDbCommand("ms_MstCurrency_Update", _conn)
        cmdCurrencyUpdate.CommandType = CommandType.StoredProcedure
        cmdCurrencyUpdate.Parameters.Add(New OleDbParameter("@currency_id", OleDbType.VarWChar, 30, "currency_id"))
        cmdCurrencyUpdate.Parameters.Add(New OleDbParameter("@currency_name", OleDbType.VarWChar, 100, "currency_name"))
        cmdCurrencyUpdate.Parameters.Add(New OleDbParameter("@currency_shortname", OleDbType.VarWChar, 100, "currency_shortname"))
        cmdCurrencyUpdate.Parameters.Add(New OleDbParameter("@currency_isdisabled", OleDbType.Boolean, 1, "currency_isdisabled"))
        cmdCurrencyUpdate.Parameters.Add(New OleDbParameter("@currency_defaultrate", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, "currency_defaultrate", DataRowVersion.Current, Nothing))

        Dim da As New OleDbDataAdapter()
        da.UpdateCommand = cmdCurrencyUpdate
        da.InsertCommand = cmdCurrencySave

        Try
            _conn.Open()
            ' Update also accepts the rows in objTbl by default, so they are Unchanged when merged
            ' below.
            da.Update(objTbl)
            ' Currency_id is ByRef, so the saved id reaches the caller and, through it,
            ' FormAfterSave.
            Currency_id = objTbl.Rows(0)("currency_id")
            Me.tbl_MstCurrency_Temp.Clear()
            ' The buffer is replaced by the rows just written, so the controls show the stored
            ' values.
            Me.tbl_MstCurrency_Temp.Merge(objTbl)


        Catch Exp As OleDbException

            MessageBox.Show(Exp.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        Catch Exp As Exception
            MessageBox.Show(Exp.Message)
            Return False
        Finally
            _conn.Close()
        End Try

        ' An Added record is merged into the list. A Modified one first has its old list row
        ' removed, and the merged copy takes its place.
        If MasterDataState = DataRowState.Added Then
            Me.tbl_MstCurrency.Merge(objTbl)
        ElseIf MasterDataState = DataRowState.Modified Then
            ' The grid shares the form's BindingContext, so this position follows the grid's
            ' current row and indexes the DefaultView row that was opened for editing.
            Dim lRowIndex As Integer = Me.BindingContext(tbl_MstCurrency).Position
            Me.tbl_MstCurrency.Rows.Remove(Me.tbl_MstCurrency.DefaultView(lRowIndex).Row)
            Me.tbl_MstCurrency.Merge(objTbl)
        End If
        ' CurrencyManager clamps a position past the end to Count - 1. With five rows, setting 5
        ' selects index 4, the last row.
        Me.BindingContext(tbl_MstCurrency).Position = Me.BindingContext(tbl_MstCurrency).Count
        Return True

    End Function
#End Region

#Region "Print Data"
    Private Function uiMstCurrency_Print() As Boolean

    End Function
#End Region

#Region "Delete Data"
    ''' <summary>
    ''' Runs only when the grid has a current row and the buffer holds a stored record. An empty
    ''' buffer, or a new record still in Added state, is not sent to the delete procedure. The Yes
    ''' answer deletes the grid's current row.
    ''' </summary>
    Private Function uiMstCurrency_Delete() As Boolean

        Dim _DeleteType As String = ""
        Dim DeleteID As New Object
        Dim msg As String
        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeDelete(DeleteID)

        Me.Cursor = Cursors.WaitCursor
        If Not Me.DgvMstCurrency.CurrentRow Is Nothing AndAlso Not (Me.tbl_MstCurrency_Temp.Rows.Count = 0 OrElse Me.tbl_MstCurrency_Temp.Rows(0).RowState = DataRowState.Added) Then
            msg = MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If msg = vbYes Then
                Call uiMstCurrency_DeleteRow(Me.DgvMstCurrency.CurrentRow.Index)
            End If

        End If
        ' FormAfterDelete is raised whether the user confirmed, declined or the guard skipped the
        ' delete.
        RaiseEvent FormAfterDelete(DeleteID)
        Me.Cursor = Cursors.Arrow

    End Function

    ''' <summary>
    ''' rowIndex is used both for the grid and for tbl_MstCurrency's view, which the grid shows in
    ''' its own order, so the deleted record is removed however the grid is sorted.
    ''' </summary>
    Private Function uiMstCurrency_DeleteRow(ByVal rowIndex As Integer) As Boolean
        Dim _conn As New OleDbConnection(DSN)
        ' The key comes from the grid cell, not from the edit buffer.
        Dim _id As String = CType(Me.DgvMstCurrency.Rows(rowIndex).Cells("currency_id").Value, String)

        Dim cmd As New OleDbCommand("ms_MstCurrency_Delete", _conn)
        cmd.CommandType = CommandType.StoredProcedure

        ' The delete procedure receives the same five parameters as insert and update; only the id
        ' carries a value, the rest are DBNull.
        cmd.Parameters.Add(New OleDbParameter("@currency_id", OleDbType.VarWChar, 30))
        cmd.Parameters("@currency_id").Value = _id
        cmd.Parameters.Add(New OleDbParameter("@currency_name", OleDbType.VarWChar, 100))
        cmd.Parameters("@currency_name").Value = DBNull.Value
        cmd.Parameters.Add(New OleDbParameter("@currency_shortname", OleDbType.VarWChar, 100))
        cmd.Parameters("@currency_shortname").Value = DBNull.Value
        cmd.Parameters.Add(New OleDbParameter("@currency_isdisabled", OleDbType.Boolean, 1))
        cmd.Parameters("@currency_isdisabled").Value = DBNull.Value
        cmd.Parameters.Add(New OleDbParameter("@currency_defaultrate", OleDbType.Decimal, 9))
        cmd.Parameters("@currency_defaultrate").Value = DBNull.Value

        Try
            Dim NewRow As Integer

            _conn.Open()
            cmd.ExecuteNonQuery()

            'delete row
            If Me.DgvMstCurrency.Rows.Count > 1 Then
                ' For the first row, row 1 is opened before row 0 is removed. After the removal
                ' that record slides to index 0 and stays selected.
                If rowIndex = 0 Then
                    NewRow = rowIndex + 1
                    Call uiMstCurrency_OpenRow(NewRow)
                    Me.tbl_MstCurrency.Rows.Remove(Me.tbl_MstCurrency.DefaultView(rowIndex).Row)
                ElseIf rowIndex = Me.DgvMstCurrency.Rows.Count - 1 Then
                    NewRow = rowIndex - 1
                    Call uiMstCurrency_OpenRow(NewRow)
                    Me.tbl_MstCurrency.Rows.Remove(Me.tbl_MstCurrency.DefaultView(rowIndex).Row)
                Else
                    Me.tbl_MstCurrency.Rows.Remove(Me.tbl_MstCurrency.DefaultView(rowIndex).Row)
                    Call uiMstCurrency_OpenRow(rowIndex)
                End If
            Else
                ' Deleting the only row leaves nothing to open, so the edit buffer is emptied as
                ' well.
                Me.tbl_MstCurrency_Temp.Clear()
                Me.tbl_MstCurrency.Rows.Remove(Me.tbl_MstCurrency.DefaultView(rowIndex).Row)
            End If
        Catch Exp As OleDbException
            MessageBox.Show(Exp.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Returning Nothing from a Boolean function yields False.
            Return Nothing
        Catch Exp As Exception
            MessageBox.Show(Exp.Message)
            Return Nothing
        Finally
            _conn.Close()
        End Try
    End Function
#End Region

#Region "Open Row"
    ''' <summary>
    ''' Reads the key from the given grid row and loads that record into the buffer through
    ''' uiMstCurrency_OpenRowMaster on a connection opened here. Errors are shown rather than
    ''' raised; the after-open event still fires and True is returned.
    ''' </summary>
    Private Function uiMstCurrency_OpenRow(ByVal rowIndex As Integer) As Boolean
        Dim _conn As New OleDbConnection(DSN)
        Dim _id As String = CType(Me.DgvMstCurrency.Rows(rowIndex).Cells("currency_id").Value, String)

        Me.Cursor = Cursors.WaitCursor

        RaiseEvent FormBeforeOpenRow(_id)
        Try
            _conn.Open()
            uiMstCurrency_OpenRowMaster(_id, _conn)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "MstCurrency: uiMstCurrency_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            _conn.Close()
        End Try
        RaiseEvent FormAfterOpenRow(_id)
        Me.Cursor = Cursors.Arrow
        Return True
    End Function

    ''' <summary>
    ''' The list procedure receives the whole condition as one string, with single quotes doubled.
    ''' An id of O'K becomes currency_id='O''K'.
    ''' </summary>
    Private Function uiMstCurrency_OpenRowMaster(ByVal Currency_id As String, ByVal dbConn As OleDbConnection) As Boolean
        Dim _sqlCmdSelectPK As New OleDbCommand("ms_MstCurrency_Select", dbConn)

        _sqlCmdSelectPK.Parameters.Add("@Criteria", OleDbType.VarChar)
        _sqlCmdSelectPK.Parameters("@Criteria").Value = String.Format("currency_id='{0}'", Replace(Currency_id, "'", "''"))
        _sqlCmdSelectPK.CommandType = CommandType.StoredProcedure

        Dim _daSelectPK As New OleDbDataAdapter(_sqlCmdSelectPK)

        Me.tbl_MstCurrency_Temp.Clear()
        Try
            ' Bindings are removed before the fill and recreated after it, so the controls attach
            ' to the refilled buffer and show the loaded row.
            Me.BindingStop()
            _daSelectPK.Fill(tbl_MstCurrency_Temp)
            Me.BindingStart()

        Catch ex As Exception
            ' Rethrown with the method name added; uiMstCurrency_OpenRow catches it and shows it.
            Throw New Exception("MstCurrency: uiMstCurrency_OpenRowMaster()" & vbNewLine & ex.Message)
        End Try
    End Function
#End Region

#Region "Moving Record"

    ''' <summary>
    ''' On the edit tab, unless DATA_ISLOCKED is set, the move waits for
    ''' uiMstCurrency_ConfirmSaveBeforeMove; on the list tab it proceeds at once. The move sets
    ''' CurrentCell in column 1, which also moves the list's currency manager, and RefreshPosition
    ''' then reloads the edit tab.
    ''' </summary>
    Private Function uiMstCurrency_First() As Boolean
        Dim _Message_Changed As String = "Data has been changed. " & vbNewLine & "Save data changes before move to first record ?"
        Dim _SelectedTab As Integer

        Dim SaveConfirmation As Boolean
        _SelectedTab = Me.ftabMain.SelectedIndex
        If _SelectedTab = 1 Then
            If DATA_ISLOCKED = True Then
                SaveConfirmation = True
            Else
                SaveConfirmation = uiMstCurrency_ConfirmSaveBeforeMove(_Message_Changed)
            End If
        Else
            SaveConfirmation = True
        End If

        ' The row count check avoids indexing row 0 of an empty grid.
        If SaveConfirmation = True AndAlso Me.DgvMstCurrency.Rows.Count > 0 Then
            Me.DgvMstCurrency.CurrentCell = DgvMstCurrency(1, 0)
            Call uiMstCurrency_RefreshPosition()
        End If
    End Function

    Private Function uiMstCurrency_Prev() As Boolean
        Dim _Message_Changed As String = "Data has been changed. " & vbNewLine & "Save data changes before move to previous record ?"
        Dim _SelectedTab As Integer

        Dim SaveConfirmation As Boolean
        _SelectedTab = Me.ftabMain.SelectedIndex
        If _SelectedTab = 1 Then
            If DATA_ISLOCKED = True Then
                SaveConfirmation = True
            Else
                SaveConfirmation = uiMstCurrency_ConfirmSaveBeforeMove(_Message_Changed)
            End If
        Else
            SaveConfirmation = True
        End If

        If SaveConfirmation = True AndAlso Not Me.DgvMstCurrency.CurrentCell Is Nothing Then
            ' Already on row 0, nothing moves and nothing reloads.
            If Me.DgvMstCurrency.CurrentCell.RowIndex > 0 Then
                Me.DgvMstCurrency.CurrentCell = DgvMstCurrency(1, Me.DgvMstCurrency.CurrentCell.RowIndex - 1)
                Call uiMstCurrency_RefreshPosition()
            End If
        End If

    End Function

    Private Function uiMstCurrency_Next() As Boolean
        Dim _Message_Changed As String = "Data has been changed. " & vbNewLine & "Save data changes before move to next record ?"
        Dim _SelectedTab As Integer

        Dim SaveConfirmation As Boolean
        _SelectedTab = Me.ftabMain.SelectedIndex
        If _SelectedTab = 1 Then
            If DATA_ISLOCKED = True Then
                SaveConfirmation = True
            Else
                SaveConfirmation = uiMstCurrency_ConfirmSaveBeforeMove(_Message_Changed)
            End If
        Else
            SaveConfirmation = True
        End If

        If SaveConfirmation = True AndAlso Not Me.DgvMstCurrency.CurrentCell Is Nothing Then
            ' Stops at the last row; asking to go further does nothing.
            If Me.DgvMstCurrency.CurrentCell.RowIndex < Me.DgvMstCurrency.Rows.Count - 1 Then
                Me.DgvMstCurrency.CurrentCell = DgvMstCurrency(1, Me.DgvMstCurrency.CurrentCell.RowIndex + 1)
                Call uiMstCurrency_RefreshPosition()
            End If

        End If


    End Function

    Private Function uiMstCurrency_Last() As Boolean
        Dim _Message_Changed As String = "Data has been changed. " & vbNewLine & "Save data changes before move to next record ?"
        Dim _SelectedTab As Integer

        Dim SaveConfirmation As Boolean
        _SelectedTab = Me.ftabMain.SelectedIndex
        If _SelectedTab = 1 Then
            If DATA_ISLOCKED = True Then
                SaveConfirmation = True
            Else
                SaveConfirmation = uiMstCurrency_ConfirmSaveBeforeMove(_Message_Changed)
            End If
        Else
            SaveConfirmation = True
        End If

        ' Rows.Count - 1 is the last row; with no rows the guard skips the move.
        If SaveConfirmation = True AndAlso Me.DgvMstCurrency.Rows.Count > 0 Then
            Me.DgvMstCurrency.CurrentCell = DgvMstCurrency(1, Me.DgvMstCurrency.Rows.Count - 1)
            Call uiMstCurrency_RefreshPosition()

        End If


    End Function
    ''' <summary>
    ''' Reopens the current grid row only while the edit tab is shown. Callers set CurrentCell
    ''' first, so CurrentRow is set when this runs.
    ''' </summary>
    Private Function uiMstCurrency_RefreshPosition() As Boolean
        Dim _SelectedTab As Integer
        _SelectedTab = Me.ftabMain.SelectedIndex
        If _SelectedTab = 1 Then
            uiMstCurrency_OpenRow(Me.DgvMstCurrency.CurrentRow.Index)
        End If
    End Function

    ''' <summary>
    ''' Returns True when the move may proceed. With no current cell it returns False. With no
    ''' pending changes it returns True. When changes exist, Yes saves them and allows the move only
    ''' if the save succeeded, No moves without saving, and Cancel stays put.
    ''' </summary>
    Private Function uiMstCurrency_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean
        Dim Currency_id = New Object
        Dim counter As Integer = 0
        Dim _MasterState As DataRowState
        Dim DoMoving As Boolean = False
        If Not Me.DgvMstCurrency.CurrentCell Is Nothing Then
            ' Commits edits still in the controls so GetChanges sees them, just as in
            ' uiMstCurrency_Save.
            Me.BindingContext(tbl_MstCurrency_Temp).EndCurrentEdit()
            Dim tbl_MstCurrency_Temp_Changes As DataTable = Me.tbl_MstCurrency_Temp.GetChanges
            If Not tbl_MstCurrency_Temp_Changes Is Nothing Then
                Dim _msgResult As DialogResult = MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Dim _res As FormSaveResult
                Dim _IsSaveMaster As Boolean
                Select Case _msgResult
                    Case Windows.Forms.DialogResult.Yes
                        'Save

                        RaiseEvent FormBeforeSave(Currency_id)
                        Try
                            If Not tbl_MstCurrency_Temp_Changes Is Nothing Then
                                _MasterState = tbl_MstCurrency_Temp.Rows(0).RowState
                                _IsSaveMaster = uiMstCurrency_SaveMaster(Currency_id, tbl_MstCurrency_Temp_Changes, _MasterState)
                                ' A failed save leaves DoMoving False, so the user stays on the
                                ' record whose changes were not stored.
                                If _IsSaveMaster = False Then Throw New Exception("Cannot Save Master Data")

                                Me.tbl_MstCurrency_Temp.AcceptChanges()
                            End If
                            _res = FormSaveResult.SaveSuccess
                            DoMoving = True
                            Dim _confirm_message As String = "Data Saved"
                            If SHOW_SAVE_CONFIRMATION Then
                                MessageBox.Show(_confirm_message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                        Catch ex As Exception
                            _res = FormSaveResult.SaveError
                            MessageBox.Show(ex.Message & vbNewLine & "Data Cannot Be Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try

                        RaiseEvent FormAfterSave(Currency_id, _res)
                    Case Windows.Forms.DialogResult.No
                        ' The unsaved edits stay in the buffer only until the next OpenRow clears
                        ' it.
                        DoMoving = True
                    Case Windows.Forms.DialogResult.Cancel
                        DoMoving = False
                End Select

            Else
                DoMoving = True
            End If

        End If

        Return DoMoving
    End Function

#End Region

#Region "Form Error"
    ''' <summary>
    ''' A True result makes btnSave_Click return before saving. An exception inside the Try is shown
    ''' as a warning and counts as an error.
    ''' </summary>
    Private Function uiMstCurrency_FormError() As Boolean
        Try
        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return True
        End Try
        Return False
    End Function
#End Region

#Region "Form Event"
    ''' <summary>
    ''' Layout and grid columns are set up before the grid is bound. Bindings are reset and started,
    ''' and a blank record is placed in the buffer. The toolbar starts in the list-tab state that
    ''' ftabMain_SelectedIndexChanged sets for tab 0.
    ''' </summary>
    Private Sub uiMstCurrency_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim param As New Collection()
        If Not Browser Is Nothing Then
            param = Me.GetParameterCollection(Parameter)
        End If

        Call Me.InitLayoutUI()
        Me.DgvMstCurrency.DataSource = tbl_MstCurrency
        Me.BindingStop()
        Me.BindingStart()
        Call uiMstCurrency_NewData()

        Me.tbtnSave.Enabled = False
        Me.tbtnDel.Enabled = False
        Me.tbtnLoad.Enabled = True
        Me.tbtnQuery.Enabled = True

    End Sub

#End Region

#Region "Form Event Listener"
    ''' <summary>
    ''' After a successful save the id can no longer be changed, and the rate is shown again in
    ''' #,##0.00 form, so 1234.5 reads 1,234.50. CType throws if the text is not a number.
    ''' </summary>
    Private Sub uiMstCurrency_FormAfterSave(ByRef id As Object, ByVal result As uiBase.FormSaveResult) Handles Me.FormAfterSave
        If result = FormSaveResult.SaveSuccess Then
            Me.obj_Currency_id.ReadOnly = True
            Me.obj_Currency_id.BackColor = Color.PaleGreen
            Me.obj_Currency_defaultrate.Text = String.Format("{0:#,##0.00}", CType(Me.obj_Currency_defaultrate.Text, Decimal))

        End If
    End Sub

    ''' <summary>
    ''' A new record needs its key typed in, so the id box is unlocked and marked coral before the
    ''' buffer is cleared.
    ''' </summary>
    Private Sub uiMstCurrency_FormBeforeNew() Handles Me.FormBeforeNew
        Me.obj_Currency_id.ReadOnly = False
        Me.obj_Currency_id.BackColor = Color.LightCoral

    End Sub

    Private Sub uiMstCurrency_FormBeforeOpenRow(ByRef id As Object) Handles Me.FormBeforeOpenRow

    End Sub

    ''' <summary>
    ''' An opened record's id is locked and marked green. This runs after the fill, so it sets the
    ''' color after any TextChanged coloring caused by the binding.
    ''' </summary>
    Private Sub uiMstCurrency_FormAfterOpenRow(ByRef id As Object) Handles Me.FormAfterOpenRow
        Me.obj_Currency_id.ReadOnly = True
        Me.obj_Currency_id.BackColor = Color.PaleGreen


    End Sub
#End Region

#Region "Control Event"
    ''' <summary>
    ''' Tab 0 enables load and query for the list; tab 1 enables save and delete for the record.
    ''' Entering tab 1 opens the grid's current row, or starts a new record when the grid has none.
    ''' </summary>
    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged
        Select Case Me.ftabMain.SelectedIndex

            Case 0
                Me.tbtnSave.Enabled = False
                Me.tbtnDel.Enabled = False
                Me.tbtnLoad.Enabled = True
                Me.tbtnQuery.Enabled = True
                Me.ftabMain.TabPages(0).BackColor = Color.White
                Me.ftabMain.TabPages(1).BackColor = Color.Gainsboro

            Case 1
                Me.tbtnSave.Enabled = True
                Me.tbtnDel.Enabled = True
                Me.tbtnLoad.Enabled = False
                Me.tbtnQuery.Enabled = False
                Me.ftabMain.TabPages(0).BackColor = Color.Gainsboro
                Me.ftabMain.TabPages(1).BackColor = Color.White
                If Not DgvMstCurrency.CurrentRow Is Nothing Then
                    uiMstCurrency_OpenRow(Me.DgvMstCurrency.CurrentRow.Index)
                Else
                    uiMstCurrency_NewData()
                End If

        End Select

    End Sub

    Private Sub DgvMstCurrency_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstCurrency.CellDoubleClick
        Dim _ColmIdx As Integer = e.ColumnIndex
        Dim _RowIdx As Integer = e.RowIndex
        ' Header cells report index -1, so only double-clicks on data cells switch to the edit
        ' tab, and the tab change opens the row.
        If _ColmIdx < 0 Or _RowIdx < 0 Then
            'NOTHING
        Else 'JIKA CLICK BUKAN HEADER
            If Not Me.DgvMstCurrency.CurrentRow Is Nothing Then
                Me.ftabMain.SelectedIndex = 1

            End If
        End If
    End Sub

    Private Sub obj_Currency_id_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Currency_id.TextChanged
        Dim txt As TextBox = CType(sender, TextBox)
        ' Ids shorter than 7 characters show coral and longer ones green. For example, "USD" (3
        ' characters) turns coral. Later color settings by the event handlers above override this.
        If txt.Text.Length < 7 Then
            txt.BackColor = Color.LightCoral
        Else
            txt.BackColor = Color.PaleGreen
        End If
    End Sub


    ''' <summary>
    ''' Reformats the rate once the box validates, so 1234.5 becomes 1,234.50. Text that is not a
    ''' number makes CType throw.
    ''' </summary>
    Private Sub obj_Currency_defaultrate_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Currency_defaultrate.Validated
        Me.obj_Currency_defaultrate.Text = String.Format("{0:#,##0.00}", CType(Me.obj_Currency_defaultrate.Text, Decimal))
    End Sub
#End Region


End Class
