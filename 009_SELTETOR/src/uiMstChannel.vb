' Maintains a list of channels in a two-tab form. Tab 0 shows a grid bound to tbl_MstChannel,
' which is filled by the ms_MstChannel_Select stored procedure. Tab 1 binds text and checkbox
' controls to tbl_MstChannel_Temp, which holds the one row being edited. The toolbar overrides
' inherited from uiBase call the uiMstChannel_ routines. Opening a row reloads the temp table from
' the database by channel_id. Saving sends the temp table's changes through the insert or update
' procedure and merges the saved row back into the grid table. Deleting runs a delete procedure
' and then opens a neighbouring row. Moving between records changes the grid's current cell, and
' on tab 1 it first offers to save pending edits unless DATA_ISLOCKED is set.
Option Explicit On
Imports System.ComponentModel
Imports System.Data.OleDb
Public Class uiMstChannel
    Inherits uiBase
#Region "Data Member"
    ''' <summary>
    ''' Caption for the form's save, delete and error message boxes.
    ''' </summary>
    Const mUiName As String = "MstChannel"
    ''' <summary>
    ''' Because this is True, a notice appears after every successful save and after a save that
    ''' finds nothing to send.
    ''' </summary>
    Const SHOW_SAVE_CONFIRMATION As Boolean = True

    Private objFormError As New ErrorProvider
        ' Master
    Private tbl_MstChannel As DataTable = clsDataset.CreateTblMstChannel()
        ' Master Temporary (for saving the data)
    Private tbl_MstChannel_Temp As DataTable = clsDataset.CreateTblMstChannel()
    ''' <summary>
    ''' Follows the visibility of the search panel; btnQuery_Click sets it True when the panel is
    ''' shown and False when it is hidden.
    ''' </summary>
    Private FILTER_QUERY_MODE As Boolean
    ''' <summary>
    ''' When True, record navigation on tab 1 moves straight away without checking for unsaved
    ''' edits.
    ''' </summary>
    Private DATA_ISLOCKED As Boolean
#End Region
#Region "Form Event Data Member"
    ''' <summary>
    ''' Raised around opening a row. The id is passed ByRef, so during FormBeforeOpenRow a handler
    ''' can replace the channel_id before uiMstChannel_OpenRowMaster uses it to load the row.
    ''' </summary>
    Private Event FormBeforeOpenRow(ByRef id As Object)
    Private Event FormAfterOpenRow(ByRef id As Object)
    '
    Private Event FormBeforeSave(ByRef id As Object)
    ''' <summary>
    ''' The save routines raise this after every attempt. result is SaveSuccess, SaveError or
    ''' Nochanges, and id holds the saved channel_id only after a successful write.
    ''' </summary>
    Private Event FormAfterSave(ByRef id As Object, ByVal result As uiBase.FormSaveResult)
    '
    Private Event FormBeforeNew()
    '
    Private Event FormBeforeDelete(ByRef id As Object)
    Private Event FormAfterDelete(ByRef id As Object)
#End Region

#Region "Form BASE Data Member & Events Member (Two Way Event)"
    ''' <summary>
    ''' Each click flips the search panel. The toolbar button's check state and FILTER_QUERY_MODE
    ''' are kept in step with the panel before the base handler runs.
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
    ''' Selecting tab 1 fires ftabMain_SelectedIndexChanged, which opens the current grid row.
    ''' uiMstChannel_NewData then clears that and starts a blank row, so the blank row is what ends
    ''' up shown.
    ''' </summary>
    Public Overrides Function btnNew_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        If ftabMain.SelectedIndex = 0 Then
            ftabMain.SelectedIndex = 1
        End If
        uiMstChannel_NewData()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNew_Click()
    End Function
    ''' <summary>
    ''' The grid columns are rebuilt after the fill. FormatDgvMstChannel clears the columns first,
    ''' so repeated loads never stack duplicate columns.
    ''' </summary>
    Public Overrides Function btnLoad_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstChannel_Retrieve()
        Me.Cursor = Cursors.Arrow
        FormatDgvMstChannel(DgvMstChannel)
        Return MyBase.btnLoad_Click()
    End Function
    ''' <summary>
    ''' If the validation check reports an error, the method returns True at once: nothing is saved
    ''' and the base handler is skipped.
    ''' </summary>
    Public Overrides Function btnSave_Click() As Boolean
        If uiMstChannel_FormError() Then
            Return True
        End If
        Me.Cursor = Cursors.WaitCursor
        uiMstChannel_Save()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnSave_Click()
    End Function
    Public Overrides Function btnPrint_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstChannel_Print()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrint_Click()
    End Function
    ''' <summary>
    ''' The deletion itself only happens when uiMstChannel_Delete gets a confirmed Yes for a row
    ''' that is already stored.
    ''' </summary>
    Public Overrides Function btnDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstChannel_Delete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnDel_Click()
    End Function
    ''' <summary>
    ''' The four navigation handlers share one pattern: show a wait cursor, move the grid selection,
    ''' then call the matching base method.
    ''' </summary>
    Public Overrides Function btnFirst_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstChannel_First()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function
    Public Overrides Function btnPrev_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstChannel_Prev()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrev_Click()
    End Function
    Public Overrides Function btnNext_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstChannel_Next()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNext_Click()
    End Function
    Public Overrides Function btnLast_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstChannel_Last()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLast_Click()
    End Function
