''' <summary>
''' Maintains cost center master records on a two-tab form. Tab 0 lists rows from tbl_MstCostcenter
''' in DgvMstCostcenter, and tab 1 edits one record through text boxes bound to
''' tbl_MstCostcenter_Temp. The toolbar overrides call the matching uiMstCostcenter_ routine and
''' then the base class. Opening a record re-reads it by id through ms_MstCostcenter_Select into the
''' temp table. Saving sends the temp table's changes through the insert or update procedure and
''' then patches the list table, so the grid shows the result without a reload. Navigation and
''' deletion locate rows by grid row index in the list table's DefaultView, so both must stay in the
''' same order.
''' </summary>
Public Class uiMstCostcenter
    ''' <summary>
    ''' Caption used on the form's confirmation and result message boxes.
    ''' </summary>
    Private Const mUiName = "MstCostcenter"
    Private Const SHOW_SAVE_CONFIRMATION As Boolean = True

    ''' <summary>
    ''' Private hook events raised before and after the new, open, save and delete routines;
    ''' FormAfterSave also carries whether the save succeeded, failed or found nothing to save.
    ''' </summary>
    Private Event FormBeforeOpenRow(ByRef id As Object)
    Private Event FormAfterOpenRow(ByRef id As Object)
    Private Event FormBeforeSave(ByRef id As Object)
    Private Event FormAfterSave(ByRef id As Object, ByVal result As FormSaveResult)
    Private Event FormBeforeNew()
    Private Event FormBeforeDelete(ByRef id As Object)
    Private Event FormAfterDelete(ByRef id As Object)

    Private FILTER_QUERY_MODE As Boolean
    ''' <summary>
    ''' When True, the navigation routines move between records on the detail tab without offering
    ''' to save pending edits.
    ''' </summary>
    Private DATA_ISLOCKED As Boolean
    Private objFormError As New ErrorProvider
    ''' <summary>
    ''' tbl_MstCostcenter feeds the list grid, while tbl_MstCostcenter_Temp holds the single record
    ''' shown on the detail tab; both come from the same factory, so Merge between them lines up
    ''' column by column.
    ''' </summary>
    Private tbl_MstCostcenter As DataTable = clsDataset.CreateTblMstCostcenter()
    Private tbl_MstCostcenter_Temp As DataTable = clsDataset.CreateTblMstCostcenter()
#Region "Form Operation"
    ''' <summary>
    ''' Toggles the search panel; FILTER_QUERY_MODE and the toolbar button's check state follow the
    ''' panel's new visibility.
    ''' </summary>
    Public Overrides Function btnQuery_Click() As Boolean
        PnlDfSearch.Visible = (PnlDfSearch.Visible = False)
        If PnlDfSearch.Visible Then
            FILTER_QUERY_MODE = True
            tbtnQuery.CheckState = CheckState.Checked
        Else
            FILTER_QUERY_MODE = False
            tbtnQuery.CheckState = CheckState.Unchecked
        End If
        Return MyBase.btnQuery_Click()
    End Function

    ''' <summary>
    ''' Switching to tab 1 raises SelectedIndexChanged, which first opens the current grid row, and
    ''' then uiMstCostcenter_NewData replaces it with a blank record.
    ''' </summary>
    Public Overrides Function btnNew_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        If Me.ftabMain.SelectedIndex = 0 Then
            Me.ftabMain.SelectedIndex = 1
        End If
        uiMstCostcenter_NewData()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNew_Click()
    End Function
    Public Overrides Function btnLoad_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstCostcenter_Retrieve()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLoad_Click()
    End Function
    ''' <summary>
    ''' A True result from the form check ends the click before anything is saved, and the base
    ''' btnSave_Click is not called.
    ''' </summary>
    Public Overrides Function btnSave_Click() As Boolean
        If uiMstCostcenter_FormError() Then Return True
        Me.Cursor = Cursors.WaitCursor
        uiMstCostcenter_Save()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnSave_Click()
    End Function
    Public Overrides Function btnPrint_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstCostcenter_Print()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrint_Click()
    End Function
    Public Overrides Function btnDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstCostcenter_Delete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnDel_Click()
    End Function
    Public Overrides Function btnFirst_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstCostcenter_First()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function
    Public Overrides Function btnPrev_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstCostcenter_Prev()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrev_Click()
    End Function
    Public Overrides Function btnNext_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstCostcenter_Next()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNext_Click()
    End Function
    Public Overrides Function btnLast_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstCostcenter_Last()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLast_Click()
    End Function
