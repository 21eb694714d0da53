''' <summary>
''' Edits a table of structure levels (an id and a name) in a form with a list tab and a data tab.
''' The list grid shows tbl_MstStrukturlevel, which Load fills through the select procedure. The
''' data tab's two controls are bound to the buffer tbl_MstStrukturlevel_Temp, which OpenRow refills
''' from the grid's current row and NewData resets to a blank added row. Save sends the buffer's
''' pending changes to the insert or update procedure and merges the saved row back into both
''' tables. Delete calls the delete procedure and opens a neighbouring row. The record buttons move
''' the grid's current cell and, on the data tab, first offer to save pending buffer edits before
''' reopening the row.
''' </summary>
Public Class uiMstStrukturlevel
    Inherits uiBase

#Region "Form Property, Variable, Form Dlg Property"
    ''' <summary>
    ''' Used as the caption of every message box this form shows about saving and deleting.
    ''' </summary>
    Const mUiName As String = "MstStrukturlevel"
    ''' <summary>
    ''' When True, an information box follows a successful save and also a save that found no
    ''' changes.
    ''' </summary>
    Const SHOW_SAVE_CONFIRMATION As Boolean = True

    'Form's Custom Event
    Private Event FormBeforeOpenRow(ByRef id As Object)
    ''' <summary>
    ''' These private events are raised by the form around opening, saving, creating and deleting
    ''' rows. The ByRef id lets a handler change the value the form goes on to use.
    ''' </summary>
    Private Event FormAfterOpenRow(ByRef id As Object)
    Private Event FormBeforeSave(ByRef id As Object)
    Private Event FormAfterSave(ByRef id As Object, ByVal result As FormSaveResult)
    Private Event FormBeforeNew()
    Private Event FormBeforeDelete(ByRef id As Object)
    Private Event FormAfterDelete(ByRef id As Object)

    'Form's Data Buffer
    Private FILTER_QUERY_MODE As Boolean
    ''' <summary>
    ''' When True, the record buttons on the data tab move at once and skip the save prompt.
    ''' </summary>
    Private DATA_ISLOCKED As Boolean
    Private objFormError As New ErrorProvider
    ''' <summary>
    ''' Data source of the list grid, set in Load. It holds every loaded row, and its DefaultView
    ''' order is the grid's row order, so grid indexes can be used against the view.
    ''' </summary>
    Private tbl_MstStrukturlevel As DataTable = clsDataset.CreateTblMstStrukturlevel()
    ''' <summary>
    ''' Holds the record shown on the data tab. Its row states drive Save: GetChanges returning
    ''' Nothing means nothing to save, and the first row's state (Added or Modified) picks insert or
    ''' update.
    ''' </summary>
    Private tbl_MstStrukturlevel_Temp As DataTable = clsDataset.CreateTblMstStrukturlevel()


#End Region

#Region "ToolBar Handler"
    ''' <summary>
    ''' Toggles the search panel and keeps the filter flag and the button's checked state in step
    ''' with the panel's visibility.
    ''' </summary>
    Public Overrides Function btnQuery_Click() As Boolean
        Me.PnlDfSearch.Visible = Not Me.PnlDfSearch.Visible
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
    ''' Setting the tab to 1 fires ftabMain_SelectedIndexChanged, which already opens the current
    ''' row or makes a new one. The NewData call that follows then replaces the buffer with a blank
    ''' added row either way.
    ''' </summary>
    Public Overrides Function btnNew_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        If Me.ftabMain.SelectedIndex = 0 Then
            Me.ftabMain.SelectedIndex = 1
        End If
        uiMstStrukturlevel_NewData()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNew_Click()
    End Function
    Public Overrides Function btnLoad_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstStrukturlevel_Retrieve()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLoad_Click()
    End Function
    ''' <summary>
    ''' A True from uiMstStrukturlevel_FormError ends the click before the save runs, and the base
    ''' handler is not called.
    ''' </summary>
    Public Overrides Function btnSave_Click() As Boolean
        If uiMstStrukturlevel_FormError() Then Return True
        Me.Cursor = Cursors.WaitCursor
        uiMstStrukturlevel_Save()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnSave_Click()
    End Function
    Public Overrides Function btnPrint_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstStrukturlevel_Print()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrint_Click()
    End Function
    Public Overrides Function btnDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstStrukturlevel_Delete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnDel_Click()
    End Function
    ''' <summary>
    ''' Each of the four record buttons wraps its move method in the wait cursor and then defers to
    ''' the base handler.
    ''' </summary>
    Public Overrides Function btnFirst_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstStrukturlevel_First()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function
    Public Overrides Function btnPrev_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstStrukturlevel_Prev()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrev_Click()
    End Function
    Public Overrides Function btnNext_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstStrukturlevel_Next()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNext_Click()
    End Function
    Public Overrides Function btnLast_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstStrukturlevel_Last()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLast_Click()
    End Function

#End Region

#Region "Form UI Matter"
    ''' <summary>
    ''' Builds two text columns bound by DataPropertyName to the table's id and name columns. Column
    ''' index 1 is the name column, which the navigation methods target when they set CurrentCell.
    ''' </summary>
    Private Function FormatDgvMstStrukturlevel(ByRef objDgv As DataGridView) As Boolean
        Dim clnstrukturlevel_id As New DataGridViewTextBoxColumn
        Dim clnstrukturlevel_name As New DataGridViewTextBoxColumn

        clnstrukturlevel_id.Name = "strukturlevel_id"
        clnstrukturlevel_id.HeaderText = "ID"
        clnstrukturlevel_id.DataPropertyName = "strukturlevel_id"
        clnstrukturlevel_id.Width = 100
        clnstrukturlevel_id.Visible = True
        clnstrukturlevel_id.ReadOnly = False

        clnstrukturlevel_name.Name = "strukturlevel_name"
        clnstrukturlevel_name.HeaderText = "Nama"
        clnstrukturlevel_name.DataPropertyName = "strukturlevel_name"
        clnstrukturlevel_name.Width = 100
        clnstrukturlevel_name.Visible = True
        clnstrukturlevel_name.ReadOnly = False

        ' Clearing first means a second call replaces the columns instead of adding duplicates.
        objDgv.Columns.Clear()
        objDgv.Columns.AddRange(New DataGridViewColumn() {clnstrukturlevel_id, clnstrukturlevel_name})

        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False
        ' The grid-level ReadOnly overrides the columns' ReadOnly = False, so edits go through the
        ' data tab's bound controls, not the grid.
        objDgv.ReadOnly = True
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
    End Function

    Private Function InitLayoutUI() As Boolean
        Me.ftabMain.Anchor = AnchorStyles.Bottom
        ' Together with the line above, this anchors the tab control on all four sides so it
        ' resizes with the form.
        Me.ftabMain.Anchor = Me.ftabMain.Anchor Or AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top

        ' Grey marks the inactive tab. ftabMain_SelectedIndexChanged swaps the two colours when
        ' the tab changes.
        Me.ftabMain.TabPages(1).BackColor = Color.Gainsboro

        Me.PnlDfSearch.Dock = DockStyle.Top
        ' The panel stays hidden until btnQuery_Click toggles it.
        Me.PnlDfSearch.Visible = False

        Me.PnlDfMain.Dock = DockStyle.Fill

        Me.DgvMstStrukturlevel.Dock = DockStyle.Fill
        FormatDgvMstStrukturlevel(Me.DgvMstStrukturlevel)

    End Function

    ''' <summary>
    ''' Clears the text boxes' bindings. BindingStart must follow this, because adding a second
    ''' binding for the same Text property raises an exception.
    ''' </summary>
    Private Function BindingStop() As Boolean
        Me.obj_Strukturlevel_id.DataBindings.Clear()
        Me.obj_Strukturlevel_name.DataBindings.Clear()
        Return True
    End Function
    ''' <summary>
    ''' Binds the two text boxes to the buffer's columns. They show whichever buffer row the form's
    ''' currency manager for that table is positioned on.
    ''' </summary>
    Private Function BindingStart() As Boolean
        Me.obj_Strukturlevel_id.DataBindings.Add(New Binding("Text", Me.tbl_MstStrukturlevel_Temp, "strukturlevel_id"))
        Me.obj_Strukturlevel_name.DataBindings.Add(New Binding("Text", Me.tbl_MstStrukturlevel_Temp, "strukturlevel_name"))
        Return True
    End Function

#End Region

#Region "Form Data Matter"
    ''' <summary>
    ''' Empties the buffer and adds a row through the currency manager, so the bound text boxes show
    ''' it. Once its edit is ended, the row is in the Added state, and Save then routes it to the
    ''' insert procedure.
    ''' </summary>
    Private Function uiMstStrukturlevel_NewData() As Boolean
        RaiseEvent FormBeforeNew()
        tbl_MstStrukturlevel_Temp.Clear()
        Me.BindingContext(tbl_MstStrukturlevel_Temp).EndCurrentEdit()


        Try
            ' An AddNew failure shows only the exception's Source in a message box.
            Me.BindingContext(tbl_MstStrukturlevel_Temp).AddNew()
        Catch ex As Exception
            MessageBox.Show(ex.Source)
        End Try
    End Function


    ''' <summary>
    ''' Empties the list table and refills it through DataFill with the select procedure and an
    ''' empty criteria string.
    ''' </summary>
    Private Function uiMstStrukturlevel_Retrieve() As Boolean
        Dim Criteria As String = ""
        tbl_MstStrukturlevel.Clear()

        Try
            Me.DataFill(tbl_MstStrukturlevel, "ms_MstStrukturlevel_Select", Criteria, "")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Commits the bound edits, collects the buffer's changes and sends them to
    ''' uiMstStrukturlevel_SaveMaster. On success it accepts the changes, so a second Save reports
    ''' no changes. FormAfterSave is raised on every path with the result: SaveSuccess, SaveError or
    ''' Nochanges.
    ''' </summary>
    Private Function uiMstStrukturlevel_Save() As Boolean
        Dim ID As Object = New Object
        Dim SaveResult As FormSaveResult
        Dim MasterDataState As DataRowState
        Dim chk As Boolean = 0

        Me.Cursor = Cursors.WaitCursor

        RaiseEvent FormBeforeSave(ID)

        ' Pushes text still pending in the bound controls into the buffer row. Without this,
        ' GetChanges could miss the last edit or report no changes at all.
        Me.BindingContext(tbl_MstStrukturlevel_Temp).EndCurrentEdit()
        Dim objTempChanges As DataTable = tbl_MstStrukturlevel_Temp.GetChanges()


        If Not objTempChanges Is Nothing Then
            Try
                ' The state is read from the buffer's first row before saving, because it later
                ' decides whether the list table gets a new row or a replacement.
                MasterDataState = tbl_MstStrukturlevel_Temp.Rows(0).RowState
                ' This id is provisional. uiMstStrukturlevel_SaveMaster overwrites it through its
                ' ByRef parameter with the value read back after the update.
                ID = tbl_MstStrukturlevel_Temp.Rows(0)("strukturlevel_id")


                If Not objTempChanges Is Nothing Then
                    chk = uiMstStrukturlevel_SaveMaster(ID, objTempChanges, MasterDataState)
                    ' uiMstStrukturlevel_SaveMaster has already shown its own error box by this
                    ' point. This exception then sends control to the catch below, which shows a
                    ' second box and sets SaveError.
                    If chk = False Then Throw New Exception("Error: Saving Master Data at Me.uiMstStrukturlevel_SaveMaster(tbl_MstStrukturlevel_Temp_Changes)")

                    ' Marks the buffer as saved, so its rows count as unchanged for later
                    ' GetChanges calls and save prompts.
                    tbl_MstStrukturlevel_Temp.AcceptChanges()
                End If

                SaveResult = FormSaveResult.SaveSuccess

                If SHOW_SAVE_CONFIRMATION Then
                    MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            Catch ex As Exception
                SaveResult = FormSaveResult.SaveError
                MessageBox.Show("Data Cannot Be Saved" & vbNewLine & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            SaveResult = FormSaveResult.Nochanges

            If SHOW_SAVE_CONFIRMATION Then
                MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If

        RaiseEvent FormAfterSave(ID, SaveResult)
        Me.Cursor = Cursors.Arrow
    End Function

    ''' <summary>
    ''' Writes the changed rows through a data adapter that has only insert and update commands. The
    ''' adapter picks one per row: Added rows go to the insert procedure and Modified rows to the
    ''' update procedure. It then copies the saved rows into the buffer and the list table. It
    ''' returns False after showing an error, before the list table is touched.
    ''' </summary>
    Private Function uiMstStrukturlevel_SaveMaster(ByRef strukturlevel_id As Object, ByVal objTbl As DataTable, ByVal MasterDataState As DataRowState) As Boolean
        Dim dbConn As New OleDb.OleDbConnection(DSN)
        Dim dbCmd_Insert As New OleDb.OleDbCommand("ms_MstStrukturlevel_Insert", dbConn)
        Dim Pos As Integer

        dbCmd_Insert.CommandType = CommandType.StoredProcedure

        ' Each parameter takes its value from the named source column of the row being written:
        ' the id as Unicode text of up to 4 characters, the name up to 100.
        dbCmd_Insert.Parameters.Add(New OleDb.OleDbParameter("@strukturlevel_id", OleDb.OleDbType.VarWChar, 4, "strukturlevel_id"))
        dbCmd_Insert.Parameters.Add(New OleDb.OleDbParameter("@strukturlevel_name", OleDb.OleDbType.VarWChar, 100, "strukturlevel_name"))


        Dim dbCmd_Update As New OleDb.OleDbCommand("ms_MstStrukturlevel_Update", dbConn)

        dbCmd_Update.CommandType = CommandType.StoredProcedure

        dbCmd_Update.Parameters.Add(New OleDb.OleDbParameter("@strukturlevel_id", OleDb.OleDbType.VarWChar, 4, "strukturlevel_id"))
        dbCmd_Update.Parameters.Add(New OleDb.OleDbParameter("@strukturlevel_name", OleDb.OleDbType.VarWChar, 100, "strukturlevel_name"))

        Dim oleDA As New OleDb.OleDbDataAdapter
        oleDA.UpdateCommand = dbCmd_Update
        oleDA.InsertCommand = dbCmd_Insert

        ' The Finally closes the connection even when a catch returns False.
        Try
            dbConn.Open()
            oleDA.Update(objTbl)
            ' Reads back the id held in the first written row after the adapter has run, and hands
            ' it to the caller through the ByRef parameter.
            strukturlevel_id = objTbl.Rows(0)("strukturlevel_id")
            ' The buffer is emptied and refilled from the written copy, so the bound controls show
            ' the row as it stands after the adapter has run.
            tbl_MstStrukturlevel_Temp.Clear()
            tbl_MstStrukturlevel_Temp.Merge(objTbl)
        Catch oleDBExcep As OleDb.OleDbException
            MessageBox.Show(oleDBExcep.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return False
        Finally
            dbConn.Close()
        End Try

        ' The state passed in is used here, not the rows' current state, because the adapter has
        ' already accepted the rows' changes by this point.
        If MasterDataState = DataRowState.Added Then
            tbl_MstStrukturlevel.Merge(objTbl)
        ElseIf MasterDataState = DataRowState.Modified Then
            ' The list's current position is taken as the edited row, because OpenRow loads the
            ' buffer from the grid's current row. That row is removed through DefaultView so the
            ' grid's order is respected, and the saved copy is merged in its place.
            Pos = Me.BindingContext(tbl_MstStrukturlevel).Position
            tbl_MstStrukturlevel.Rows.Remove(tbl_MstStrukturlevel.DefaultView(Pos).Row)
            tbl_MstStrukturlevel.Merge(objTbl)
        End If

        ' Setting Position to Count is clamped by the currency manager to the last row. For
        ' example, with 5 rows, 5 becomes index 4, so the list ends on its last row after every
        ' save.
        Me.BindingContext(tbl_MstStrukturlevel).Position = Me.BindingContext(tbl_MstStrukturlevel).Count
        Return True
    End Function

    Private Function uiMstStrukturlevel_Print() As Boolean
    End Function

    ''' <summary>
    ''' Asks before deleting, and only when the grid has a current row and the buffer holds a row
    ''' that is not a new, unsaved one. For example, right after New the buffer's row is Added, so
    ''' nothing is asked or deleted. OrElse keeps Rows(0) from being read on an empty buffer.
    ''' </summary>
    Private Function uiMstStrukturlevel_Delete() As Boolean
        Dim DeleteResponse As String = ""
        Dim MstStrukturlevel_id As Object = New Object

        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeDelete(MstStrukturlevel_id)

        Me.Cursor = Cursors.WaitCursor

        If Not DgvMstStrukturlevel.CurrentRow Is Nothing AndAlso Not (tbl_MstStrukturlevel_Temp.Rows.Count = 0 OrElse tbl_MstStrukturlevel_Temp.Rows(0).RowState = DataRowState.Added) Then
            DeleteResponse = MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If DeleteResponse = vbYes Then
                ' The id comes from the grid's current row, not from the buffer.
                uiMstStrukturlevel_DeleteRow(DgvMstStrukturlevel.CurrentRow.Index)
            End If
        End If

        RaiseEvent FormAfterDelete(MstStrukturlevel_id)
        Me.Cursor = Cursors.Arrow
    End Function
    ''' <summary>
    ''' Runs the delete procedure for one grid row, then removes that row from the list table and
    ''' opens a neighbour. A database error is reported before any removal, so the list stays
    ''' unchanged. When the grid holds a single row, the buffer is emptied instead.
    ''' </summary>
    Private Function uiMstStrukturlevel_DeleteRow(ByVal rowIndex As Integer) As Boolean
        Dim dbConn As New OleDb.OleDbConnection(DSN)
        ' The id is read from the grid, and later the row at the same index of the grid's view is
        ' removed from the table.
        Dim strukturlevel_id As String = DgvMstStrukturlevel.Rows(rowIndex).Cells("strukturlevel_id").Value
        Dim dbCmd As New OleDb.OleDbCommand("ms_MstStrukturlevel_Delete", dbConn)
        Dim newIndex As Integer
        dbCmd.CommandType = CommandType.StoredProcedure
        dbCmd.Parameters.Add(New OleDb.OleDbParameter("@strukturlevel_id", OleDb.OleDbType.VarWChar, 4))
        dbCmd.Parameters("@strukturlevel_id").Value = strukturlevel_id
        dbCmd.Parameters.Add(New OleDb.OleDbParameter("@strukturlevel_name", OleDb.OleDbType.VarWChar, 100))
        ' The delete procedure also receives the name parameter, set to a database null.
        dbCmd.Parameters("@strukturlevel_name").Value = DBNull.Value

        Try
            dbConn.Open()
            dbCmd.ExecuteNonQuery()
            ' The order matters because OpenRow reads the id from the grid by index. For the first
            ' row, index 1 is opened while it still exists, then index 0 is removed. For a middle
            ' row, e.g. index 2 of 5, the row is removed first, so the next row moves to index 2
            ' and is opened there.
            If DgvMstStrukturlevel.Rows.Count > 1 Then
                If rowIndex = 0 Then
                    newIndex = rowIndex + 1
                    uiMstStrukturlevel_OpenRow(newIndex)
                    tbl_MstStrukturlevel.Rows.Remove(tbl_MstStrukturlevel.DefaultView(rowIndex).Row)
                ElseIf rowIndex = DgvMstStrukturlevel.Rows.Count - 1 Then
                    ' For the last row, the one before it is opened. Its index stays valid whether
                    ' the removal comes before or after.
                    newIndex = rowIndex - 1
                    uiMstStrukturlevel_OpenRow(newIndex)
                    tbl_MstStrukturlevel.Rows.Remove(tbl_MstStrukturlevel.DefaultView(rowIndex).Row)
                Else
                    tbl_MstStrukturlevel.Rows.Remove(tbl_MstStrukturlevel.DefaultView(rowIndex).Row)
                    uiMstStrukturlevel_OpenRow(rowIndex)
                End If
            Else
                tbl_MstStrukturlevel_Temp.Clear()
                tbl_MstStrukturlevel.Rows.Remove(tbl_MstStrukturlevel.DefaultView(rowIndex).Row)
            End If
        Catch oleDBExcep As OleDb.OleDbException
            MessageBox.Show(oleDBExcep.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            dbConn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Loads the buffer with the grid row at rowIndex, matched by the id in that row's id cell. A
    ''' load error is shown here, and the method still returns True and raises FormAfterOpenRow.
    ''' </summary>
    Private Function uiMstStrukturlevel_OpenRow(ByVal rowIndex As Integer) As Boolean
        Dim dbConn As New OleDb.OleDbConnection(DSN)
        Dim strukturlevel_id As String = DgvMstStrukturlevel.Rows(rowIndex).Cells("strukturlevel_id").Value

        Me.Cursor = Cursors.WaitCursor

        ' The id is passed ByRef, so a value changed by a handler is the one that gets loaded.
        RaiseEvent FormBeforeOpenRow(strukturlevel_id)

        Try
            dbConn.Open()
            uiMstStrukturlevel_OpenRowMaster(strukturlevel_id, dbConn)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "MstStrukturlevel: uiMstStrukturlevel_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            dbConn.Close()
        End Try

        RaiseEvent FormAfterOpenRow(strukturlevel_id)

        Me.Cursor = Cursors.Arrow
        Return True
    End Function

    ''' <summary>
    ''' Refills the buffer by passing the select procedure a criteria string on the id. Any single
    ''' quote in the id is doubled so it stays inside the quoted literal; for example, ab'c becomes
    ''' strukturlevel_id='ab''c'.
    ''' </summary>
    Private Function uiMstStrukturlevel_OpenRowMaster(ByVal strukturlevel_id As String, ByVal dbConn As OleDb.OleDbConnection) As Boolean
        Dim oleCmd As New OleDb.OleDbCommand("ms_MstStrukturlevel_Select", dbConn)
        oleCmd.Parameters.Add("@Criteria", OleDb.OleDbType.VarChar)
        oleCmd.Parameters("@Criteria").Value = String.Format("strukturlevel_id='{0}'", Replace(strukturlevel_id, "'", "''"))
        oleCmd.CommandType = CommandType.StoredProcedure

        Dim oleDa As New OleDb.OleDbDataAdapter(oleCmd)

        tbl_MstStrukturlevel_Temp.Clear()

        Try
            ' The bindings are dropped during Fill and rebuilt afterwards, so the controls attach
            ' to the refilled rows.
            BindingStop()
            oleDa.Fill(tbl_MstStrukturlevel_Temp)
            BindingStart()
        Catch ex As Exception
            ' The exception is rethrown with this method's name prefixed, and OpenRow's message
            ' box shows it.
            Throw New Exception("MstStrukturlevel: uiMstStrukturlevel_OpenRowMaster()" & vbNewLine & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' On the data tab, an unlocked form first offers to save pending edits, and Cancel or a failed
    ''' save stops the move. On the list tab, the move happens without a prompt.
    ''' </summary>
    Private Function uiMstStrukturlevel_First() As Boolean
        Dim Message As String = "Data has been changed. " & vbNewLine & _
                                "Save data changes before move to first record ?"
        Dim ConfirmMoving As Boolean

        Select Case Me.ftabMain.SelectedIndex
            Case 1
                If DATA_ISLOCKED = True Then
                    ConfirmMoving = True
                Else
                    ConfirmMoving = uiMstStrukturlevel_ConfirmSaveBeforeMove(Message)
                End If
            Case Else
                ConfirmMoving = True
        End Select

        If ConfirmMoving AndAlso DgvMstStrukturlevel.Rows.Count > 0 Then
            ' Column 1 is the name column. Setting CurrentCell also moves CurrentRow. Nothing moves
            ' on an empty grid.
            DgvMstStrukturlevel.CurrentCell = DgvMstStrukturlevel.Item(1, 0)
            uiMstStrukturlevel_RefreshPosition()
        End If

    End Function
    ''' <summary>
    ''' Moves one row up. At index 0 the position is left unchanged.
    ''' </summary>
    Private Function uiMstStrukturlevel_Prev() As Boolean
        Dim Message As String = "Data has been changed. " & vbNewLine & _
                                "Save data changes before move to previous record ?"
        Dim ConfirmMoving As Boolean

        Select Case Me.ftabMain.SelectedIndex
            Case 1
                If DATA_ISLOCKED = True Then
                    ConfirmMoving = True
                Else
                    ConfirmMoving = uiMstStrukturlevel_ConfirmSaveBeforeMove(Message)
                End If
            Case Else
                ConfirmMoving = True
        End Select

        If ConfirmMoving AndAlso Not DgvMstStrukturlevel.CurrentCell Is Nothing Then
            If DgvMstStrukturlevel.CurrentCell.RowIndex > 0 Then
                DgvMstStrukturlevel.CurrentCell = DgvMstStrukturlevel.Item(1, DgvMstStrukturlevel.CurrentCell.RowIndex - 1)
                uiMstStrukturlevel_RefreshPosition()
            End If

        End If

    End Function
    ''' <summary>
    ''' Moves one row down. At the last index, Count - 1, the position is left unchanged.
    ''' </summary>
    Private Function uiMstStrukturlevel_Next() As Boolean
        Dim Message As String = "Data has been changed. " & vbNewLine & _
                                "Save data changes before move to next record ?"
        Dim ConfirmMoving As Boolean

        Select Case Me.ftabMain.SelectedIndex
            Case 1
                If DATA_ISLOCKED = True Then
                    ConfirmMoving = True
                Else
                    ConfirmMoving = uiMstStrukturlevel_ConfirmSaveBeforeMove(Message)
                End If
            Case Else
                ConfirmMoving = True
        End Select

        If ConfirmMoving AndAlso Not DgvMstStrukturlevel.CurrentCell Is Nothing Then
            If DgvMstStrukturlevel.CurrentCell.RowIndex < DgvMstStrukturlevel.Rows.Count - 1 Then
                DgvMstStrukturlevel.CurrentCell = DgvMstStrukturlevel.Item(1, DgvMstStrukturlevel.CurrentCell.RowIndex + 1)
                uiMstStrukturlevel_RefreshPosition()
            End If
        End If

    End Function
    ''' <summary>
    ''' Moves to the last grid row when the grid is not empty.
    ''' </summary>
    Private Function uiMstStrukturlevel_Last() As Boolean
        Dim Message As String = "Data has been changed. " & vbNewLine & _
                                "Save data changes before move to next record ?"
        Dim ConfirmMoving As Boolean

        Select Case Me.ftabMain.SelectedIndex
            Case 1
                If DATA_ISLOCKED = True Then
                    ConfirmMoving = True
                Else
                    ConfirmMoving = uiMstStrukturlevel_ConfirmSaveBeforeMove(Message)
                End If
            Case Else
                ConfirmMoving = True
        End Select

        If ConfirmMoving AndAlso DgvMstStrukturlevel.Rows.Count > 0 Then
            DgvMstStrukturlevel.CurrentCell = DgvMstStrukturlevel.Item(1, DgvMstStrukturlevel.Rows.Count - 1)
            uiMstStrukturlevel_RefreshPosition()
        End If


    End Function

    ''' <summary>
    ''' On the data tab, reloads the buffer from the grid's new current row. On the list tab nothing
    ''' is loaded, since switching to the data tab opens the current row anyway.
    ''' </summary>
    Private Function uiMstStrukturlevel_RefreshPosition() As Boolean
        Select Case Me.ftabMain.SelectedIndex
            Case 1
                uiMstStrukturlevel_OpenRow(Me.DgvMstStrukturlevel.CurrentRow.Index)
            Case Else
        End Select
    End Function

    ''' <summary>
    ''' Returns whether a record move may go ahead. Yes saves the pending changes the same way Save
    ''' does and allows the move only if the save succeeds. No allows the move and leaves the edits
    ''' to be replaced by the next OpenRow. Cancel blocks the move.
    ''' </summary>
    Private Function uiMstStrukturlevel_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean
        Dim ID As Object = New Object
        Dim SaveResult As FormSaveResult
        Dim MasterDataState As DataRowState
        Dim UiResponse As DialogResult
        Dim chk As Boolean = 0

        ' Starts as False. Only No, a successful save, or no pending changes lets the move proceed.
        uiMstStrukturlevel_ConfirmSaveBeforeMove = False

        ' With no current cell, the result stays False and no prompt appears.
        If Not DgvMstStrukturlevel.CurrentCell Is Nothing Then
            ' Commits text still pending in the bound controls, so GetChanges sees it before
            ' deciding whether to ask.
            Me.BindingContext(tbl_MstStrukturlevel_Temp).EndCurrentEdit()
            Dim objTempChanges As DataTable = tbl_MstStrukturlevel_Temp.GetChanges()


            If Not objTempChanges Is Nothing Then
                UiResponse = MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Select Case UiResponse
                    Case DialogResult.Yes

                        RaiseEvent FormBeforeSave(ID)

                        Try
                            If Not objTempChanges Is Nothing Then
                                ' The first buffer row's state picks insert or update in
                                ' uiMstStrukturlevel_SaveMaster, as in Save.
                                MasterDataState = tbl_MstStrukturlevel_Temp.Rows(0).RowState
                                chk = uiMstStrukturlevel_SaveMaster(ID, objTempChanges, MasterDataState)
                                If chk = False Then Throw New Exception("Cannot Save Master Data")

                                tbl_MstStrukturlevel_Temp.AcceptChanges()
                            End If

                            SaveResult = FormSaveResult.SaveSuccess
                            uiMstStrukturlevel_ConfirmSaveBeforeMove = True

                            If SHOW_SAVE_CONFIRMATION Then
                                MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If

                        Catch ex As Exception
                            SaveResult = FormSaveResult.SaveError
                            MessageBox.Show(ex.Message & vbNewLine _
                            & "Data Cannot Be Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try

                        RaiseEvent FormAfterSave(ID, SaveResult)
                    Case DialogResult.Cancel
                        uiMstStrukturlevel_ConfirmSaveBeforeMove = False
                    Case DialogResult.No
                        uiMstStrukturlevel_ConfirmSaveBeforeMove = True
                End Select
            Else
                uiMstStrukturlevel_ConfirmSaveBeforeMove = True
            End If
        End If
    End Function
#End Region


#Region "Form Misc Function"
    Private Function uiMstStrukturlevel_FormError() As Boolean
        Try

        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return True
        End Try
        Return False
    End Function

#End Region

#Region "Form Command"
    ''' <summary>
    ''' Lays out the form, binds the grid to the list table and the text boxes to the buffer, then
    ''' starts the data tab on a blank new row. The toolbar starts in the list-tab state.
    ''' </summary>
    Private Sub uiMstStrukturlevel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ParamCol As New Collection
        If Not Me.Browser Is Nothing Then
            ParamCol = Me.GetParameterCollection(Me.Parameter)
        End If

        InitLayoutUI()
        Me.DgvMstStrukturlevel.DataSource = tbl_MstStrukturlevel
        ' Stopping before starting means the bindings are added exactly once here.
        BindingStop()
        BindingStart()

        uiMstStrukturlevel_NewData()

        Me.tbtnSave.Enabled = False
        Me.tbtnDel.Enabled = False
        Me.tbtnLoad.Enabled = True
        Me.tbtnQuery.Enabled = True
    End Sub

    ''' <summary>
    ''' Enables the toolbar buttons that fit the chosen tab. Entering the data tab reloads the
    ''' buffer from the grid's current row, or makes a new row when there is none, so unsaved buffer
    ''' edits are replaced without a prompt.
    ''' </summary>
    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged
        Select Case Me.ftabMain.SelectedIndex
            Case 0  'List'
                Me.tbtnSave.Enabled = False
                Me.tbtnDel.Enabled = False
                Me.tbtnLoad.Enabled = True
                Me.tbtnQuery.Enabled = True
                Me.ftabMain.TabPages(0).BackColor = Color.White
                Me.ftabMain.TabPages(1).BackColor = Color.Gainsboro
            Case 1  'Data'
                Me.tbtnSave.Enabled = True
                Me.tbtnDel.Enabled = True
                Me.tbtnLoad.Enabled = False
                Me.tbtnQuery.Enabled = False
                Me.ftabMain.TabPages(0).BackColor = Color.Gainsboro
                Me.ftabMain.TabPages(1).BackColor = Color.White
                If Not Me.DgvMstStrukturlevel.CurrentRow Is Nothing Then
                    uiMstStrukturlevel_OpenRow(Me.DgvMstStrukturlevel.CurrentRow.Index)
                Else
                    uiMstStrukturlevel_NewData()
                End If
        End Select

    End Sub

    Private Sub DgvMstStrukturlevel_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstStrukturlevel.CellDoubleClick
        ' Double-clicks on the header row or header column, which have index -1, are ignored.
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then Exit Sub
        If Not Me.DgvMstStrukturlevel.CurrentRow Is Nothing Then
            ' Changing the tab is enough to open the row, because ftabMain_SelectedIndexChanged
            ' loads the current grid row.
            Me.ftabMain.SelectedIndex = 1
        End If
    End Sub
#End Region
End Class