#End Region
#Region "data member"
#End Region
#Region "method & function"
    ''' <summary>
    ''' Builds five columns, each tied to a table column through DataPropertyName. Their order
    ''' matters: index 1 is channel_name, the cell the navigation routines select to change the
    ''' current row.
    ''' </summary>
    Private Function FormatDgvMstChannel(ByRef objDgv As DataGridView) As Boolean
        ' Config Colum Type Textbox
        Dim col_channel_id As New DataGridViewTextBoxColumn
        With col_channel_id
            .Name = "channel_id"
            .HeaderText = "ID"
            .DataPropertyName = "channel_id" 'nama kolom dataset
            .Width = 100
            .Visible = True
            .ReadOnly = False
        End With
        Dim col_channel_name As New DataGridViewTextBoxColumn
        With col_channel_name
            .Name = "channel_name"
            .HeaderText = "Nama"
            .DataPropertyName = "channel_name" 'nama kolom dataset
            .Width = 100
            .Visible = True
            .ReadOnly = False
        End With
        Dim col_channel_number As New DataGridViewTextBoxColumn
        With col_channel_number
            .Name = "channel_number"
            .HeaderText = "Angka Channel"
            .DataPropertyName = "channel_number" 'nama kolom dataset
            .Width = 100
            .Visible = True
            .ReadOnly = False
        End With
        Dim col_channel_namereport As New DataGridViewTextBoxColumn
        With col_channel_namereport
            .Name = "channel_namereport"
            .HeaderText = "Nama di Laporan"
            .DataPropertyName = "channel_namereport" 'nama kolom dataset
            .Width = 100
            .Visible = True
            .ReadOnly = False
        End With
        'Config Colum Type Checkbox
        Dim col_channel_isdisabled As New DataGridViewCheckBoxColumn
        With col_channel_isdisabled
            .Name = "channel_isdisabled"
            .HeaderText = "Disabled"
            .DataPropertyName = "channel_isdisabled"
            .Width = 100
            .Visible = True
            .ReadOnly = False 'Mencentang di ijinkan jika grid editable
        End With
        ' The existing columns are cleared first, so calling this both from InitLayoutUI and after
        ' each load leaves exactly five columns.
        objDgv.Columns.Clear()
        objDgv.Columns.AddRange(New DataGridViewColumn() { _
            col_channel_id, _
            col_channel_name, _
            col_channel_number, _
            col_channel_namereport, _
            col_channel_isdisabled _
            })
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False
        ' The grid-wide ReadOnly setting overrides the per-column ReadOnly = False. Nothing can be
        ' edited in the grid, including the checkbox; editing happens only through the bound
        ' controls on tab 1.
        objDgv.ReadOnly = True
        'Posisi dipilih berdasarkan baris
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
    End Function
    ''' <summary>
    ''' Sets the layout once when the form loads. The search panel starts hidden and only
    ''' btnQuery_Click makes it visible.
    ''' </summary>
    Private Function InitLayoutUI() As Boolean
        ' AnchorStyles values are separate bits (Top 1, Bottom 2, Left 4, Right 8). Adding the
        ' four gives 15, the same as combining them with Or, so the tab control stretches with the
        ' form on every side.
        ftabMain.Anchor = AnchorStyles.Bottom
        ftabMain.Anchor += AnchorStyles.Top
        ftabMain.Anchor += AnchorStyles.Right
        ftabMain.Anchor += AnchorStyles.Left
        ftabMain.TabPages(1).BackColor = Color.Gainsboro
        PnlDfSearch.Dock = DockStyle.Top
        PnlDfSearch.Visible = False
        PnlDfMain.Dock = DockStyle.Fill
        DgvMstChannel.Dock = DockStyle.Fill
        FormatDgvMstChannel(DgvMstChannel)
    End Function
    ''' <summary>
    ''' Must run before BindingStart whenever bindings might already exist, because adding a second
    ''' binding to the same control property throws an exception.
    ''' </summary>
    Private Function BindingStop() As Boolean
        obj_Channel_id.DataBindings.Clear()
        obj_Channel_name.DataBindings.Clear()
        obj_Channel_number.DataBindings.Clear()
        obj_Channel_namereport.DataBindings.Clear()
        obj_Channel_isdisabled.DataBindings.Clear()
        Return True
    End Function
    ''' <summary>
    ''' Binds through the form's BindingContext for tbl_MstChannel_Temp, so the controls always show
    ''' that table's current row. The checkbox binds to Checked; the other controls bind to Text.
    ''' </summary>
    Private Function BindingStart() As Boolean
        obj_Channel_id.DataBindings.Add(New Binding("Text", tbl_MstChannel_Temp, "channel_id"))
        obj_Channel_name.DataBindings.Add(New Binding("Text", tbl_MstChannel_Temp, "channel_name"))
        obj_Channel_number.DataBindings.Add(New Binding("Text", tbl_MstChannel_Temp, "channel_number"))
        obj_Channel_namereport.DataBindings.Add(New Binding("Text", tbl_MstChannel_Temp, "channel_namereport"))
        obj_Channel_isdisabled.DataBindings.Add(New Binding("Checked", tbl_MstChannel_Temp, "channel_isdisabled"))
        Return True
    End Function
    ''' <summary>
    ''' Empties the temp table and commits any pending edit so the currency manager has nothing left
    ''' to apply. AddNew then appends a blank row that the bound controls show. Once the edit ends,
    ''' that row's state is Added, which uiMstChannel_Save later sends to the insert procedure.
    ''' </summary>
    Private Function uiMstChannel_NewData() As Boolean
        RaiseEvent FormBeforeNew()
        tbl_MstChannel_Temp.Clear()
        Me.BindingContext(tbl_MstChannel_Temp).EndCurrentEdit() 'End fisik Editing
        Try
            Me.BindingContext(tbl_MstChannel_Temp).AddNew() 'Tambah baris baru
        Catch ex As Exception
            ' Only the exception's Source is shown here, not its message.
            MessageBox.Show(ex.Source)
        End Try
    End Function
    ''' <summary>
    ''' Calls the same stored procedure that uiMstChannel_OpenRowMaster uses. Here the criteria is
    ''' an empty string, whereas opening a row passes a channel_id filter.
    ''' </summary>
    Private Function uiMstChannel_Retrieve() As Boolean
        Dim criteria As String = "" ' via SP
        ' Clearing first keeps repeated loads from piling up rows.
        tbl_MstChannel.Clear()

        Try
            DataFill(tbl_MstChannel, "ms_MstChannel_Select", criteria, "")

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Collects the pending changes from the temp table, writes them through
    ''' uiMstChannel_SaveMaster, and reports the outcome in a message and in FormAfterSave. The
    ''' opening EndCurrentEdit pushes the value still being typed into the row; without it,
    ''' GetChanges would miss that last edit.
    ''' </summary>
    Private Function uiMstChannel_Save() As Boolean
        Dim ID As Object = New Object
        Dim n As Integer = 0

        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeSave(ID)
        Me.BindingContext(tbl_MstChannel_Temp).EndCurrentEdit() 'End fisik Editing
            'Mendapatkan data yang berubah lalu dicopy
        Dim tbl_MstChannel_Temp_Changes As DataTable = tbl_MstChannel_Temp.GetChanges
            Dim result As FormSaveResult ' Save Result Detection
        ' GetChanges returns Nothing when the temp table has no Added, Modified or Deleted rows;
        ' that case is reported as Nochanges. The row state and ID are read from row 0 before
        ' saving, because uiMstChannel_SaveMaster clears and refills the temp table.
        If Not tbl_MstChannel_Temp_Changes Is Nothing Then
            Try
                ' Get State Data
                Dim TblState As DataRowState = tbl_MstChannel_Temp.Rows(0).RowState
                ' Get ID
                ID = tbl_MstChannel_Temp.Rows(0).Item("channel_id")
                    'Save master data
                If Not tbl_MstChannel_Temp_Changes Is Nothing Then
                    ' A False return is turned into an exception so the Catch below reports
                    ' SaveError.
                    If Not uiMstChannel_SaveMaster(ID, tbl_MstChannel_Temp_Changes, TblState) Then _
                    Throw New Exception("Error: Saving Master Data at Me.uiMstChannel_SaveMaster(tbl_MstChannel_Temp_Changes)")
                    ' Marks the merged rows Unchanged, so the next save or navigation check finds
                    ' no changes.
                    tbl_MstChannel_Temp.AcceptChanges()
                End If

                result = FormSaveResult.SaveSuccess
                If SHOW_SAVE_CONFIRMATION = True Then
                    MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Catch ex As Exception
                result = FormSaveResult.SaveError
                MessageBox.Show("Data Cannot Be Saved" & ControlChars.NewLine & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            result = FormSaveResult.Nochanges
            If SHOW_SAVE_CONFIRMATION = True Then
                MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If

        RaiseEvent FormAfterSave(ID, result)
        Me.Cursor = Cursors.Arrow
    End Function
    ''' <summary>
    ''' Builds insert and update stored-procedure commands whose parameters take their values from
    ''' the same-named columns of each row. adapter.Update runs the insert command for Added rows
    ''' and the update command for Modified rows. After a successful write it returns the channel_id
    ''' through the ByRef argument, reloads the temp table and brings the grid table up to date. It
    ''' returns False after showing an error, and the Finally block always closes the connection.
    ''' </summary>
    Private Function uiMstChannel_SaveMaster(ByRef channel_id As Object, ByVal objTbl As DataTable, ByVal MasterDataState As DataRowState) As Boolean
        Dim i As Integer
        'create a connection
        Dim conn As New OleDbConnection(DSN)

        'create a command to insert a channel
        Dim InsertCommand As New OleDbCommand("ms_MstChannel_Insert", conn)
        InsertCommand.CommandType = CommandType.StoredProcedure

        ' Parameter sizes: channel_id up to 20 characters, channel_name and channel_namereport up
        ' to 100, channel_number up to 2, and channel_isdisabled a boolean.
        InsertCommand.Parameters.Add(New OleDbParameter("@channel_id", OleDbType.VarWChar, 20, "channel_id"))
        InsertCommand.Parameters.Add(New OleDbParameter("@channel_name", OleDbType.VarWChar, 100, "channel_name"))
        InsertCommand.Parameters.Add(New OleDbParameter("@channel_number", OleDbType.VarWChar, 2, "channel_number"))
        InsertCommand.Parameters.Add(New OleDbParameter("@channel_namereport", OleDbType.VarWChar, 100, "channel_namereport"))
        InsertCommand.Parameters.Add(New OleDbParameter("@channel_isdisabled", OleDbType.Boolean, 1, "channel_isdisabled"))

        'create a command to update a channel
        Dim UpdateCommand As New OleDbCommand("ms_MstChannel_Update", conn)
        UpdateCommand.CommandType = CommandType.StoredProcedure

        UpdateCommand.Parameters.Add(New OleDbParameter("@channel_id", OleDbType.VarWChar, 20, "channel_id"))
        UpdateCommand.Parameters.Add(New OleDbParameter("@channel_name", OleDbType.VarWChar, 100, "channel_name"))
        UpdateCommand.Parameters.Add(New OleDbParameter("@channel_number", OleDbType.VarWChar, 2, "channel_number"))
        UpdateCommand.Parameters.Add(New OleDbParameter("@channel_namereport", OleDbType.VarWChar, 100, "channel_namereport"))
        UpdateCommand.Parameters.Add(New OleDbParameter("@channel_isdisabled", OleDbType.Boolean, 1, "channel_isdisabled"))

        'create and initialize a data adapter
        Dim adapter As New OleDbDataAdapter
        adapter.UpdateCommand = UpdateCommand
        adapter.InsertCommand = InsertCommand
        'update the database
        Try
            'open the connection
            conn.Open()
            'Update the database
            adapter.Update(objTbl)
            ' The id comes from the first row of the changes table, the row just written.
            channel_id = objTbl.Rows(0).Item("channel_id")
            'move the saved rows back into the temporary table
            tbl_MstChannel_Temp.Clear()
            ' The temp table is refilled from the changes table, so the bound controls show
            ' exactly what was sent.
            tbl_MstChannel_Temp.Merge(objTbl)
        Catch ex As OleDbException
            MessageBox.Show(ex.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return False
        Finally
            'close the connection
            conn.Close()
        End Try

        ' The grid table is only touched after the database write has succeeded. For a new row,
        ' the merge adds it. For an edited row, the row at the grid table's current position is
        ' removed first, so the merge leaves a single copy. Any other row state leaves the grid
        ' table unchanged.
        If MasterDataState = DataRowState.Added Then
            tbl_MstChannel.Merge(objTbl)
        ElseIf MasterDataState = DataRowState.Modified Then
            i = Me.BindingContext(tbl_MstChannel).Position
            tbl_MstChannel.Rows.Remove(tbl_MstChannel.DefaultView(i).Row)
            tbl_MstChannel.Merge(objTbl)
        End If
        ' Setting the position to the row count goes one past the last index; the currency manager
        ' limits it to the last row, where an appended row sits.
        Me.BindingContext(tbl_MstChannel).Position = Me.BindingContext(tbl_MstChannel).Count

        Return True
    End Function
    Private Function uiMstChannel_Print() As Boolean

    End Function
    ''' <summary>
    ''' Deletes only when the grid has a current row and the temp table holds a stored row. An empty
    ''' table or an unsaved Added row is skipped. In those cases both delete events are still
    ''' raised, but no dialog is shown.
    ''' </summary>
    Private Function uiMstChannel_Delete() As Boolean
        ' Init
        Dim IDNo As String = ""
        Dim ID As Object = New Object
        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeDelete(ID)
        Me.Cursor = Cursors.WaitCursor
        If Not DgvMstChannel.CurrentRow Is Nothing AndAlso Not (tbl_MstChannel_Temp.Rows.Count = 0 OrElse tbl_MstChannel_Temp.Rows(0).RowState = DataRowState.Added) Then
            IDNo = MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If IDNo = vbYes Then
                ' The row removed is the grid's current row, which on tab 1 is the row last opened
                ' into the detail view.
                uiMstChannel_DeleteRow(DgvMstChannel.CurrentRow.Index)
            End If
        End If
        RaiseEvent FormAfterDelete(ID)
        Me.Cursor = Cursors.Arrow
    End Function
    ''' <summary>
    ''' Deletes the row whose channel_id sits in the grid at rowIndex, then picks which row the
    ''' detail view shows next. If the database call fails, the error is shown and the local tables
    ''' stay as they were.
    ''' </summary>
    Private Function uiMstChannel_DeleteRow(ByVal rowIndex As Integer) As Boolean
        'create a connection
        Dim conn As New OleDbConnection(DSN)

        Dim channel_id As String = DgvMstChannel.Rows(rowIndex).Cells("channel_id").Value

        'create a command to delete a channel
        Dim DeleteCommand As New OleDbCommand("ms_MstChannel_Delete", conn)
        DeleteCommand.CommandType = CommandType.StoredProcedure
        DeleteCommand.Parameters.Add(New OleDbParameter("@channel_id", OleDbType.VarWChar, 20))
        DeleteCommand.Parameters("@channel_id").Value = channel_id
        
        ' Only @channel_id carries a value; the other four parameters are sent as DBNull.
        DeleteCommand.Parameters.Add(New OleDbParameter("@channel_name", OleDbType.VarWChar, 100))
        DeleteCommand.Parameters("@channel_name").Value = DBNull.Value
        DeleteCommand.Parameters.Add(New OleDbParameter("@channel_number", OleDbType.VarWChar, 2))
        DeleteCommand.Parameters("@channel_number").Value = DBNull.Value
        DeleteCommand.Parameters.Add(New OleDbParameter("@channel_namereport", OleDbType.VarWChar, 100))
        DeleteCommand.Parameters("@channel_namereport").Value = DBNull.Value
        DeleteCommand.Parameters.Add(New OleDbParameter("@channel_isdisabled", OleDbType.Boolean, 1))
        DeleteCommand.Parameters("@channel_isdisabled").Value = DBNull.Value
        Dim i As Integer
        Try
            ' open the connection
            conn.Open()

            'Delete the rows
            DeleteCommand.ExecuteNonQuery()

            'if there is at least one row in the collection the current rowIndex can be deleted
            If DgvMstChannel.Rows.Count > 1 Then
                If rowIndex = 0 Then
                    i = rowIndex + 1
                    uiMstChannel_OpenRow(i)
                    tbl_MstChannel.Rows.Remove(tbl_MstChannel.DefaultView(rowIndex).Row)
                ElseIf rowIndex = DgvMstChannel.Rows.Count - 1 Then
                    i = rowIndex - 1
                    uiMstChannel_OpenRow(i)
                    tbl_MstChannel.Rows.Remove(tbl_MstChannel.DefaultView(rowIndex).Row)
                Else
                    tbl_MstChannel.Rows.Remove(tbl_MstChannel.DefaultView(rowIndex).Row)
                    uiMstChannel_OpenRow(rowIndex)
                End If
            Else
                ' When this was the only row, nothing is left to open, so the detail table is
                ' emptied.
                tbl_MstChannel_Temp.Clear()
                tbl_MstChannel.Rows.Remove(tbl_MstChannel.DefaultView(rowIndex).Row)
            End If

        Catch ex As OleDbException
            MessageBox.Show(ex.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            'close the connection
            conn.Close()
        End Try
    End Function
    ''' <summary>
    ''' Reads the channel_id from the grid cell at rowIndex and loads that row into the temp table
    ''' over a connection opened here. A load error is shown in a message box instead of being
    ''' passed on. Both open-row events are always raised, and the function always returns True.
    ''' </summary>
    Private Function uiMstChannel_OpenRow(ByVal rowIndex As Integer) As Boolean
        Dim conn As New OleDbConnection(DSN)
        Dim channel_id As String = DgvMstChannel.Rows(rowIndex).Cells("channel_id").Value ' Get value data grid

        Me.Cursor = Cursors.WaitCursor
        ' before open row
        ' Raising Event FormBeforeOpenRow
        RaiseEvent FormBeforeOpenRow(channel_id)
        Try
            conn.Open()
            'Opening master row
            uiMstChannel_OpenRowMaster(channel_id, conn)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "MstChannel: uiMstChannel_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            conn.Close()
        End Try
        'raising event FormAfterOpenRow
        ' after open row
        RaiseEvent FormAfterOpenRow(channel_id)
        Me.Cursor = Cursors.Arrow
        Return True

    End Function
    Private Function uiMstChannel_OpenRowMaster(ByVal channel_id As String, ByVal dbConn As OleDbConnection) As Boolean
        Dim cmd As New OleDbCommand("ms_MstChannel_Select", dbConn)
        cmd.Parameters.Add("@Criteria", OleDbType.VarChar)
        cmd.Parameters("@Criteria").Value = String.Format("channel_id='{0}'", Replace(channel_id, "'", "''"))
        cmd.CommandType = CommandType.StoredProcedure

        Dim adp As New OleDbDataAdapter(cmd)
        tbl_MstChannel_Temp.Clear()
        Try
            ' The bindings are removed before the fill and added again after it, so the controls
            ' attach to the freshly loaded row.
            BindingStop()
            adp.Fill(tbl_MstChannel_Temp)
            BindingStart()
        Catch ex As Exception
            ' The wrapped message names this method, so the error box in uiMstChannel_OpenRow
            ' shows where the load failed.
            Throw New Exception("MstChannel: uiMstChannel_OpenRowMaster()" & ControlChars.NewLine & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' On tab 1 a move needs uiMstChannel_ConfirmSaveBeforeMove to return True, unless
    ''' DATA_ISLOCKED is set; on the grid tab the move is always allowed. Selecting a cell in row 0
    ''' changes the current row, and uiMstChannel_RefreshPosition then reloads the detail view.
    ''' </summary>
    Private Function uiMstChannel_First() As Boolean
        Dim msg As String = "Data has been changed. " & ControlChars.NewLine & "Save data changes before move to first record ?"
        Dim doMove As Boolean

        Select Case ftabMain.SelectedIndex
            Case 1 : If DATA_ISLOCKED = True Then doMove = True Else doMove = uiMstChannel_ConfirmSaveBeforeMove(msg)
        Case Else
                doMove = True
        End Select

        If doMove AndAlso DgvMstChannel.Rows.Count > 0 Then
            DgvMstChannel.CurrentCell = DgvMstChannel.Item(1, 0)
            uiMstChannel_RefreshPosition()
        End If
    End Function
    ''' <summary>
    ''' The move is skipped when the current row is already row 0 or there is no current cell.
    ''' </summary>
    Private Function uiMstChannel_Prev() As Boolean
        Dim msg As String = "Data has been changed. " & ControlChars.NewLine & "Save data changes before move to previous record ?"
        Dim doMove As Boolean
        
        Select Case ftabMain.SelectedIndex
            Case 1
                If DATA_ISLOCKED = True Then doMove = True Else doMove = uiMstChannel_ConfirmSaveBeforeMove(msg)
            Case Else
                doMove = True
        End Select

        'change the datagridview selection to move to the previous row
        If doMove AndAlso DgvMstChannel.CurrentCell IsNot Nothing Then
            If DgvMstChannel.CurrentCell.RowIndex > 0 Then
                DgvMstChannel.CurrentCell = DgvMstChannel.Item(1, DgvMstChannel.CurrentCell.RowIndex - 1)
                uiMstChannel_RefreshPosition()
            End If
        End If
    End Function
    ''' <summary>
    ''' The move is skipped when the current row is already the last one, for example index 4 of 5
    ''' rows.
    ''' </summary>
    Private Function uiMstChannel_Next() As Boolean
        Dim msg As String = "Data has been changed. " & ControlChars.NewLine & "Save data changes before move to next record ?"
        Dim doMove As Boolean

      Select Case ftabMain.SelectedIndex
            Case 1
                If DATA_ISLOCKED = True Then doMove = True Else doMove = uiMstChannel_ConfirmSaveBeforeMove(msg)
            Case Else
                doMove = True
        End Select

        If doMove AndAlso DgvMstChannel.CurrentCell IsNot Nothing Then
            If DgvMstChannel.CurrentCell.RowIndex < DgvMstChannel.Rows.Count - 1 Then
                DgvMstChannel.CurrentCell = DgvMstChannel.Item(1, DgvMstChannel.CurrentCell.RowIndex + 1)
                uiMstChannel_RefreshPosition()
            End If
        End If
    End Function
    ''' <summary>
    ''' Jumps to row Count - 1 whenever the grid has at least one row and the move is allowed.
    ''' </summary>
    Private Function uiMstChannel_Last() As Boolean
        Dim msg As String = "Data has been changed. " & ControlChars.NewLine & "Save data changes before move to next record ?"
        Dim doMove As Boolean

        Select Case ftabMain.SelectedIndex
            Case 1
                If DATA_ISLOCKED = True Then doMove = True Else doMove = uiMstChannel_ConfirmSaveBeforeMove(msg)
            Case Else
                doMove = True
        End Select

        If doMove AndAlso DgvMstChannel.Rows.Count > 0 Then
            DgvMstChannel.CurrentCell = DgvMstChannel.Item(1, DgvMstChannel.Rows.Count - 1)
            uiMstChannel_RefreshPosition()
        End If
    End Function
    ''' <summary>
    ''' Reloads the detail view only on tab 1. On tab 0 the new grid selection alone is the visible
    ''' result. The callers check that rows exist, so CurrentRow is set when this runs.
    ''' </summary>
    Private Function uiMstChannel_RefreshPosition() As Boolean
        Select Case ftabMain.SelectedIndex
            Case 1
                uiMstChannel_OpenRow(DgvMstChannel.CurrentRow.Index)
        End Select
    End Function
    ''' <summary>
    ''' Returns True when the move may go ahead. It returns False when there is no current cell,
    ''' when the user picks Cancel, or when a Yes save fails. It returns True when there are no
    ''' pending changes, when the user picks No, or after a successful save. After No, the unsaved
    ''' edits stay in the temp table until the next row is opened, which clears them.
    ''' </summary>
    Private Function uiMstChannel_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean
        Dim ID As Object = New Object()
        Dim n As Integer = 0
        Dim State As DataRowState
        Dim ReturnVal As Boolean = False
        If Not DgvMstChannel.CurrentCell Is Nothing Then
            Me.BindingContext(tbl_MstChannel_Temp).EndCurrentEdit() 'End fisik Editing
            Dim tbl_MstChannel_Temp_Changes As DataTable = tbl_MstChannel_Temp.GetChanges
            If Not tbl_MstChannel_Temp_Changes Is Nothing Then
                Dim Confirm As DialogResult = MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Select Case Confirm
                    Case Windows.Forms.DialogResult.Yes
                        Dim result As FormSaveResult 'Save Result Detection
                        RaiseEvent FormBeforeSave(ID)
                        Try
                            If Not tbl_MstChannel_Temp_Changes Is Nothing Then
                                ' The row state is read before saving because
                                ' uiMstChannel_SaveMaster replaces the temp table's rows.
                                State = tbl_MstChannel_Temp.Rows(0).RowState
                                If Not uiMstChannel_SaveMaster(ID, tbl_MstChannel_Temp_Changes, State) Then _
                                Throw New Exception("Cannot Save Master Data")
                                tbl_MstChannel_Temp.AcceptChanges()
                            End If
                            result = FormSaveResult.SaveSuccess
                            ReturnVal = True

                            If SHOW_SAVE_CONFIRMATION = True Then
                                MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                        Catch ex As Exception
                            result = FormSaveResult.SaveError
                            MessageBox.Show(ex.Message & ControlChars.NewLine & "Data Cannot Be Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try
                        RaiseEvent FormAfterSave(ID, result)

                    Case Windows.Forms.DialogResult.No
                        ReturnVal = True

                    Case Windows.Forms.DialogResult.Cancel
                        ReturnVal = False

                End Select
            Else
                ReturnVal = True
            End If
        End If
        Return ReturnVal
    End Function
    Private Function uiMstChannel_FormError() As Boolean
        Try

        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return True
        End Try
        Return False
    End Function
#End Region
#Region "Form Handler"
    ''' <summary>
    ''' Sets up the layout, attaches the grid to tbl_MstChannel, and binds the detail controls to
    ''' the temp table. BindingStop runs before BindingStart, so no control ends up bound twice. A
    ''' blank row is prepared, and the toolbar is set for the grid tab the form opens on.
    ''' </summary>
    Private Sub uiMstChannel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim prm As New Collection
        If Not Browser Is Nothing Then
            prm = GetParameterCollection(Parameter)
        End If
        Call InitLayoutUI()
        'DataGridView Control Binding
        DgvMstChannel.DataSource = tbl_MstChannel
        'to Prevent duplicate data binding, End Binding
        Call BindingStop()
        Call BindingStart()
        uiMstChannel_NewData()
        tbtnSave.Enabled = False    ' Mengatur toolbar save button sehingga tidak dapat diklik
        tbtnDel.Enabled = False ' Mengatur toolbar delete button sehingga tidak dapat diklik
        tbtnLoad.Enabled = True
        tbtnQuery.Enabled = True
    End Sub
    ''' <summary>
    ''' Enables Save and Delete only on the detail tab, and Load and Query only on the grid tab. The
    ''' active tab page is shown in white and the other in grey.
    ''' </summary>
    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged
        Select Case ftabMain.SelectedIndex
            Case 0
                tbtnSave.Enabled = False
                tbtnDel.Enabled = False
                tbtnLoad.Enabled = True
                tbtnQuery.Enabled = True

                ftabMain.TabPages(0).BackColor = Color.White
                ftabMain.TabPages(1).BackColor = Color.Gainsboro
            Case 1
                tbtnSave.Enabled = True
                tbtnDel.Enabled = True  ' Mengatur toolbar delete button sehingga bisa diklik
                tbtnLoad.Enabled = False
                tbtnQuery.Enabled = False

                ftabMain.TabPages(0).BackColor = Color.Gainsboro
                ftabMain.TabPages(1).BackColor = Color.White

                ' Entering tab 1 loads the grid's current row, or starts a blank row when the grid
                ' has none.
                If Not DgvMstChannel.CurrentRow Is Nothing Then
                    uiMstChannel_OpenRow(DgvMstChannel.CurrentRow.Index)
                Else
                    uiMstChannel_NewData()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Header clicks report an index of -1 and are ignored. Double-clicking a data cell selects tab
    ''' 1, and the tab change handler then opens the clicked row.
    ''' </summary>
    Private Sub DgvMstChannel_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstChannel.CellDoubleClick
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then
            Exit Sub
        End If
        If Not DgvMstChannel.CurrentRow Is Nothing Then
            ftabMain.SelectedIndex = 1 ' Pindah ke ftabmain index 1
        End If
    End Sub
#End Region


End Class