#End Region

    ''' <summary>
    ''' Builds the two text columns; DataPropertyName ties each one to the list table column of the
    ''' same name.
    ''' </summary>
    Private Function FormatDgvMstCostcenter(ByRef objDgv As System.Windows.Forms.DataGridView) As Boolean
        Dim clmCostcenter_id As New System.Windows.Forms.DataGridViewTextBoxColumn()
        Dim clmCostcenter_name As New System.Windows.Forms.DataGridViewTextBoxColumn()

        clmCostcenter_id.Name = "costcenter_id"
        clmCostcenter_id.HeaderText = "ID"
        clmCostcenter_id.DataPropertyName = "costcenter_id"
        clmCostcenter_id.Width = 100
        clmCostcenter_id.Visible = True
        clmCostcenter_id.ReadOnly = False

        clmCostcenter_name.Name = "costcenter_name"
        clmCostcenter_name.HeaderText = "Nama"
        clmCostcenter_name.DataPropertyName = "costcenter_name"
        clmCostcenter_name.Width = 100
        clmCostcenter_name.Visible = True
        clmCostcenter_name.ReadOnly = False

        ' Clearing first keeps repeated calls from stacking duplicate columns.
        objDgv.Columns.Clear()
        objDgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() { _
                                                                              clmCostcenter_id, _
                                                                              clmCostcenter_name})

        ' The grid is read-only with full-row selection, so records are edited only on the detail
        ' tab; navigation sets CurrentCell on column 1, the name column.
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False
        objDgv.ReadOnly = True
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect

    End Function

    ''' <summary>
    ''' AnchorStyles values are separate bit flags, so adding them gives the same result as Or-ing
    ''' them: the tab control is anchored on all four sides.
    ''' </summary>
    Private Function InitLayoutUI() As Boolean
        Me.ftabMain.Anchor = AnchorStyles.Bottom
        Me.ftabMain.Anchor += AnchorStyles.Top
        Me.ftabMain.Anchor += AnchorStyles.Right
        Me.ftabMain.Anchor += AnchorStyles.Left
        ' Tab 1 starts grey to match the inactive-tab colouring that ftabMain_SelectedIndexChanged
        ' applies.
        Me.ftabMain.TabPages.Item(1).BackColor = Color.Gainsboro

        Me.PnlDfSearch.Dock = DockStyle.Top
        Me.PnlDfSearch.Visible = False
        Me.PnlDfMain.Dock = DockStyle.Fill
        Me.DgvMstCostcenter.Dock = DockStyle.Fill
        Call Me.FormatDgvMstCostcenter(Me.DgvMstCostcenter)
    End Function

    ''' <summary>
    ''' Called before BindingStart because Windows Forms throws an ArgumentException when a second
    ''' binding is added to the same Text property.
    ''' </summary>
    Private Function BindingStop() As Boolean
        Me.obj_Costcenter_id.DataBindings.Clear()
        Me.obj_Costcenter_name.DataBindings.Clear()
        Return True
    End Function

    ''' <summary>
    ''' The text boxes write to the temp row only when the current edit ends, which is why save and
    ''' the move confirmation call EndCurrentEdit first.
    ''' </summary>
    Private Function BindingStart() As Boolean
        Me.obj_Costcenter_id.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.tbl_MstCostcenter_Temp, "costcenter_id"))
        Me.obj_Costcenter_name.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.tbl_MstCostcenter_Temp, "costcenter_name"))
        Return True
    End Function

    ''' <summary>
    ''' Leaves the temp table with one blank row that becomes Added when committed; that state makes
    ''' a later save insert and makes delete ignore the record.
    ''' </summary>
    Private Function uiMstCostcenter_NewData() As Boolean
        RaiseEvent FormBeforeNew()

        Me.tbl_MstCostcenter_Temp.Clear()
        ' Commits any edit still open on the old row before a new one is started.
        Me.BindingContext(Me.tbl_MstCostcenter_Temp).EndCurrentEdit()
        Try
            Me.BindingContext(Me.tbl_MstCostcenter_Temp).AddNew()
        Catch ex As Exception
            MessageBox.Show(ex.Source)
        End Try
    End Function

    ''' <summary>
    ''' The list table is cleared first so the fill replaces its rows instead of appending to them.
    ''' </summary>
    Private Function uiMstCostcenter_Retrieve() As Boolean
        Dim SQLCriteria As String = ""
        Me.tbl_MstCostcenter.Clear()
        Try
            Me.DataFill(Me.tbl_MstCostcenter, "ms_MstCostcenter_Select", SQLCriteria, "")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' A save ends in one of three outcomes (success, error, or no changes), and each raises
    ''' FormAfterSave.
    ''' </summary>
    Private Function uiMstCostcenter_Save() As Boolean
        Dim ID As Object = New Object
        Dim SavedRows As Integer = 0
        Me.Cursor = Cursors.WaitCursor

        Dim FormSaveResult As FormSaveResult
        RaiseEvent FormBeforeSave(ID)

        ' Pushes the values still held in the text boxes into the row, so GetChanges sees them.
        Me.BindingContext(Me.tbl_MstCostcenter_Temp).EndCurrentEdit()
        ' GetChanges returns Nothing when no row is added, modified or deleted, which leads to the
        ' Nochanges branch.
        Dim tbl_MstCostcenter_Temp_Changes As DataTable = tbl_MstCostcenter_Temp.GetChanges
        If (Not tbl_MstCostcenter_Temp_Changes Is Nothing) Then
            Try
                ' The row state must be read here because SaveMaster clears the temp table and
                ' merges the updated copy back; it uses this state to decide how to patch the
                ' list.
                Dim tbl_MstCostcenter_Temp_RowState As DataRowState = Me.tbl_MstCostcenter_Temp.Rows(0).RowState
                ' The temp table holds one record, so row 0 is the record being saved.
                ID = Me.tbl_MstCostcenter_Temp.Rows(0)("costcenter_id")
                If Not tbl_MstCostcenter_Temp_Changes Is Nothing Then
                    ' A False result becomes an exception, so the Catch block records SaveError
                    ' and shows the message.
                    If Not Me.uiMstCostcenter_SaveMaster(ID, tbl_MstCostcenter_Temp_Changes, tbl_MstCostcenter_Temp_RowState) Then Throw New Exception("Error: Saving Master Data at Me.uiMstCostcenter_SaveMaster(tbl_MstCostcenter_Temp_Changes)")
                    Me.tbl_MstCostcenter_Temp.AcceptChanges()
                End If
                FormSaveResult = FormSaveResult.SaveSuccess
                If True Then
                    MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Catch ex As Exception
                FormSaveResult = FormSaveResult.SaveError
                MessageBox.Show("Data Cannot Be Saved" & vbCrLf & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            FormSaveResult = FormSaveResult.Nochanges
            If True Then
                MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
        RaiseEvent FormAfterSave(ID, FormSaveResult)
        Me.Cursor = Cursors.Arrow
    End Function

    ''' <summary>
    ''' Writes the changed rows through an adapter, which picks the insert command for Added rows
    ''' and the update command for Modified rows. It then copies the result back into the temp table
    ''' and the list table. Returns False after showing the error when the database call fails.
    ''' </summary>
    Private Function uiMstCostcenter_SaveMaster( _
        ByRef costcenter_id As Object, _
        ByVal objTbl As DataTable, ByVal MasterDataState As DataRowState) As Boolean

        Dim cnString As String = DSN
        Dim OleCn As New OleDb.OleDbConnection(cnString)
        Dim OleAdapCommand_Insert As New OleDb.OleDbCommand("ms_MstCostcenter_Insert", OleCn)
        With OleAdapCommand_Insert.Parameters
            OleAdapCommand_Insert.CommandType = CommandType.StoredProcedure
            ' The fourth argument names the source column, so each row's own costcenter_id and
            ' costcenter_name fill the parameters; the sizes are 14 and 100 characters.
            .Add(New OleDb.OleDbParameter("@costcenter_id", OleDb.OleDbType.VarWChar, 14, "costcenter_id"))
            .Add(New OleDb.OleDbParameter("@costcenter_name", OleDb.OleDbType.VarWChar, 100, "costcenter_name"))
        End With

        Dim OleAdapCommand_Update As New OleDb.OleDbCommand("ms_MstCostcenter_Update", OleCn)
        With OleAdapCommand_Update.Parameters
            OleAdapCommand_Update.CommandType = CommandType.StoredProcedure
            .Add(New OleDb.OleDbParameter("@costcenter_id", OleDb.OleDbType.VarWChar, 14, "costcenter_id"))
            .Add(New OleDb.OleDbParameter("@costcenter_name", OleDb.OleDbType.VarWChar, 100, "costcenter_name"))
        End With

        Dim OleDBAdap As New OleDb.OleDbDataAdapter
        OleDBAdap.UpdateCommand = OleAdapCommand_Update
        OleDBAdap.InsertCommand = OleAdapCommand_Insert

        Try
            OleCn.Open()
            ' The update runs against the GetChanges copy, not the bound temp table.
            OleDBAdap.Update(objTbl)
            ' Returned to the caller through the ByRef parameter.
            costcenter_id = objTbl.Rows(0)("costcenter_id")
            ' Replaces the temp record with the row as written by the adapter.
            Me.tbl_MstCostcenter_Temp.Clear()
            Me.tbl_MstCostcenter_Temp.Merge(objTbl)
        Catch oleEx As OleDb.OleDbException
            MessageBox.Show(oleEx.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        Catch e As Exception
            MessageBox.Show(e.Message)
            Return False
        Finally
            ' Runs on every path, including the Return False paths above.
            OleCn.Close()
        End Try

        ' A new record is appended to the list. For an edited record, the list row at the current
        ' binding position is taken to be the row that was opened; it is removed and the saved
        ' copy is merged in its place.
        If MasterDataState = DataRowState.Added Then
            Me.tbl_MstCostcenter.Merge(objTbl)
        ElseIf MasterDataState = DataRowState.Modified Then
            Dim ix As Integer = Me.BindingContext(Me.tbl_MstCostcenter).Position
            Me.tbl_MstCostcenter.Rows.Remove(Me.tbl_MstCostcenter.DefaultView(ix).Row)
            Me.tbl_MstCostcenter.Merge(objTbl)
        End If
        ' The CurrencyManager clamps a position past the end to the last row, so setting it to
        ' Count selects the row the merge appended.
        Me.BindingContext(Me.tbl_MstCostcenter).Position = _
            Me.BindingContext(Me.tbl_MstCostcenter).Count
        Return True
    End Function
    Private Function uiMstCostcenter_Print() As Boolean

    End Function
    ''' <summary>
    ''' Asks for confirmation and deletes the grid's current row. It needs a current grid row and a
    ''' temp record that exists in the database (not empty and not Added), so an unsaved new record
    ''' never reaches the delete procedure.
    ''' </summary>
    Private Function uiMstCostcenter_Delete() As Boolean
        Dim SQLCrt As String = ""
        Dim ID As Object = New Object
        Dim ans As String
        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeDelete(ID)
        Me.Cursor = Cursors.WaitCursor
        If (Not Me.DgvMstCostcenter.CurrentRow Is Nothing) AndAlso Not (Me.tbl_MstCostcenter_Temp.Rows.Count = 0 OrElse Me.tbl_MstCostcenter_Temp.Rows(0).RowState = DataRowState.Added) Then
            ans = MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If ans = vbYes Then
                Call Me.uiMstCostcenter_DeleteRow(Me.DgvMstCostcenter.CurrentRow.Index)
            End If
        End If
        RaiseEvent FormAfterDelete(ID)
        Me.Cursor = Cursors.Arrow
    End Function
    ''' <summary>
    ''' Deletes by the id read from the grid cell at rowIndex, not from the temp table. It then
    ''' picks a neighbouring record to show on the detail tab.
    ''' </summary>
    Private Function uiMstCostcenter_DeleteRow(ByVal rowIndex As Integer) As Boolean
        Dim cnString As String = DSN
        Dim OleCn As New OleDb.OleDbConnection(cnString)
        Dim costcenter_id As String = Me.DgvMstCostcenter.Rows(rowIndex).Cells("costcenter_id").Value

        Dim cmdString As String = "ms_MstCostcenter_Delete"
        Dim OleCmd As New OleDb.OleDbCommand(cmdString, OleCn)
        OleCmd.CommandType = CommandType.StoredProcedure

        OleCmd.Parameters.Add(New OleDb.OleDbParameter("@costcenter_id", OleDb.OleDbType.VarWChar, 14))
        OleCmd.Parameters.Item("@costcenter_id").Value = costcenter_id
        ' The procedure's second parameter is sent as DBNull.
        OleCmd.Parameters.Add(New OleDb.OleDbParameter("@costcenter_name", OleDb.OleDbType.VarWChar, 100))
        OleCmd.Parameters.Item("@costcenter_name").Value = System.DBNull.Value

        Try
            OleCn.Open()
            OleCmd.ExecuteNonQuery()
            ' OpenRow reads the id from the grid at the index given, so order matters. With 5
            ' rows, deleting index 0 opens index 1 before the removal. Deleting index 4 opens
            ' index 3 first. Deleting index 2 removes the row first, so OpenRow(2) shows the row
            ' that was at index 3.
            If Me.DgvMstCostcenter.Rows.Count > 1 Then
                If (rowIndex = 0) Then
                    Me.uiMstCostcenter_OpenRow(rowIndex + 1)
                    Me.tbl_MstCostcenter.Rows.Remove(Me.tbl_MstCostcenter.DefaultView(rowIndex).Row)
                ElseIf (rowIndex = (Me.DgvMstCostcenter.Rows.Count() - 1)) Then
                    Me.uiMstCostcenter_OpenRow(rowIndex - 1)
                    Me.tbl_MstCostcenter.Rows.Remove(Me.tbl_MstCostcenter.DefaultView(rowIndex).Row)
                Else
                    Me.tbl_MstCostcenter.Rows.Remove(Me.tbl_MstCostcenter.DefaultView(rowIndex).Row)
                    Me.uiMstCostcenter_OpenRow(rowIndex)
                End If
            Else
                ' With a single row there is nothing to move to, so the detail record is simply
                ' emptied.
                Me.tbl_MstCostcenter_Temp.Clear()
                Me.tbl_MstCostcenter.Rows.Remove(Me.tbl_MstCostcenter.DefaultView(rowIndex).Row)
            End If
        Catch oleEx As OleDb.OleDbException
            MessageBox.Show(oleEx.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch e As Exception
            MessageBox.Show(e.Message)
        Finally
            OleCn.Close()
        End Try
    End Function
    ''' <summary>
    ''' Loads the record for a grid row into the temp table on its own connection. Errors are shown
    ''' here rather than passed up, and the result is True in every case.
    ''' </summary>
    Private Function uiMstCostcenter_OpenRow(ByVal rowIndex As Integer) As Boolean
        Dim cnString = DSN
        Dim OleCn As New OleDb.OleDbConnection(cnString)
        Dim costcenter_id As String = Me.DgvMstCostcenter.Rows(rowIndex).Cells("costcenter_id").Value

        Me.Cursor = Cursors.WaitCursor
        ' The id is read from the grid before any change, so both events see the row being opened.
        RaiseEvent FormBeforeOpenRow(costcenter_id)

        Try
            OleCn.Open()
            uiMstCostcenter_OpenRowMaster(costcenter_id, OleCn)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "MstCostcenter: uiMstCostcenter_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            OleCn.Close()
        End Try

        RaiseEvent FormAfterOpenRow(costcenter_id)
        Me.Cursor = Cursors.Arrow
        Return True
    End Function

    Private Function uiMstCostcenter_OpenRowMaster(ByVal costcenter_id As String, _
        ByVal dbConn As OleDb.OleDbConnection) As Boolean
        Dim dbCmd As New OleDb.OleDbCommand("ms_MstCostcenter_Select", dbConn)
        dbCmd.Parameters.Add("@Criteria", OleDb.OleDbType.VarChar)
        dbCmd.Parameters("@Criteria").Value = String.Format("costcenter_id='{0}'", Replace(costcenter_id, "'", "''"))
        dbCmd.CommandType = CommandType.StoredProcedure

        Dim dbAdap As New OleDb.OleDbDataAdapter(dbCmd)
        ' Bindings are removed before the fill and re-added after it, so the text boxes attach to
        ' the freshly filled row.
        Me.tbl_MstCostcenter_Temp.Clear()
        Try
            Me.BindingStop()
            dbAdap.Fill(Me.tbl_MstCostcenter_Temp)
            Me.BindingStart()
        Catch ex As Exception
            ' Adds the routine name before rethrowing; uiMstCostcenter_OpenRow catches the
            ' exception and shows the message.
            Throw New Exception("MstCostcenter: uiMstCostcenter_OpenRowMaster()" & vbCrLf & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' On the detail tab, unless DATA_ISLOCKED is True, pending edits are offered for saving first;
    ''' a Cancel or a failed save keeps the current record. On the list tab the move happens at
    ''' once.
    ''' </summary>
    Private Function uiMstCostcenter_First() As Boolean
        Dim UpdateMessage As String = "Data has been changed. " & vbCrLf & _
            "Save data changes before move to first record ?"
        Dim MovePerimitted As Boolean
        Select Case Me.ftabMain.SelectedIndex
            Case 1 'DETAIL DATA TAB 
                If DATA_ISLOCKED = True Then
                    MovePerimitted = True
                Else
                    MovePerimitted = Me.uiMstCostcenter_ConfirmSaveBeforeMove(UpdateMessage)
                End If
            Case Else 'LIST TAB
                MovePerimitted = True
        End Select
        If MovePerimitted AndAlso Me.DgvMstCostcenter.Rows.Count > 0 Then
            Me.DgvMstCostcenter.CurrentCell = Me.DgvMstCostcenter.Item(1, 0)
            Me.uiMstCostcenter_RefreshPosition()
        End If
    End Function
    ''' <summary>
    ''' Does nothing at row 0.
    ''' </summary>
    Private Function uiMstCostcenter_Prev() As Boolean
        Dim UpdateMessage As String = "Data has been changed. " & vbCrLf & _
            "Save data changes before move to previous record ?"
        Dim MovePerimitted As Boolean
        Select Case Me.ftabMain.SelectedIndex
            Case 1 'DETAIL DATA TAB 
                If DATA_ISLOCKED = True Then
                    MovePerimitted = True
                Else
                    MovePerimitted = Me.uiMstCostcenter_ConfirmSaveBeforeMove(UpdateMessage)
                End If
            Case Else 'LIST TAB
                MovePerimitted = True
        End Select
        If MovePerimitted AndAlso Not Me.DgvMstCostcenter.CurrentCell Is Nothing Then
            If (Me.DgvMstCostcenter.CurrentCell.RowIndex > 0) Then
                Me.DgvMstCostcenter.CurrentCell = Me.DgvMstCostcenter.Item(1, Me.DgvMstCostcenter.CurrentCell.RowIndex - 1)
                Me.uiMstCostcenter_RefreshPosition()
            End If
        End If
    End Function
    ''' <summary>
    ''' Does nothing when the current row is already the last one.
    ''' </summary>
    Private Function uiMstCostcenter_Next() As Boolean
        Dim UpdateMessage As String = "Data has been changed. " & vbCrLf & _
            "Save data changes before move to next record ?"
        Dim MovePerimitted As Boolean
        Select Case Me.ftabMain.SelectedIndex
            Case 1 'DETAIL DATA TAB 
                If DATA_ISLOCKED = True Then
                    MovePerimitted = True
                Else
                    MovePerimitted = Me.uiMstCostcenter_ConfirmSaveBeforeMove(UpdateMessage)
                End If
            Case Else 'LIST TAB
                MovePerimitted = True
        End Select
        If MovePerimitted AndAlso Not Me.DgvMstCostcenter.CurrentCell Is Nothing Then
            If (Me.DgvMstCostcenter.CurrentCell.RowIndex < (Me.DgvMstCostcenter.Rows.Count - 1)) Then
                Me.DgvMstCostcenter.CurrentCell = Me.DgvMstCostcenter.Item(1, Me.DgvMstCostcenter.CurrentCell.RowIndex + 1)
                Me.uiMstCostcenter_RefreshPosition()
            End If
        End If
    End Function
    ''' <summary>
    ''' Jumps to the last grid row after the same save check as the other moves.
    ''' </summary>
    Private Function uiMstCostcenter_Last() As Boolean
        Dim UpdateMessage As String = "Data has been changed. " & vbCrLf & _
            "Save data changes before move to next record ?"
        Dim MovePerimitted As Boolean
        Select Case Me.ftabMain.SelectedIndex
            Case 1 'DETAIL DATA TAB 
                If DATA_ISLOCKED = True Then
                    MovePerimitted = True
                Else
                    MovePerimitted = Me.uiMstCostcenter_ConfirmSaveBeforeMove(UpdateMessage)
                End If
            Case Else 'LIST TAB
                MovePerimitted = True
        End Select
        If MovePerimitted AndAlso Me.DgvMstCostcenter.Rows.Count > 0 Then
            Me.DgvMstCostcenter.CurrentCell = Me.DgvMstCostcenter.Item(1, Me.DgvMstCostcenter.Rows.Count - 1)
            Me.uiMstCostcenter_RefreshPosition()
        End If
    End Function
    ''' <summary>
    ''' Reloads the detail record only while the detail tab is shown; on the list tab, moving the
    ''' grid selection is enough.
    ''' </summary>
    Private Function uiMstCostcenter_RefreshPosition() As Boolean
        Select Case Me.ftabMain.SelectedIndex
            Case 1
                Call Me.uiMstCostcenter_OpenRow(Me.DgvMstCostcenter.CurrentRow.Index)
        End Select
    End Function

    ''' <summary>
    ''' Returns whether navigation may leave the current record. Yes saves the record, and the move
    ''' is allowed only if the save succeeds; No discards the choice and allows the move; Cancel
    ''' blocks it. With no pending changes the move is allowed, but with no current grid cell the
    ''' result is False.
    ''' </summary>
    Private Function uiMstCostcenter_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean
        Dim ID As Object = New Object
        Dim SavedRows As Integer = 0
        Dim MasterRowState As DataRowState = New DataRowState
        Dim DeleteChildData As Boolean = False
        If Not Me.DgvMstCostcenter.CurrentCell Is Nothing Then
            ' Commits text box edits so GetChanges compares their latest values.
            Me.BindingContext(Me.tbl_MstCostcenter_Temp).EndCurrentEdit()
            Dim tbl_MstCostcenter_Temp_Changes As DataTable = Me.tbl_MstCostcenter_Temp.GetChanges
            If (Not tbl_MstCostcenter_Temp_Changes Is Nothing) Then
                Dim res As DialogResult = MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Select Case res
                    Case DialogResult.Yes
                        Dim FormSaveResult As FormSaveResult
                        RaiseEvent FormBeforeSave(ID)
                        Try
                            Dim SaveMasterSucceed As Boolean
                            If Not tbl_MstCostcenter_Temp_Changes Is Nothing Then
                                MasterRowState = tbl_MstCostcenter_Temp.Rows(0).RowState
                                SaveMasterSucceed = Me.uiMstCostcenter_SaveMaster(ID, tbl_MstCostcenter_Temp_Changes, MasterRowState)
                                If Not SaveMasterSucceed Then
                                    Throw New Exception("Cannot Save Master Data")
                                Else
                                    Me.tbl_MstCostcenter_Temp.AcceptChanges()
                                End If
                            End If
                            FormSaveResult = FormSaveResult.SaveSuccess
                            DeleteChildData = True
                            If True Then
                                MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                        Catch ex As Exception
                            FormSaveResult = FormSaveResult.SaveError
                            MessageBox.Show(ex.Message & vbCrLf & "Data Cannot Be Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try
                        RaiseEvent FormAfterSave(ID, FormSaveResult)

                    Case DialogResult.No
                        DeleteChildData = True

                    Case DialogResult.Cancel
                        DeleteChildData = False
                End Select
            Else
                DeleteChildData = True
            End If
        End If
        Return DeleteChildData
    End Function

    ''' <summary>
    ''' A True result stops btnSave_Click before the save; an exception raised in the Try block
    ''' would be shown as a warning and give True.
    ''' </summary>
    Private Function uiMstCostcenter_FormError() As Boolean
        Try
        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return True
        End Try
        Return False
    End Function


    ''' <summary>
    ''' Prepares the list tab: layout and grid columns, the grid bound to the list table, a blank
    ''' detail record, and toolbar buttons set for the list.
    ''' </summary>
    Private Sub uiMstCostcenter_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim ParameterCollection As New Collection
        If Not Me.Browser Is Nothing Then
            ParameterCollection = Me.GetParameterCollection(Me.Parameter)
        End If

        Call Me.InitLayoutUI()
        Me.DgvMstCostcenter.DataSource = Me.tbl_MstCostcenter
        ' Stopping before starting avoids adding a duplicate binding to the same Text property.
        Me.BindingStop()
        Me.BindingStart()
        Me.uiMstCostcenter_NewData()
        Me.tbtnSave.Enabled = False
        Me.tbtnDel.Enabled = False
        Me.tbtnLoad.Enabled = True
        Me.tbtnQuery.Enabled = True
    End Sub

    ''' <summary>
    ''' The list tab allows Load and Query, and the detail tab allows Save and Delete. Entering the
    ''' detail tab opens the grid's current row, or starts a blank record when no row is selected.
    ''' </summary>
    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged
        Select Case Me.ftabMain.SelectedIndex
            Case 0 'LIST
                Me.tbtnSave.Enabled = False
                Me.tbtnDel.Enabled = False
                Me.tbtnLoad.Enabled = True
                Me.tbtnQuery.Enabled = True
                Me.ftabMain.TabPages.Item(0).BackColor = Color.White
                Me.ftabMain.TabPages.Item(1).BackColor = Color.Gainsboro
            Case 1 'DETAIL
                Me.tbtnSave.Enabled = True
                Me.tbtnDel.Enabled = True
                Me.tbtnLoad.Enabled = False
                Me.tbtnQuery.Enabled = False
                Me.ftabMain.TabPages.Item(0).BackColor = Color.Gainsboro
                Me.ftabMain.TabPages.Item(1).BackColor = Color.White
                If Not Me.DgvMstCostcenter.CurrentRow Is Nothing Then
                    Me.uiMstCostcenter_OpenRow(Me.DgvMstCostcenter.CurrentRow.Index)
                Else
                    Me.uiMstCostcenter_NewData()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Header cells report a negative row or column index and are ignored; a data cell switches to
    ''' the detail tab, whose change handler loads the row.
    ''' </summary>
    Private Sub DgvMstCostcenter_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstCostcenter.CellDoubleClick
        If ((e.ColumnIndex < 0) Or (e.RowIndex < 0)) Then
            Exit Sub
        End If
        If Not Me.DgvMstCostcenter.CurrentRow Is Nothing Then
            Me.ftabMain.SelectedIndex = 1
        End If
    End Sub

End Class
