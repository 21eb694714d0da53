' Maintains one master table on a two-tab form: tab 0 lists rows in a read-only grid bound to
' tbl_MstSub1, and tab 1 edits a single record held in tbl_MstSub1_Temp through data-bound
' controls. Each toolbar override inherited from uiBase shows a wait cursor, calls a uiMstSub1_*
' routine and returns the base result. Opening a record reads it again by id into the temp table
' and rebinds the controls. Saving sends the temp table's changes through insert and update
' procedures, then merges the saved row back into the grid table. Navigation moves the grid's
' current cell and, on the edit tab, asks whether to save pending edits before reloading. Private
' events wrap new, open, save and delete, and handlers on them change whether the id box can be
' edited.
Imports System.Windows.Forms

Public Class uiMstSub1
    Inherits uiBase

    ''' <summary>
    ''' Used as the caption of the confirmation, error and question boxes this form shows.
    ''' </summary>
    Private Const mUiName As String = "MstSub1"
    ''' <summary>
    ''' When True, the "Data Saved" and "no changes" boxes appear after a save; failure boxes appear
    ''' either way.
    ''' </summary>
    Private Const SHOW_SAVE_CONFIRMATION As Boolean = True

    ''' <summary>
    ''' These events are raised only inside this class; the id arguments are ByRef, so a handler can
    ''' replace the value the caller passes on. Only FormAfterSave, FormBeforeNew and
    ''' FormBeforeOpenRow have handlers here.
    ''' </summary>
    Private Event FormBeforeOpenRow(ByRef id As Object)
    Private Event FormAfterOpenRow(ByRef id As Object)
    Private Event FormBeforeSave(ByRef id As Object)
    Private Event FormAfterSave(ByRef id As Object, ByVal result As FormSaveResult)
    Private Event FormBeforeNew()
    Private Event FormBeforeDelete(ByRef id As Object)
    Private Event FormAfterDelete(ByRef id As Object)

    ''' <summary>
    ''' Mirrors the search panel's visibility and is set only in btnQuery_Click.
    ''' </summary>
    Private FILTER_QUERY_MODE As Boolean
    ''' <summary>
    ''' When True, navigation on the edit tab moves without asking to save pending edits.
    ''' </summary>
    Private DATA_ISLOCKED As Boolean                    ' Data Is Locked

    Private objFormError As New ErrorProvider
    ' ------------------------------------------------ Temporary Object

    ' ------------------------------------------------ interface from & to other UI
    Private tbl_MstSub1 As DataTable = clsDataset.CreateTblMstSub1()

    ' ------------------------------------------------ Temporary Data
    Private tbl_MstSub1_Temp As DataTable = clsDataset.CreateTblMstSub1()

    ''' <summary>
    ''' Toggles the search panel and keeps the toolbar button's check state and FILTER_QUERY_MODE in
    ''' step with it, so a second click undoes the first.
    ''' </summary>
    Public Overrides Function btnQuery_Click() As Boolean

        PnlDfSearch.Visible = Not (PnlDfSearch.Visible)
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
    ''' If the list tab is showing, the form first switches to the edit tab; that raises
    ''' SelectedIndexChanged, which opens the current row or a blank one. uiMstSub1_NewData then
    ''' clears the temp table again, so the end state is always a single blank row.
    ''' </summary>
    Public Overrides Function btnNew_Click() As Boolean

        Me.Cursor = Cursors.WaitCursor
        If ftabMain.SelectedIndex = 0 Then
            ftabMain.SelectedIndex = 1
        End If
        uiMstSub1_NewData()
        Me.Cursor = Cursors.Arrow

        Return MyBase.btnNew_Click()
    End Function

    Public Overrides Function btnLoad_Click() As Boolean

        Me.Cursor = Cursors.WaitCursor
        ' Reloads the whole grid table; the edit tab's record is left as it was.
        uiMstSub1_Retrieve()
        Me.Cursor = Cursors.Arrow

        Return MyBase.btnLoad_Click()
    End Function

    Public Overrides Function btnSave_Click() As Boolean

        ' A True result from the form check means validation failed, so the save is skipped and
        ' the base handler is not called.
        If uiMstSub1_FormError() Then
            Return True
        End If
        Me.Cursor = Cursors.WaitCursor
        uiMstSub1_Save()
        Me.Cursor = Cursors.Arrow

        Return MyBase.btnSave_Click()
    End Function

    Public Overrides Function btnPrint_Click() As Boolean

        Me.Cursor = Cursors.WaitCursor
        uiMstSub1_Print()
        Me.Cursor = Cursors.Arrow

        Return MyBase.btnPrint_Click()
    End Function

    Public Overrides Function btnDel_Click() As Boolean

        Me.Cursor = Cursors.WaitCursor
        uiMstSub1_Delete()
        Me.Cursor = Cursors.Arrow

        Return MyBase.btnDel_Click()
    End Function

    ''' <summary>
    ''' The four navigation buttons share one pattern: the routine they call may show a save prompt,
    ''' and it moves only if that prompt allows it.
    ''' </summary>
    Public Overrides Function btnFirst_Click() As Boolean

        Me.Cursor = Cursors.WaitCursor
        uiMstSub1_First()
        Me.Cursor = Cursors.Arrow

        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnPrev_Click() As Boolean

        Me.Cursor = Cursors.WaitCursor
        uiMstSub1_Prev()
        Me.Cursor = Cursors.Arrow

        Return MyBase.btnPrev_Click()
    End Function

    Public Overrides Function btnNext_Click() As Boolean

        Me.Cursor = Cursors.WaitCursor
        uiMstSub1_Next()
        Me.Cursor = Cursors.Arrow

        Return MyBase.btnNext_Click()
    End Function

    Public Overrides Function btnLast_Click() As Boolean

        Me.Cursor = Cursors.WaitCursor
        uiMstSub1_Last()
        Me.Cursor = Cursors.Arrow

        Return MyBase.btnLast_Click()
    End Function

    ''' <summary>
    ''' Builds the eight grid columns and binds each one to a table column through DataPropertyName.
    ''' The navigation routines select column index 1 (the name column) of the target row, so
    ''' reordering these columns changes which cell gets focus. Per-column ReadOnly = False has no
    ''' effect here because the whole grid is made read-only below.
    ''' </summary>
    Private Function FormatDgvMstSub1(ByRef objDgv As DataGridView) As Boolean


        Dim dgvTextBoxColumn1 As New DataGridViewTextBoxColumn
        Dim dgvTextBoxColumn2 As New DataGridViewTextBoxColumn
        Dim dgvTextBoxColumn3 As New DataGridViewTextBoxColumn
        Dim dgvTextBoxColumn4 As New DataGridViewTextBoxColumn
        Dim dgvTextBoxColumn5 As New DataGridViewTextBoxColumn
        Dim dgvTextBoxColumn6 As New DataGridViewTextBoxColumn
        Dim dgvTextBoxColumn7 As New DataGridViewTextBoxColumn
        Dim dgvcheckBoxColumn1 As New DataGridViewCheckBoxColumn

        ' ===============================================================

        dgvTextBoxColumn1.Name = "sub1_id"
        dgvTextBoxColumn1.HeaderText = "ID"
        dgvTextBoxColumn1.DataPropertyName = "sub1_id"
        dgvTextBoxColumn1.Width = 100
        dgvTextBoxColumn1.Visible = True
        dgvTextBoxColumn1.ReadOnly = False

        dgvTextBoxColumn2.Name = "sub1_name"
        dgvTextBoxColumn2.HeaderText = "Nama"
        dgvTextBoxColumn2.DataPropertyName = "sub1_name"
        dgvTextBoxColumn2.Width = 100
        dgvTextBoxColumn2.Visible = True
        dgvTextBoxColumn2.ReadOnly = False

        dgvTextBoxColumn3.Name = "sub1_descr"
        dgvTextBoxColumn3.HeaderText = "Descr"
        dgvTextBoxColumn3.DataPropertyName = "sub1_descr"
        dgvTextBoxColumn3.Width = 100
        dgvTextBoxColumn3.Visible = True
        dgvTextBoxColumn3.ReadOnly = False

        dgvTextBoxColumn4.Name = "sub1_field1"
        dgvTextBoxColumn4.HeaderText = "Field1"
        dgvTextBoxColumn4.DataPropertyName = "sub1_field1"
        dgvTextBoxColumn4.Width = 100
        dgvTextBoxColumn4.Visible = True
        dgvTextBoxColumn4.ReadOnly = False

        dgvTextBoxColumn5.Name = "sub1_field2"
        dgvTextBoxColumn5.HeaderText = "Field2"
        dgvTextBoxColumn5.DataPropertyName = "sub1_field2"
        dgvTextBoxColumn5.Width = 100
        dgvTextBoxColumn5.Visible = True
        dgvTextBoxColumn5.ReadOnly = False

        dgvTextBoxColumn6.Name = "sub1_field3"
        dgvTextBoxColumn6.HeaderText = "Field3"
        dgvTextBoxColumn6.DataPropertyName = "sub1_field3"
        dgvTextBoxColumn6.Width = 100
        dgvTextBoxColumn6.Visible = True
        dgvTextBoxColumn6.ReadOnly = False

        dgvTextBoxColumn7.Name = "sub1_field4"
        dgvTextBoxColumn7.HeaderText = "Field4"
        dgvTextBoxColumn7.DataPropertyName = "sub1_field4"
        dgvTextBoxColumn7.Width = 100
        dgvTextBoxColumn7.Visible = True
        dgvTextBoxColumn7.ReadOnly = False

        dgvcheckBoxColumn1.Name = "sub1_isdisabled"
        dgvcheckBoxColumn1.HeaderText = "Disabled"
        dgvcheckBoxColumn1.DataPropertyName = "sub1_isdisabled"
        dgvcheckBoxColumn1.Width = 100
        dgvcheckBoxColumn1.Visible = True
        dgvcheckBoxColumn1.ReadOnly = False

        ' ================================================== BELOW THIS ROW DO NOT MODIFIED/EDITED/DELETED

        objDgv.Columns.Clear()
        ' The columns are cleared first so that calling this again replaces them instead of adding
        ' a duplicate set.
        objDgv.Columns.AddRange(New DataGridViewColumn() { _
                                                     dgvTextBoxColumn1, _
                                                     dgvTextBoxColumn2, _
                                                     dgvTextBoxColumn3, _
                                                     dgvTextBoxColumn4, _
                                                     dgvTextBoxColumn5, _
                                                     dgvTextBoxColumn6, _
                                                     dgvTextBoxColumn7, _
                                                     dgvcheckBoxColumn1 _
                                                    })

        ' The grid is for browsing only; adding, deleting and editing happen through the bound
        ' controls on the edit tab.
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False

        objDgv.ReadOnly = True
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
    End Function

    Private Function InitLayoutUI() As Boolean

        ' Initialize anchor properties
        ftabMain.Anchor = AnchorStyles.Bottom
        ' AnchorStyles values are distinct bit flags (Top 1, Bottom 2, Left 4, Right 8), so adding
        ' them gives 15, the same as Or-ing all four. Adding the same flag twice would give a
        ' different and wrong value.
        ftabMain.Anchor += AnchorStyles.Top
        ftabMain.Anchor += AnchorStyles.Right
        ftabMain.Anchor += AnchorStyles.Left

        ' Tab 1 starts in the gray "inactive" color, which matches the scheme SelectedIndexChanged
        ' applies when tab 0 is selected.
        ftabMain.TabPages.Item(1).BackColor = Color.Gainsboro

        ' set the search panel to invisible
        PnlDfSearch.Dock = DockStyle.Top
        ' The search panel stays hidden until btnQuery_Click toggles it.
        PnlDfSearch.Visible = False

        PnlDfMain.Dock = DockStyle.Fill
        DgvMstSub1.Dock = DockStyle.Fill
        Me.FormatDgvMstSub1(DgvMstSub1)

    End Function

    ''' <summary>
    ''' Removes every control binding. BindingStart must be preceded by this, because WinForms
    ''' rejects a second binding to the same control property.
    ''' </summary>
    Private Function BindingStop() As Boolean

        obj_Sub1_id.DataBindings.Clear()
        obj_Sub1_name.DataBindings.Clear()
        obj_Sub1_descr.DataBindings.Clear()
        obj_Sub1_field1.DataBindings.Clear()
        obj_Sub1_field2.DataBindings.Clear()
        obj_Sub1_field3.DataBindings.Clear()
        obj_Sub1_field4.DataBindings.Clear()
        obj_Sub1_isdisabled.DataBindings.Clear()

        Return True

    End Function

    ''' <summary>
    ''' Binds each edit control to tbl_MstSub1_Temp, so the controls show whichever row
    ''' BindingContext(tbl_MstSub1_Temp) is positioned on. The disabled flag is bound to Checked,
    ''' and every other field is bound to Text.
    ''' </summary>
    Private Function BindingStart() As Boolean

        obj_Sub1_id.DataBindings.Add _
                    (New Binding("Text", tbl_MstSub1_Temp, "sub1_id"))
        obj_Sub1_name.DataBindings.Add _
                    (New Binding("Text", tbl_MstSub1_Temp, "sub1_name"))
        obj_Sub1_descr.DataBindings.Add _
                    (New Binding("Text", tbl_MstSub1_Temp, "sub1_descr"))
        obj_Sub1_field1.DataBindings.Add _
                    (New Binding("Text", tbl_MstSub1_Temp, "sub1_field1"))
        obj_Sub1_field2.DataBindings.Add _
                    (New Binding("Text", tbl_MstSub1_Temp, "sub1_field2"))
        obj_Sub1_field3.DataBindings.Add _
                    (New Binding("Text", tbl_MstSub1_Temp, "sub1_field3"))
        obj_Sub1_field4.DataBindings.Add _
                    (New Binding("Text", tbl_MstSub1_Temp, "sub1_field4"))
        obj_Sub1_isdisabled.DataBindings.Add _
            (New Binding("Checked", tbl_MstSub1_Temp, "sub1_isdisabled"))

        Return True

    End Function

    Private Function uiMstSub1_NewData() As Boolean

        ' The handler for this event unlocks the id box before the blank row appears.
        RaiseEvent FormBeforeNew()

        ' Clearing the table first keeps the temp table at one row at most, which Save and Delete
        ' rely on when they read Rows(0).
        tbl_MstSub1_Temp.Clear()
        Me.BindingContext(tbl_MstSub1_Temp).EndCurrentEdit()

        ' AddNew puts a blank pending row behind the bound controls. It becomes an Added row once
        ' EndCurrentEdit runs, which Save does first, so GetChanges then reports it as an insert.
        ' On failure only the exception's Source is shown.
        Try
            ' add new row
            Me.BindingContext(tbl_MstSub1_Temp).AddNew()
        Catch ex As Exception
            MessageBox.Show(ex.Source)
        End Try

    End Function

    Private Function uiMstSub1_Retrieve() As Boolean

        Dim strwhere As String = ""

        ' Clearing the table before the fill stops rows from an earlier load from lingering or
        ' being duplicated. If DataFill throws, the message is shown and the grid is left empty.
        tbl_MstSub1.Clear()
        Try
            Me.DataFill(tbl_MstSub1, "ms_MstSub1_Select", strwhere, "")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Saves the record being edited. The steps are: raise FormBeforeSave, commit the bound edits,
    ''' collect the changes, write them through uiMstSub1_SaveMaster, mark the temp table clean,
    ''' report the result, then raise FormAfterSave with the outcome.
    ''' </summary>
    Private Function uiMstSub1_Save() As Boolean

        Dim ok As Boolean
        ' A placeholder that handlers receive ByRef. When there are changes, it is replaced by the
        ' id from row 0 and then by the id SaveMaster returns.
        Dim objID As Object = New Object()
        Dim tbl_Changes As DataTable
        Dim RowState As DataRowState
        Dim rowIDX As Integer = 0
        Dim SaveResult As FormSaveResult

        ' The "Before Save" event runs before the current edit is committed, so its handlers see
        ' the record as it was before the user's last typed value was pushed into the row.
        Me.Cursor = Cursors.WaitCursor

        ' > Raise Event Before Save
        '   to make a custom Collection / ArrayList which will be sent as a
        '   parameter of uiMstSub1_SaveMaster() function
        RaiseEvent FormBeforeSave(objID)
        ' > End End of Event: Before Save

        Me.BindingContext(tbl_MstSub1_Temp).EndCurrentEdit()
        ' EndCurrentEdit (just above) pushes the controls' pending values into the row; without
        ' it, the last edited field would be missing from GetChanges. GetChanges returns Nothing
        ' when no row is Added or Modified, and that leads to the Nochanges branch.
        tbl_Changes = tbl_MstSub1_Temp.GetChanges()

        If Not (tbl_Changes Is Nothing) Then
            Try

                ' The row state is read before SaveMaster runs, because SaveMaster clears and
                ' refills the temp table. Added leads to an insert and a grid append, and Modified
                ' leads to an update and a grid row replacement.
                RowState = tbl_MstSub1_Temp.Rows(0).RowState
                objID = tbl_MstSub1_Temp.Rows(0).Item("sub1_id")

                If Not (tbl_Changes Is Nothing) Then
                    ok = Me.uiMstSub1_SaveMaster(objID, tbl_Changes, RowState)
                    If Not (ok) Then
                        Throw New Exception("Error: Saving Master Data at Me.uiMstSub1_SaveMaster(tbl_MstSub1_Temp_Changes)")
                    Else
                        ' Marks the temp rows Unchanged, so saving again without edits takes the
                        ' Nochanges branch.
                        tbl_MstSub1_Temp.AcceptChanges()
                    End If
                End If

                SaveResult = FormSaveResult.SaveSuccess
                If SHOW_SAVE_CONFIRMATION Then MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Catch ex As Exception
                ' Any failure, including a False result from SaveMaster turned into an exception
                ' above, ends here. The temp table keeps its pending changes, so the user can
                ' correct them and save again.
                SaveResult = FormSaveResult.SaveError
                MessageBox.Show("Data Cannot Be Saved" + vbNewLine + ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            SaveResult = FormSaveResult.Nochanges
            If SHOW_SAVE_CONFIRMATION Then MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End If

        ' > Raise Event After Save
        RaiseEvent FormAfterSave(objID, SaveResult)
        ' > End End of Event

        Me.Cursor = Cursors.Arrow

    End Function

    ''' <summary>
    ''' Writes the changed rows with an OleDbDataAdapter that picks a command for each row by its
    ''' state: Added rows use ms_MstSub1_Insert and Modified rows use ms_MstSub1_Update. Each
    ''' parameter takes its value from the row through its SourceColumn. On success it returns the
    ''' saved id through sub1_id, refreshes the temp table and updates the grid table; on failure it
    ''' shows the error and returns False without touching the grid.
    ''' </summary>
    Private Function uiMstSub1_SaveMaster(ByRef sub1_id As Object, _
                                          ByVal objTbl As DataTable, _
                                          ByVal MasterDataState As DataRowState) As Boolean

        Dim Index As Integer

        Dim DBConn As New OleDb.OleDbConnection(DSN)
        ' Insert command
        Dim dbInsCmd As New OleDb.OleDbCommand("ms_MstSub1_Insert", DBConn)
        dbInsCmd.CommandType = CommandType.StoredProcedure
        ' Add insert params
        dbInsCmd.Parameters.Add(New OleDb.OleDbParameter("@sub1_id", OleDb.OleDbType.VarWChar, 14, "sub1_id"))
        dbInsCmd.Parameters.Add(New OleDb.OleDbParameter("@sub1_name", OleDb.OleDbType.VarWChar, 100, "sub1_name"))
        dbInsCmd.Parameters.Add(New OleDb.OleDbParameter("@sub1_descr", OleDb.OleDbType.VarWChar, 510, "sub1_descr"))
        dbInsCmd.Parameters.Add(New OleDb.OleDbParameter("@sub1_field1", OleDb.OleDbType.VarWChar, 100, "sub1_field1"))
        dbInsCmd.Parameters.Add(New OleDb.OleDbParameter("@sub1_field2", OleDb.OleDbType.VarWChar, 100, "sub1_field2"))
        dbInsCmd.Parameters.Add(New OleDb.OleDbParameter("@sub1_field3", OleDb.OleDbType.VarWChar, 100, "sub1_field3"))
        dbInsCmd.Parameters.Add(New OleDb.OleDbParameter("@sub1_field4", OleDb.OleDbType.VarWChar, 100, "sub1_field4"))
        dbInsCmd.Parameters.Add(New OleDb.OleDbParameter("@sub1_isdisabled", OleDb.OleDbType.Boolean, 1, "sub1_isdisabled"))

        ' Update command
        Dim dbUpdtCmd As New OleDb.OleDbCommand("ms_MstSub1_Update", DBConn)
        dbUpdtCmd.CommandType = CommandType.StoredProcedure
        ' Add Update params
        dbUpdtCmd.Parameters.Add(New OleDb.OleDbParameter("@sub1_id", OleDb.OleDbType.VarWChar, 14, "sub1_id"))
        dbUpdtCmd.Parameters.Add(New OleDb.OleDbParameter("@sub1_name", OleDb.OleDbType.VarWChar, 100, "sub1_name"))
        dbUpdtCmd.Parameters.Add(New OleDb.OleDbParameter("@sub1_descr", OleDb.OleDbType.VarWChar, 510, "sub1_descr"))
        dbUpdtCmd.Parameters.Add(New OleDb.OleDbParameter("@sub1_field1", OleDb.OleDbType.VarWChar, 100, "sub1_field1"))
        dbUpdtCmd.Parameters.Add(New OleDb.OleDbParameter("@sub1_field2", OleDb.OleDbType.VarWChar, 100, "sub1_field2"))
        dbUpdtCmd.Parameters.Add(New OleDb.OleDbParameter("@sub1_field3", OleDb.OleDbType.VarWChar, 100, "sub1_field3"))
        dbUpdtCmd.Parameters.Add(New OleDb.OleDbParameter("@sub1_field4", OleDb.OleDbType.VarWChar, 100, "sub1_field4"))
        dbUpdtCmd.Parameters.Add(New OleDb.OleDbParameter("@sub1_isdisabled", OleDb.OleDbType.Boolean, 1, "sub1_isdisabled"))

        ' Prepare an 'OleDbDataAdapter' to save data.
        ' Set Insert & Update SQL Command Behavoir.
        Dim dbDtAdp As New OleDb.OleDbDataAdapter()
        ' Only update and insert commands are set, so only Added and Modified rows can be written
        ' through this adapter.
        dbDtAdp.UpdateCommand = dbUpdtCmd
        dbDtAdp.InsertCommand = dbInsCmd

        ' Update writes each changed row and then accepts the changes in objTbl, which is a copy,
        ' so its rows become Unchanged. The id is then read back from row 0 of that copy.
        Try
            ' Open Connection
            DBConn.Open()
            ' Save data set changes back to the database.
            dbDtAdp.Update(objTbl)
            ' Main key updated
            sub1_id = objTbl.Rows(0).Item("sub1_id")

            ' The temp table's contents are replaced with the saved copy, so the bound controls
            ' show the values that were written.
            tbl_MstSub1_Temp.Clear()
            tbl_MstSub1_Temp.Merge(objTbl)

        Catch dbExcept As OleDb.OleDbException
            System.Windows.Forms.MessageBox.Show(dbExcept.Message, "OLE DB Error", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
            Return False
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
            Return False
        Finally
            ' The connection is closed on both success and failure. The early Return False paths
            ' skip the grid refresh below.
            DBConn.Close()
        End Try

        ' Execute Success, refresh the list
        If MasterDataState = DataRowState.Added Then
            ' ---------------------------------------------------- MERGE
            tbl_MstSub1.Merge(objTbl)
        ElseIf MasterDataState = DataRowState.Modified Then
            ' ---------------------------------------------------- UPDATE
            Index = Me.BindingContext(tbl_MstSub1).Position
            ' For an update, the row at the grid's currency position is removed through
            ' DefaultView, so that a sorted view index maps to the right table row. The saved copy
            ' is then merged in, which appends it. For an insert, the merge alone appends the new
            ' row.
            tbl_MstSub1.Rows.Remove(tbl_MstSub1.DefaultView(Index).Row)
            tbl_MstSub1.Merge(objTbl)
        End If
        ' Setting Position to Count is clamped by the currency manager to the last row, which is
        ' where the merged row sits. Example: with 5 rows and row 2 being edited, the remove
        ' leaves 4, the merge makes 5, and Position 5 is clamped to 4.
        Me.BindingContext(tbl_MstSub1).Position = Me.BindingContext(tbl_MstSub1).Count

        Return True

    End Function

    Private Function uiMstSub1_Print() As Boolean


    End Function

    ''' <summary>
    ''' Asks for confirmation and deletes the record under the grid's current row. The record must
    ''' be one loaded from the database: if the temp table is empty or holds an unsaved Added row,
    ''' no prompt appears. The before and after events fire in either case.
    ''' </summary>
    Private Function uiMstSub1_Delete() As Boolean

        Dim DlgRes As String = ""
        Dim objID As Object = New Object()

        Me.Cursor = Cursors.WaitCursor

        RaiseEvent FormBeforeDelete(objID)

        Me.Cursor = Cursors.WaitCursor
        If Not (DgvMstSub1.CurrentRow Is Nothing) AndAlso Not (tbl_MstSub1_Temp.Rows.Count = 0 OrElse tbl_MstSub1_Temp.Rows(0).RowState = DataRowState.Added) Then
            DlgRes = MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If DlgRes = vbYes Then
                uiMstSub1_DeleteRow(DgvMstSub1.CurrentRow.Index)
            End If
        End If

        RaiseEvent FormAfterDelete(objID)

        Me.Cursor = Cursors.Arrow

    End Function

    ''' <summary>
    ''' Deletes the record whose id is in the given grid row, then chooses which row to show next.
    ''' The procedure expects every column parameter, but only the id carries a value and the rest
    ''' are sent as DBNull.
    ''' </summary>
    Private Function uiMstSub1_DeleteRow(ByVal rowIndex As Integer) As Boolean

        Dim Index As Integer
        Dim DBConn As New OleDb.OleDbConnection(DSN)
        Dim IDCRecord As String = DgvMstSub1.Rows(rowIndex).Cells("sub1_id").Value
        ' --
        Dim cmdDelete As New OleDb.OleDbCommand("ms_MstSub1_Delete", DBConn)
        cmdDelete.CommandType = CommandType.StoredProcedure
        ' Add Parameters
        cmdDelete.Parameters.Add(New OleDb.OleDbParameter("@sub1_id", OleDb.OleDbType.VarWChar, 14))
        cmdDelete.Parameters.Item("@sub1_id").Value = IDCRecord
        cmdDelete.Parameters.Add(New OleDb.OleDbParameter("@sub1_name", OleDb.OleDbType.VarWChar, 100))
        cmdDelete.Parameters.Item("@sub1_name").Value = DBNull.Value
        cmdDelete.Parameters.Add(New OleDb.OleDbParameter("@sub1_descr", OleDb.OleDbType.VarWChar, 510))
        cmdDelete.Parameters.Item("@sub1_descr").Value = DBNull.Value
        cmdDelete.Parameters.Add(New OleDb.OleDbParameter("@sub1_field1", OleDb.OleDbType.VarWChar, 100))
        cmdDelete.Parameters.Item("@sub1_field1").Value = DBNull.Value
        cmdDelete.Parameters.Add(New OleDb.OleDbParameter("@sub1_field2", OleDb.OleDbType.VarWChar, 100))
        cmdDelete.Parameters.Item("@sub1_field2").Value = DBNull.Value
        cmdDelete.Parameters.Add(New OleDb.OleDbParameter("@sub1_field3", OleDb.OleDbType.VarWChar, 100))
        cmdDelete.Parameters.Item("@sub1_field3").Value = DBNull.Value
        cmdDelete.Parameters.Add(New OleDb.OleDbParameter("@sub1_field4", OleDb.OleDbType.VarWChar, 100))
        cmdDelete.Parameters.Item("@sub1_field4").Value = DBNull.Value
        cmdDelete.Parameters.Add(New OleDb.OleDbParameter("@sub1_isdisabled", OleDb.OleDbType.Boolean, 1))
        cmdDelete.Parameters.Item("@sub1_isdisabled").Value = DBNull.Value

        ' If the procedure throws, the local tables are left untouched and only the message is
        ' shown.
        Try
            ' Open connection.
            DBConn.Open()
            ' Execute query.
            cmdDelete.ExecuteNonQuery()

            ' OpenRow reads the id from a grid row index, so the order of steps matters. For the
            ' first row (0 of 0..4), row 1 is opened before row 0 is removed. For the last row
            ' (4), row 3 is opened before row 4 is removed. For a middle row (2), the row is
            ' removed first, so the former row 3 moves into index 2 and is then opened. This
            ' relies on the grid's row order matching DefaultView order.
            If DgvMstSub1.Rows.Count > 1 Then
                If rowIndex = 0 Then
                    Index = rowIndex + 1
                    uiMstSub1_OpenRow(Index)
                    tbl_MstSub1.Rows.Remove(tbl_MstSub1.DefaultView(rowIndex).Row)
                ElseIf rowIndex = DgvMstSub1.Rows.Count - 1 Then
                    Index = rowIndex - 1
                    uiMstSub1_OpenRow(Index)
                    tbl_MstSub1.Rows.Remove(tbl_MstSub1.DefaultView(rowIndex).Row)
                Else
                    tbl_MstSub1.Rows.Remove(tbl_MstSub1.DefaultView(rowIndex).Row)
                    uiMstSub1_OpenRow(rowIndex)
                End If
            Else
                ' When only one row existed, the edit controls are emptied and nothing is opened.
                tbl_MstSub1_Temp.Clear()
                tbl_MstSub1.Rows.Remove(tbl_MstSub1.DefaultView(rowIndex).Row)
            End If

        Catch dbExcept As OleDb.OleDbException
            System.Windows.Forms.MessageBox.Show(dbExcept.Message, "OLE DB Error", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        Finally
            DBConn.Close()
        End Try

    End Function

    ''' <summary>
    ''' Loads the record behind a grid row into the temp table. It reads the id from the grid cell,
    ''' raises FormBeforeOpenRow (whose handler locks the id box), fills the table over its own
    ''' connection and then raises FormAfterOpenRow. Errors are shown in a box, and the function
    ''' returns True even when the load fails.
    ''' </summary>
    Private Function uiMstSub1_OpenRow(ByVal rowIndex As Integer) As Boolean

        Dim DBConn As New OleDb.OleDbConnection(DSN)
        Dim sub1_id As String = DgvMstSub1.Rows(rowIndex).Cells("sub1_id").Value

        Me.Cursor = Cursors.WaitCursor

        RaiseEvent FormBeforeOpenRow(sub1_id)

        ' The connection is opened here and passed in, so the adapter in OpenRowMaster uses it and
        ' leaves it open; the Finally block below closes it.
        Try
            ' Open connection.
            DBConn.Open()
            ' 
            Call Me.uiMstSub1_OpenRowMaster(sub1_id, DBConn)

        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, "MstSub1: uiMstSub1_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            DBConn.Close()
        End Try

        RaiseEvent FormAfterOpenRow(sub1_id)

        Me.Cursor = Cursors.Arrow

        Return True

    End Function

    ''' <summary>
    ''' Calls the select procedure with a single criteria string instead of a typed id parameter.
    ''' Single quotes in the id are doubled so the value stays inside the quoted literal: for
    ''' example, AB'C becomes sub1_id='AB''C'.
    ''' </summary>
    Private Function uiMstSub1_OpenRowMaster(ByVal sub1_id As String, ByVal dbConn As OleDb.OleDbConnection) As Boolean

        Dim dbCmd As New OleDb.OleDbCommand("ms_MstSub1_Select", dbConn)
        dbCmd.Parameters.Add("@Criteria", OleDb.OleDbType.VarChar)
        dbCmd.Parameters.Item("@Criteria").Value = String.Format("sub1_id='{0}'", _
                                                                 Replace(sub1_id, "'", "''"))
        dbCmd.CommandType = CommandType.StoredProcedure
        Dim objDataAdp As New OleDb.OleDbDataAdapter(dbCmd)

        ' Clearing the table first means the temp table holds only what this fetch returns.
        tbl_MstSub1_Temp.Clear()

        Try

            ' The bindings are dropped before Fill and rebuilt afterwards, so the controls are
            ' attached to the refilled table at its first row. If Fill throws, BindingStart is
            ' skipped and the controls stay unbound until the next successful open. The error is
            ' wrapped with this routine's name and handled in OpenRow.
            Call Me.BindingStop()
            objDataAdp.Fill(tbl_MstSub1_Temp)
            Call Me.BindingStart()

        Catch ex As Exception
            Throw New Exception("MstSub1: uiMstSub1_OpenRowMaster()" & vbNewLine & ex.Message)
        End Try

    End Function

    Private Function uiMstSub1_First() As Boolean

        Dim Msg As String = _
            "Data has been changed. " & vbNewLine & _
            "Save data changes before move to first record ?"

        Dim SaveFirst As Boolean

        ' On the edit tab, a move needs the save prompt to allow it, unless the data is locked. On
        ' the list tab the grid moves freely, because nothing is being edited.
        Select Case ftabMain.SelectedIndex
            Case 1
                If DATA_ISLOCKED Then
                    SaveFirst = True
                Else
                    SaveFirst = Me.uiMstSub1_ConfirmSaveBeforeMove(Msg)
                End If
            Case Else
                SaveFirst = True
        End Select

        ' Row 0 exists only when the grid has rows. After the cell moves, RefreshPosition reloads
        ' the edit controls, but only when the edit tab is showing.
        If SaveFirst AndAlso DgvMstSub1.Rows.Count > 0 Then
            DgvMstSub1.CurrentCell = DgvMstSub1.Item(1, 0)
            Call Me.uiMstSub1_RefreshPosition()
        End If

    End Function

    Private Function uiMstSub1_Prev() As Boolean

        Dim Msg As String = _
            "Data has been changed. " & vbNewLine & _
            "Save data changes before move to previous record ?"

        Dim savePrev As Boolean

        Select Case ftabMain.SelectedIndex
            Case 1
                If DATA_ISLOCKED Then
                    savePrev = True
                Else
                    savePrev = Me.uiMstSub1_ConfirmSaveBeforeMove(Msg)
                End If
            Case Else
                savePrev = True
        End Select

        ' Prev needs a current cell and does nothing when already on row 0.
        If savePrev AndAlso Not DgvMstSub1.CurrentCell Is Nothing Then
            If DgvMstSub1.CurrentCell.RowIndex > 0 Then
                DgvMstSub1.CurrentCell = DgvMstSub1.Item(1, DgvMstSub1.CurrentCell.RowIndex - 1)
                Call Me.uiMstSub1_RefreshPosition()
            End If
        End If

    End Function

    Private Function uiMstSub1_Next() As Boolean

        Dim Msg As String = _
                "Data has been changed. " & vbNewLine & _
                "Save data changes before move to next record ?"

        Dim saveNext As Boolean

        Select Case ftabMain.SelectedIndex
            Case 1
                If DATA_ISLOCKED Then
                    saveNext = True
                Else
                    saveNext = Me.uiMstSub1_ConfirmSaveBeforeMove(Msg)
                End If
            Case Else
                saveNext = True
        End Select

        If saveNext AndAlso Not DgvMstSub1.CurrentCell Is Nothing Then
            ' Moves only when a later row exists; for example, with 5 rows, RowIndex 4 is the last
            ' and is not moved past.
            If DgvMstSub1.CurrentCell.RowIndex < DgvMstSub1.Rows.Count - 1 Then
                DgvMstSub1.CurrentCell = DgvMstSub1.Item(1, DgvMstSub1.CurrentCell.RowIndex + 1)
                Call Me.uiMstSub1_RefreshPosition()
            End If
        End If

    End Function

    Private Function uiMstSub1_Last() As Boolean

        Dim Msg As String = _
                    "Data has been changed. " & vbNewLine & _
                    "Save data changes before move to next record ?"

        Dim SaveLast As Boolean

        Select Case ftabMain.SelectedIndex
            Case 1
                If DATA_ISLOCKED Then
                    SaveLast = True
                Else
                    SaveLast = Me.uiMstSub1_ConfirmSaveBeforeMove(Msg)
                End If
            Case Else
                SaveLast = True
        End Select

        If SaveLast AndAlso DgvMstSub1.Rows.Count > 0 Then
            ' Jumps to the last grid row by index Rows.Count - 1, using the same column-1 cell as
            ' the other moves.
            DgvMstSub1.CurrentCell = DgvMstSub1.Item(1, DgvMstSub1.Rows.Count - 1)
            Call Me.uiMstSub1_RefreshPosition()
        End If

    End Function

    ''' <summary>
    ''' Reloads the record under the grid's current row, which the caller has just changed by
    ''' setting CurrentCell. On the list tab it does nothing.
    ''' </summary>
    Private Function uiMstSub1_RefreshPosition() As Boolean

        Select Case ftabMain.SelectedIndex
            Case 1
                Me.uiMstSub1_OpenRow(DgvMstSub1.CurrentRow.Index)
            Case Else
        End Select

    End Function

    ''' <summary>
    ''' Decides whether a navigation move may go ahead. It returns True when there are no pending
    ''' edits, when the user answers No, or when the user answers Yes and the save succeeds. It
    ''' returns False on Cancel, on a failed save, or when the grid has no current cell. After a No,
    ''' the edits are not rejected here; they are lost when the next OpenRow clears the temp table.
    ''' </summary>
    Private Function uiMstSub1_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean

        Dim DlgRes As DialogResult
        Dim tbl_Changes As DataTable
        Dim objID As Object = New Object()
        Dim ok As Boolean
        Dim RowState As DataRowState
        Dim rowIDX As Integer = 0
        Dim SaveResult As FormSaveResult

        ' Default Value
        uiMstSub1_ConfirmSaveBeforeMove = False

        ' The result stays False while the grid has no current cell, so a move is blocked in that
        ' case, just as it is on Cancel.
        If Not (DgvMstSub1.CurrentCell Is Nothing) Then
            Me.BindingContext(tbl_MstSub1_Temp).EndCurrentEdit()
            tbl_Changes = tbl_MstSub1_Temp.GetChanges()
            If Not (tbl_Changes Is Nothing) Then
                DlgRes = MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Select Case DlgRes
                    Case vbYes

                        ' > Raise Event Before Save
                        '   to make a custom Collection / ArrayList which will be sent as a
                        '   parameter of uiMstSub1_SaveMaster() function
                        RaiseEvent FormBeforeSave(objID)
                        ' > End End of Event: Before Save

                        Try
                            ' This follows the same path as uiMstSub1_Save, except that objID is
                            ' not read from the row beforehand; SaveMaster sets it through ByRef
                            ' when the write succeeds.
                            If Not (tbl_Changes Is Nothing) Then
                                RowState = tbl_MstSub1_Temp.Rows(0).RowState
                                ok = Me.uiMstSub1_SaveMaster(objID, _
                                                                  tbl_Changes, _
                                                                  RowState)
                                If Not (ok) Then
                                    Throw New Exception("Cannot Save Master Data")

                                Else
                                    tbl_MstSub1_Temp.AcceptChanges()
                                End If

                            End If

                            SaveResult = FormSaveResult.SaveSuccess
                            ' The move is allowed only after a successful save. When the save
                            ' throws, the result stays False, so the cursor stays on the same row
                            ' with its edits still pending.
                            uiMstSub1_ConfirmSaveBeforeMove = True
                            If SHOW_SAVE_CONFIRMATION Then MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                        Catch ex As Exception
                            SaveResult = FormSaveResult.SaveError
                            MessageBox.Show(ex.Message + vbNewLine + "Data Cannot Be Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try

                        ' > Raise Event After Save
                        RaiseEvent FormAfterSave(objID, SaveResult)
                        ' > End End of Event
                    Case vbNo
                        uiMstSub1_ConfirmSaveBeforeMove = True
                    Case vbCancel
                        uiMstSub1_ConfirmSaveBeforeMove = False
                End Select
            Else
                ' data tidak berubah
                ' data dapat berpindah / reposisi
                uiMstSub1_ConfirmSaveBeforeMove = True
            End If
        End If

    End Function

    ''' <summary>
    ''' The contract with btnSave_Click is that True means "do not save". Any exception raised while
    ''' checking is shown as a warning and also counts as True.
    ''' </summary>
    Private Function uiMstSub1_FormError() As Boolean

        Try


        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString(), _
                            mUiName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return True
        Finally

        End Try

        Return False

    End Function

    Private Sub uiMstSub1_FormAfterSave(ByRef id As Object, ByVal result As FormSaveResult) _
                                        Handles Me.FormAfterSave

        ' After a successful save, the id box is locked so the saved key cannot be edited. After
        ' an error or when there were no changes, the box is left as it was.
        If result = FormSaveResult.SaveSuccess Then
            ' ---------------------------------------------------------------------------------------
            ' > After Succes Save
            obj_Sub1_id.ReadOnly = True
            obj_Sub1_id.BackColor = Color.PaleGreen

        End If

    End Sub

    ''' <summary>
    ''' A new record needs its key typed in, so the id box is made editable and colored to show that
    ''' it still needs a value.
    ''' </summary>
    Private Sub uiMstSub1_FormBeforeNew() Handles Me.FormBeforeNew
        ' > Before New Row
        obj_Sub1_id.ReadOnly = False
        obj_Sub1_id.BackColor = Color.LightCoral

    End Sub

    ''' <summary>
    ''' A record loaded from the database keeps its key, so the id box is locked before the row is
    ''' loaded.
    ''' </summary>
    Private Sub uiMstSub1_FormBeforeOpenRow(ByRef id As Object) Handles Me.FormBeforeOpenRow
        ' ---------------------------------------------------------------------------------------
        ' > Before Open Row
        obj_Sub1_id.ReadOnly = True
        obj_Sub1_id.BackColor = Color.PaleGreen

    End Sub

    ''' <summary>
    ''' Sets up the form in order: the grid columns are defined before DataSource is set, the edit
    ''' controls are bound, and a blank row is added for the edit tab. The toolbar buttons are then
    ''' set to match the list tab, which is the one showing.
    ''' </summary>
    Private Sub uiMstSub1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim col As New Collection

        If Not (Browser Is Nothing) Then
            col = GetParameterCollection(Parameter)
        End If

        Call InitLayoutUI()

        ' Binding the grid to tbl_MstSub1 means Retrieve, SaveMaster and DeleteRow update the grid
        ' by changing that table.
        DgvMstSub1.DataSource = tbl_MstSub1
        Call BindingStop()
        Call BindingStart()

        uiMstSub1_NewData()

        tbtnSave.Enabled = False
        tbtnDel.Enabled = False
        tbtnLoad.Enabled = True
        tbtnQuery.Enabled = True

    End Sub

    ''' <summary>
    ''' Switching tabs changes which toolbar actions are available: the list tab allows Load and
    ''' Query, and the edit tab allows Save and Delete. The active tab is drawn white and the
    ''' inactive one gray.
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
                tbtnDel.Enabled = True
                tbtnLoad.Enabled = False
                tbtnQuery.Enabled = False
                ftabMain.TabPages(0).BackColor = Color.Gainsboro
                ftabMain.TabPages(1).BackColor = Color.White

                ' Entering the edit tab loads the grid's current record, or starts a blank new
                ' record when the grid has no current row.
                If Not (DgvMstSub1.CurrentRow Is Nothing) Then
                    uiMstSub1_OpenRow(DgvMstSub1.CurrentRow.Index)
                Else
                    uiMstSub1_NewData()
                End If

        End Select

    End Sub

    Private Sub DgvMstSub1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstSub1.CellDoubleClick

        ' A negative index means a header cell was clicked, which does not open a record.
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then
            Exit Sub
        End If

        If Not (DgvMstSub1.CurrentRow Is Nothing) Then
            ' Switching tabs raises SelectedIndexChanged, which loads the clicked row into the
            ' edit controls.
            ftabMain.SelectedIndex = 1
        End If

    End Sub

    ''' <summary>
    ''' Colors the id box on every text change, including changes made by binding. This overrides
    ''' the colors the event handlers set: fewer than 7 characters is coral and 7 or more is green.
    ''' For example, ABC123 (6 characters) turns coral and ABC1234 turns green.
    ''' </summary>
    Private Sub obj_Sub1_id_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles obj_Sub1_id.TextChanged

        Dim txt As TextBox = sender
        If txt.Text.Length < 7 Then
            txt.BackColor = Color.LightCoral
        Else
            txt.BackColor = Color.PaleGreen
        End If

    End Sub

End Class
