' Maintains branch master records in a two-tab form: tab 0 lists every branch in a grid backed by
' tbl_MstBranch, and tab 1 edits one record held as the single row of tbl_MstBranch_Temp, which is
' bound to the edit controls. Toolbar overrides run the matching uiMstBranc_* routine and then
' call the base handler. Opening a row re-reads it by id into the temp table. Saving sends the
' temp table's changes through insert or update procedures and merges the saved row back into the
' list table, so the grid updates without a reload. Navigation offers to save pending edits before
' moving, and private events raised around open, new, save and delete lock and recolour the id
' box.
Imports System.Data.OleDb

Public Class uiMstBranch

#Region "Data Constant"
    ''' <summary>
    ''' Used as the caption of every message box the form shows.
    ''' </summary>
    Private Const mUiName As String = "MstBranch"
    ''' <summary>
    ''' While True, the save paths show an information box after a successful save or when nothing
    ''' changed.
    ''' </summary>
    Private Const SHOW_SAVE_CONFIRMATION As Boolean = True
#End Region

#Region "Form Event"
    ''' <summary>
    ''' These events are private, so only handlers inside this class can receive them; the id is
    ''' passed ByRef, and the save and delete paths start it as a bare Object that the save may
    ''' overwrite.
    ''' </summary>
    Private Event FormBeforeOpenRow(ByRef id As Object)
    Private Event FormAfterOpenRow(ByRef id As Object)
    Private Event FormBeforeSave(ByRef id As Object)
    Private Event FormAfterSave(ByRef id As Object, ByVal result As uiBase.FormSaveResult)
    Private Event FormBeforeNew()
    Private Event FormBeforeDelete(ByRef id As Object)
    Private Event FormAfterDelete(ByRef id As Object)
#End Region

#Region "Data Variable"
    ''' <summary>
    ''' Mirrors whether the search panel is showing; btnQuery_Click flips it in step with the panel.
    ''' </summary>
    Private FILTER_QUERY_MODE As Boolean
    ''' <summary>
    ''' When True, the four navigation routines move without checking the form tab for unsaved
    ''' edits.
    ''' </summary>
    Private DATA_ISLOCKED As Boolean
    ''' <summary>
    ''' Shows the error icon next to the branch type box while uiMstBranc_FormError finds it empty.
    ''' </summary>
    Dim objFormError As New ErrorProvider
    ''' <summary>
    ''' Full branch list shown in the grid; the save and delete paths patch it in place instead of
    ''' reloading it.
    ''' </summary>
    Dim tbl_MstBranch As DataTable = clsDataset.CreateTblMstBranch
    ''' <summary>
    ''' Built by the same factory as the list table, so a saved row from here can be merged straight
    ''' into tbl_MstBranch.
    ''' </summary>
    Dim tbl_MstBranch_Temp As DataTable = clsDataset.CreateTblMstBranch
#End Region

    ''' <summary>
    ''' Toggles the search panel and keeps the toolbar button's check state and the filter flag in
    ''' step with its visibility.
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
    ''' Selecting tab 1 raises SelectedIndexChanged, which opens the current grid row first;
    ''' uiMstBranc_NewData then replaces that with a blank record.
    ''' </summary>
    Public Overrides Function btnNew_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        If ftabMain.SelectedIndex = 0 Then
            ftabMain.SelectedIndex = 1
        End If
        Call uiMstBranc_NewData()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNew_Click()
    End Function
    Public Overrides Function btnLoad_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstBranc_Retrieve()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLoad_Click()
    End Function
    ''' <summary>
    ''' When validation fails, it returns True at once, so neither the save nor the base handler
    ''' runs.
    ''' </summary>
    Public Overrides Function btnSave_Click() As Boolean
        If uiMstBranc_FormError() = True Then
            Return True
        End If
        Me.Cursor = Cursors.WaitCursor
        Call uiMstBranc_Save()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnSave_Click()
    End Function
    Public Overrides Function btnPrint_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstBranc_Print()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrint_Click()
    End Function
    Public Overrides Function btnDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstBranc_Delete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnDel_Click()
    End Function
    ''' <summary>
    ''' The four navigation handlers only wrap the routines that do the moving and the optional save
    ''' prompt.
    ''' </summary>
    Public Overrides Function btnFirst_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstBranc_First()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function
    Public Overrides Function btnPrev_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstBranc_Prev()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrev_Click()
    End Function
    Public Overrides Function btnNext_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstBranc_Next()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNext_Click()
    End Function
    Public Overrides Function btnLast_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstBranc_Last()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLast_Click()
    End Function

#Region "Object Helper"
    ''' <summary>
    ''' Builds eight explicit columns, each bound to a table column through DataPropertyName;
    ''' AutoGenerateColumns is off, so the table's own columns are not added a second time.
    ''' </summary>
    Private Function FormatDgvMstBranch(ByRef objDgv As DataGridView) As Boolean
        Dim namaColumn0 As New DataGridViewTextBoxColumn
        Dim namaColumn1 As New DataGridViewTextBoxColumn
        Dim namaColumn2 As New DataGridViewTextBoxColumn
        Dim namaColumn3 As New DataGridViewTextBoxColumn
        Dim namaColumn4 As New DataGridViewTextBoxColumn
        Dim namaColumn5 As New DataGridViewTextBoxColumn
        Dim namaColumn6 As New DataGridViewTextBoxColumn
        ' branch_isdisabled is boolean, so it is shown as a check box and not as text.
        Dim namaColumn7 As New DataGridViewCheckBoxColumn
        '------------------------------------------------------
        ' branch_id
        '------------------------------------------------------
        namaColumn0.Name = "branch_id"
        namaColumn0.HeaderText = "ID"
        namaColumn0.DataPropertyName = "branch_id"
        namaColumn0.Width = 100
        namaColumn0.Visible = True
        namaColumn0.ReadOnly = False
        '------------------------------------------------------
        ' branch_name
        '------------------------------------------------------
        namaColumn1.Name = "branch_name"
        namaColumn1.HeaderText = "Nama"
        namaColumn1.DataPropertyName = "branch_name"
        namaColumn1.Width = 100
        namaColumn1.Visible = True
        namaColumn1.ReadOnly = False
        '------------------------------------------------------
        ' branch_address
        '------------------------------------------------------
        namaColumn2.Name = "branch_address"
        namaColumn2.HeaderText = "Alamat"
        namaColumn2.DataPropertyName = "branch_address"
        namaColumn2.Width = 100
        namaColumn2.Visible = True
        namaColumn2.ReadOnly = False
        '------------------------------------------------------
        ' branch_city
        '------------------------------------------------------
        namaColumn3.Name = "branch_city"
        namaColumn3.HeaderText = "Kota"
        namaColumn3.DataPropertyName = "branch_city"
        namaColumn3.Width = 100
        namaColumn3.Visible = True
        namaColumn3.ReadOnly = False
        '------------------------------------------------------
        ' branch_telp
        '------------------------------------------------------
        namaColumn4.Name = "branch_telp"
        namaColumn4.HeaderText = "Telp"
        namaColumn4.DataPropertyName = "branch_telp"
        namaColumn4.Width = 100
        namaColumn4.Visible = True
        namaColumn4.ReadOnly = False
        '------------------------------------------------------
        ' branch_type
        '------------------------------------------------------
        namaColumn5.Name = "branch_type"
        namaColumn5.HeaderText = "Type"
        namaColumn5.DataPropertyName = "branch_type"
        namaColumn5.Width = 100
        namaColumn5.Visible = True
        namaColumn5.ReadOnly = False
        '------------------------------------------------------
        ' branch_extid
        '------------------------------------------------------
        namaColumn6.Name = "branch_extid"
        namaColumn6.HeaderText = "Ext.ID"
        namaColumn6.DataPropertyName = "branch_extid"
        namaColumn6.Width = 100
        namaColumn6.Visible = True
        namaColumn6.ReadOnly = False
        '------------------------------------------------------
        ' branch_isdisabled
        '------------------------------------------------------
        namaColumn7.Name = "branch_isdisabled"
        namaColumn7.HeaderText = "Disabled"
        namaColumn7.DataPropertyName = "branch_isdisabled"
        namaColumn7.Width = 100
        namaColumn7.Visible = True
        namaColumn7.ReadOnly = False
        With objDgv
            ' Clearing first means a second call rebuilds the columns instead of appending
            ' duplicates.
            .Columns.Clear()
            .Columns.AddRange( _
            namaColumn0, _
            namaColumn1, _
            namaColumn2, _
            namaColumn3, _
            namaColumn4, _
            namaColumn5, _
            namaColumn6, _
            namaColumn7 _
            )
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeRows = False
            .AutoGenerateColumns = False
            ' The whole grid is read-only even though each column sets ReadOnly False, because the
            ' grid-level setting wins; editing happens only on the form tab.
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
        End With
    End Function
    ''' <summary>
    ''' Sets up the resizing layout: the tab control is anchored on all four sides, the search panel
    ''' sits at the top hidden until Query shows it, and the grid fills its panel.
    ''' </summary>
    Private Function InitLayoutUI() As Boolean
        With ftabMain
            .Anchor = AnchorStyles.Bottom
            .Anchor = .Anchor Or AnchorStyles.Top
            .Anchor = .Anchor Or AnchorStyles.Right
            .Anchor = .Anchor Or AnchorStyles.Left
            ' Matches the colours SelectedIndexChanged gives when the list tab is selected, which
            ' is the starting state.
            .TabPages(1).BackColor = Color.Gainsboro
        End With
        With PnlDfSearch
            .Dock = DockStyle.Top
            .Visible = False
        End With
        With PnlDfMain
            .Dock = DockStyle.Fill
        End With
        With DgvMstBranch
            .Dock = DockStyle.Fill
            Call FormatDgvMstBranch(DgvMstBranch)
        End With
    End Function
    ''' <summary>
    ''' Must run before BindingStart whenever bindings may already exist, because adding a second
    ''' binding to the same control property throws.
    ''' </summary>
    Private Function BindingStop() As Boolean
        obj_Branch_id.DataBindings.Clear()
        obj_Branch_name.DataBindings.Clear()
        obj_Branch_address.DataBindings.Clear()
        obj_Branch_city.DataBindings.Clear()
        obj_Branch_telp.DataBindings.Clear()
        obj_Branch_type.DataBindings.Clear()
        obj_Branch_extid.DataBindings.Clear()
        obj_Branch_isdisabled.DataBindings.Clear()
        Return True
    End Function
    ''' <summary>
    ''' Binds each edit control to a column of tbl_MstBranch_Temp through the form's BindingContext
    ''' for that table, so the controls show whichever temp row is current, which is the only row.
    ''' </summary>
    Private Function BindingStart() As Boolean
        obj_Branch_id.DataBindings.Add(New Binding("Text", tbl_MstBranch_Temp, "branch_id"))
        obj_Branch_name.DataBindings.Add(New Binding("Text", tbl_MstBranch_Temp, "branch_name"))
        obj_Branch_address.DataBindings.Add(New Binding("Text", tbl_MstBranch_Temp, "branch_address"))
        obj_Branch_city.DataBindings.Add(New Binding("Text", tbl_MstBranch_Temp, "branch_city"))
        obj_Branch_telp.DataBindings.Add(New Binding("Text", tbl_MstBranch_Temp, "branch_telp"))
        obj_Branch_type.DataBindings.Add(New Binding("Text", tbl_MstBranch_Temp, "branch_type"))
        obj_Branch_extid.DataBindings.Add(New Binding("Text", tbl_MstBranch_Temp, "branch_extid"))
        ' The check box binds its Checked property, since branch_isdisabled is boolean.
        obj_Branch_isdisabled.DataBindings.Add(New Binding("Checked", tbl_MstBranch_Temp, "branch_isdisabled"))
        Return True
    End Function
#End Region

#Region "User Defined Function"
    ''' <summary>
    ''' Raises FormBeforeNew, which unlocks the id box, empties the temp table and adds one blank
    ''' row through the currency manager; that row becomes current, so the bound controls go empty.
    ''' </summary>
    Private Function uiMstBranc_NewData() As Boolean
        RaiseEvent FormBeforeNew()
        tbl_MstBranch_Temp.Clear()
        ' Pushes any value still pending in a bound control into the table before the new row is
        ' added.
        Me.BindingContext(tbl_MstBranch_Temp).EndCurrentEdit()
        Try
            ' The added row is committed to the table with RowState Added when a later
            ' EndCurrentEdit runs, so the next save routes it to the insert procedure; only the
            ' exception's Source is shown on failure.
            Me.BindingContext(tbl_MstBranch_Temp).AddNew()
        Catch ex As Exception
            MessageBox.Show(ex.Source)
        End Try
    End Function
    ''' <summary>
    ''' Empties the list and refills it from ms_MstBranch_Select through DataFill, passing an empty
    ''' criteria string.
    ''' </summary>
    Private Function uiMstBranc_Retrieve() As Boolean
        Dim Criteria As String = ""
        tbl_MstBranch.Clear()
        Try
            Call DataFill(tbl_MstBranch, "ms_MstBranch_Select", Criteria, "")
        Catch ex As Exception
            Dim strMsg As String
            strMsg = ex.Message
            MsgBox(strMsg)
        End Try
    End Function
    ''' <summary>
    ''' Commits control edits and, when GetChanges reports changes, saves row 0 of the temp table
    ''' through uiMstBranc_SaveMaster and accepts the changes; with no changes, it reports
    ''' Nochanges. FormAfterSave is raised on every path with the id and result.
    ''' </summary>
    Private Function uiMstBranc_Save() As Boolean
        Dim branch_id As Object = New Object
        Dim result As Integer = 0
        Me.Cursor = Cursors.WaitCursor

        RaiseEvent FormBeforeSave(branch_id)
        ' Without this, text typed into the last edited control would not yet be in the row, and
        ' GetChanges could miss it or return Nothing.
        Me.BindingContext(tbl_MstBranch_Temp).EndCurrentEdit()

        '------------------------------------------------------------------------------------------
        ' [[ SAVE MASTER ]]
        '------------------------------------------------------------------------------------------
        Dim ret As Boolean
        Dim objTblMstBranch As DataTable = tbl_MstBranch_Temp.GetChanges
        Dim MasterState As DataRowState

        If Not objTblMstBranch Is Nothing Then
            Dim strMsg As String
            Try
                ' The state comes from the temp row itself: Added after uiMstBranc_NewData,
                ' Modified after editing an opened record; uiMstBranc_SaveMaster uses it to decide
                ' how to update the list table.
                MasterState = tbl_MstBranch_Temp.Rows(0).RowState

                ' Taken before the save so FormAfterSave still gets an id if the save fails; a
                ' successful save overwrites it through the ByRef argument.
                branch_id = tbl_MstBranch_Temp.Rows(0)("branch_id")

                If Not objTblMstBranch Is Nothing Then
                    ret = uiMstBranc_SaveMaster(branch_id, objTblMstBranch, MasterState)
                    If ret = False Then
                        Throw New Exception("Error: Saving Master Data at Me.uiMstBranc_SaveMaster(tbl_MstBranch_Temp_Changes)")
                    End If

                    ' Marks the temp row Unchanged, so the next save or navigation prompt sees no
                    ' pending changes.
                    tbl_MstBranch_Temp.AcceptChanges()
                End If

                result = FormSaveResult.SaveSuccess
                If SHOW_SAVE_CONFIRMATION Then
                    MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            Catch ex As Exception
                result = FormSaveResult.SaveError
                strMsg = ex.Message
                MessageBox.Show("Data Cannot Be Saved" & vbCrLf & strMsg, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try
        Else
            ' Nothing was edited since the last open, new or save, so no database call is made.
            result = FormSaveResult.Nochanges
            If SHOW_SAVE_CONFIRMATION Then
                MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        End If
        ' Raised on success, error and no-change alike; its handler locks the id box only on
        ' SaveSuccess.
        RaiseEvent FormAfterSave(branch_id, result)
        Me.Cursor = Cursors.Arrow
    End Function
    ''' <summary>
    ''' Builds the insert and update procedure commands with parameters mapped to table columns by
    ''' SourceColumn. The adapter picks the insert for Added rows and the update for Modified rows,
    ''' then the saved row replaces the temp table's contents and is patched into the list table.
    ''' Returns False after showing the message when the database call throws.
    ''' </summary>
    Private Function uiMstBranc_SaveMaster(ByRef branch_id As Object, ByVal objTbl As DataTable, ByVal MasterDataState As DataRowState) As Boolean
        Dim rowIndex As Integer

        Dim dbConn As New OleDbConnection(DSN)
        Dim dbComIns As New OleDbCommand("ms_MstBranch_Insert", dbConn)

        dbComIns.CommandType = CommandType.StoredProcedure
        ' OLE DB passes stored-procedure parameters by position, so the order added must match the
        ' procedure's parameter order; the names do not bind them.
        dbComIns.Parameters.Add( _
                New OleDbParameter("@branch_id", OleDbType.VarWChar, 14, "branch_id"))
        dbComIns.Parameters.Add( _
                New OleDbParameter("@branch_name", OleDbType.VarWChar, 100, "branch_name"))
        dbComIns.Parameters.Add( _
                New OleDbParameter("@branch_address", OleDbType.VarWChar, 510, "branch_address"))
        dbComIns.Parameters.Add( _
                New OleDbParameter("@branch_city", OleDbType.VarWChar, 60, "branch_city"))
        dbComIns.Parameters.Add( _
                New OleDbParameter("@branch_telp", OleDbType.VarWChar, 60, "branch_telp"))
        dbComIns.Parameters.Add( _
                New OleDbParameter("@branch_type", OleDbType.VarWChar, 100, "branch_type"))
        dbComIns.Parameters.Add( _
                New OleDbParameter("@branch_extid", OleDbType.VarWChar, 60, "branch_extid"))
        dbComIns.Parameters.Add( _
                New OleDbParameter("@branch_isdisabled", OleDbType.Boolean, 1, "branch_isdisabled"))

        ' The update procedure takes the same eight parameters in the same order, with branch_id
        ' identifying the row.
        Dim dbComUpd As New OleDbCommand("ms_MstBranch_Update", dbConn)

        dbComUpd.CommandType = CommandType.StoredProcedure
        dbComUpd.Parameters.Add( _
                New OleDbParameter("@branch_id", OleDbType.VarWChar, 14, "branch_id"))
        dbComUpd.Parameters.Add( _
                New OleDbParameter("@branch_name", OleDbType.VarWChar, 100, "branch_name"))
        dbComUpd.Parameters.Add( _
                New OleDbParameter("@branch_address", OleDbType.VarWChar, 510, "branch_address"))
        dbComUpd.Parameters.Add( _
                New OleDbParameter("@branch_city", OleDbType.VarWChar, 60, "branch_city"))
        dbComUpd.Parameters.Add( _
                New OleDbParameter("@branch_telp", OleDbType.VarWChar, 60, "branch_telp"))
        dbComUpd.Parameters.Add( _
                New OleDbParameter("@branch_type", OleDbType.VarWChar, 100, "branch_type"))
        dbComUpd.Parameters.Add( _
                New OleDbParameter("@branch_extid", OleDbType.VarWChar, 60, "branch_extid"))
        dbComUpd.Parameters.Add( _
                New OleDbParameter("@branch_isdisabled", OleDbType.Boolean, 1, "branch_isdisabled"))

        ' No delete command is set; deletions go through uiMstBranc_DeleteRow as a direct
        ' procedure call.
        Dim dbDataAdapter As New OleDbDataAdapter
        dbDataAdapter.UpdateCommand = dbComUpd
        dbDataAdapter.InsertCommand = dbComIns
        Try
            ' The connection is opened explicitly, so the adapter leaves it open, and the Finally
            ' block closes it on every path.
            dbConn.Open()
            dbDataAdapter.Update(objTbl)

            ' Hands the saved id back to the caller through the ByRef argument, for use in
            ' FormAfterSave.
            branch_id = objTbl.Rows(0)("branch_id")

            ' The temp table is refilled from the saved copy, so the bound controls show what was
            ' written.
            tbl_MstBranch_Temp.Clear()
            tbl_MstBranch_Temp.Merge(objTbl)
        Catch orEx As OleDbException
            MessageBox.Show(orEx.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return False
        Finally
            dbConn.Close()
        End Try

        ' A new record is simply added to the list. For an edited record, the row at the list's
        ' current position is removed before the saved copy is merged in, which requires that the
        ' grid's current row is still the record being edited.
        If MasterDataState = DataRowState.Added Then
            tbl_MstBranch.Merge(objTbl)
        ElseIf MasterDataState = DataRowState.Modified Then
            ' The index goes through DefaultView because the grid shows rows in view order, so it
            ' matches the grid's position even when the grid is sorted.
            rowIndex = Me.BindingContext(tbl_MstBranch).Position
            tbl_MstBranch.Rows.Remove(tbl_MstBranch.DefaultView(rowIndex).Row)
            tbl_MstBranch.Merge(objTbl)
        End If

        ' Setting Position to Count is clamped by the currency manager to the last row; for
        ' example, with 5 rows, 5 lands on index 4.
        Me.BindingContext(tbl_MstBranch).Position = Me.BindingContext(tbl_MstBranch).Count()

        Return True
    End Function
    Private Function uiMstBranc_Print() As Boolean

    End Function
    ''' <summary>
    ''' Asks for confirmation and deletes the grid's current row when the answer is Yes;
    ''' FormBeforeDelete and FormAfterDelete fire whether or not anything is deleted.
    ''' </summary>
    Private Function uiMstBranc_Delete() As Boolean
        Dim strMsg As String = ""
        Dim id As Object = New Object

        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeDelete(id)

        Me.Cursor = Cursors.WaitCursor

        If Not DgvMstBranch.CurrentRow Is Nothing Then
            strMsg = MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If strMsg = vbYes Then
                Call uiMstBranc_DeleteRow(DgvMstBranch.CurrentRow.Index)
            End If
        End If
        RaiseEvent FormAfterDelete(id)
        Me.Cursor = Cursors.Arrow
    End Function
    ''' <summary>
    ''' Calls the delete procedure for the id read from the grid row, then moves to a neighbouring
    ''' record before removing the row from the list table, so the form tab never shows a removed
    ''' row.
    ''' </summary>
    Private Function uiMstBranc_DeleteRow(ByVal rowIndex As Integer) As Boolean

        Dim dbConn As New OleDbConnection(DSN)
        Dim branch_id As String = DgvMstBranch.Rows(rowIndex).Cells("branch_id").Value
        Dim dbCom As New OleDbCommand("ms_MstBranch_Delete", dbConn)
        dbCom.CommandType = CommandType.StoredProcedure

        ' Values are set directly instead of through SourceColumn because the command runs on its
        ' own, and every column except the id is sent as DBNull to fill the procedure's parameter
        ' list.
        dbCom.Parameters.Add(New OleDbParameter("@branch_id", OleDbType.VarWChar, 14))
        dbCom.Parameters("@branch_id").Value = branch_id
        dbCom.Parameters.Add(New OleDbParameter("@branch_name", OleDbType.VarWChar, 100))
        dbCom.Parameters("@branch_name").Value = System.DBNull.Value
        dbCom.Parameters.Add(New OleDbParameter("@branch_address", OleDbType.VarWChar, 510))
        dbCom.Parameters("@branch_address").Value = System.DBNull.Value
        dbCom.Parameters.Add(New OleDbParameter("@branch_city", OleDbType.VarWChar, 60))
        dbCom.Parameters("@branch_city").Value = System.DBNull.Value
        dbCom.Parameters.Add(New OleDbParameter("@branch_telp", OleDbType.VarWChar, 60))
        dbCom.Parameters("@branch_telp").Value = System.DBNull.Value
        dbCom.Parameters.Add(New OleDbParameter("@branch_type", OleDbType.VarWChar, 100))
        dbCom.Parameters("@branch_type").Value = System.DBNull.Value
        dbCom.Parameters.Add(New OleDbParameter("@branch_extid", OleDbType.VarWChar, 60))
        dbCom.Parameters("@branch_extid").Value = System.DBNull.Value
        dbCom.Parameters.Add(New OleDbParameter("@branch_isdisabled", OleDbType.Boolean, 1))
        dbCom.Parameters("@branch_isdisabled").Value = System.DBNull.Value

        Try
            dbConn.Open()
            dbCom.ExecuteNonQuery()

            ' Rows.Count counts only data rows, because user-added rows are disabled. With 3 rows:
            ' deleting index 0 opens row 1 and then removes row 0; deleting index 2 opens row 1;
            ' deleting index 1 removes it first, so reopening index 1 opens the former row 2.
            If DgvMstBranch.Rows.Count > 1 Then

                If rowIndex = 0 Then
                    Dim newRowIndex As Integer = rowIndex + 1
                    Call uiMstBranc_OpenRow(newRowIndex)
                    tbl_MstBranch.Rows.Remove(tbl_MstBranch.DefaultView(rowIndex).Row)
                ElseIf rowIndex = DgvMstBranch.Rows.Count - 1 Then
                    Dim newRowIndex As Integer = rowIndex - 1
                    Call uiMstBranc_OpenRow(newRowIndex)
                    tbl_MstBranch.Rows.Remove(tbl_MstBranch.DefaultView(rowIndex).Row)
                Else
                    tbl_MstBranch.Rows.Remove(tbl_MstBranch.DefaultView(rowIndex).Row)
                    Call uiMstBranc_OpenRow(rowIndex)
                End If
            Else
                ' The only row is going, so the form is left empty instead of opening a neighbour.
                tbl_MstBranch_Temp.Clear()
                tbl_MstBranch.Rows.Remove(tbl_MstBranch.DefaultView(rowIndex).Row)
            End If
        Catch ex As OleDbException
            MessageBox.Show(ex.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            dbConn.Close()
        End Try

    End Function
    ''' <summary>
    ''' Reads the id from the grid cell, raises FormBeforeOpenRow to lock the id box, and loads that
    ''' record into the temp table on its own connection. Errors are shown here, and the method
    ''' returns True regardless.
    ''' </summary>
    Private Function uiMstBranc_OpenRow(ByVal rowIndex As Integer) As Boolean

        Dim dbConn As New OleDbConnection(DSN)
        Dim id As String = DgvMstBranch.Rows(rowIndex).Cells("branch_id").Value
        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeOpenRow(id)
        Try
            dbConn.Open()
            Call uiMstBranc_OpenRowMaster(id, dbConn)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "MstBranch: uiMstBranc_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            dbConn.Close()
        End Try

        RaiseEvent FormAfterOpenRow(id)
        Me.Cursor = Cursors.Arrow

        Return True
    End Function
    ''' <summary>
    ''' Fills the temp table with the one record whose id matches, through ms_MstBranch_Select with
    ''' a criteria string. Errors are rethrown with the method name prefixed, and uiMstBranc_OpenRow
    ''' shows them.
    ''' </summary>
    Private Function uiMstBranc_OpenRowMaster(ByVal branch_id As String, ByVal dbConn As OleDbConnection) As Boolean

        Dim osCom As New OleDbCommand("ms_MstBranch_Select", dbConn)
        osCom.Parameters.Add("@Criteria", OleDbType.VarChar)
        ' Doubling apostrophes keeps an id inside the quoted literal; for example, O'Neil becomes
        ' branch_id='O''Neil'.
        osCom.Parameters("@Criteria").Value = String.Format("branch_id='{0}'", Replace(branch_id, "'", "''"))
        osCom.CommandType = CommandType.StoredProcedure
        Dim odaobjDataAdapter As New OleDbDataAdapter(osCom)

        ' Cleared first so the table holds only the record about to be loaded.
        tbl_MstBranch_Temp.Clear()

        Try
            ' Bindings are detached while the table refills and reattached afterwards, so the
            ' controls attach to the freshly loaded row.
            BindingStop()

            odaobjDataAdapter.Fill(tbl_MstBranch_Temp)

            BindingStart()
        Catch ex As Exception
            Throw New Exception("MstBranch: uiMstBranc_OpenRowMaster()" & vbCrLf & ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' On the form tab, unless DATA_ISLOCKED is set, pending edits must be saved or discarded
    ''' before moving; the list tab moves freely. The move selects row 0 and reopens it when the
    ''' form tab is showing.
    ''' </summary>
    Private Function uiMstBranc_First() As Boolean
        Dim strMsg As String
        Dim allow As Boolean
        Dim selectedTabPage As Integer = ftabMain.SelectedIndex

        strMsg = "Data has been changed. " & vbNewLine & "Save data changes before move to first record ?"

        If selectedTabPage = 1 Then
            If DATA_ISLOCKED = True Then
                allow = True
            Else
                allow = uiMstBranc_ConfirmSaveBeforeMove(strMsg)
            End If
        Else
            allow = True
        End If

        If allow AndAlso DgvMstBranch.Rows.Count > 0 Then
            ' Item takes column then row, so this selects the name cell of the first row.
            DgvMstBranch.CurrentCell = DgvMstBranch.Item(1, 0)
            Call uiMstBranc_RefreshPosition()
        End If

    End Function
    Private Function uiMstBranc_Prev() As Boolean
        Dim strMsg As String
        Dim allow As Boolean
        Dim selectedTabPage As Integer = ftabMain.SelectedIndex

        strMsg = "Data has been changed. " & vbNewLine & "Save data changes before move to previous record ?"

        If selectedTabPage = 1 Then
            If DATA_ISLOCKED = True Then
                allow = True
            Else
                allow = uiMstBranc_ConfirmSaveBeforeMove(strMsg)
            End If
        Else
            allow = True
        End If

        ' A move only happens from an existing current cell and not past the top; for example,
        ' from row 3 the selection goes to row 2, and from row 0 nothing changes.
        If allow AndAlso Not DgvMstBranch.CurrentCell Is Nothing Then
            If DgvMstBranch.CurrentCell.RowIndex > 0 Then
                DgvMstBranch.CurrentCell = DgvMstBranch.Item(1, DgvMstBranch.CurrentCell.RowIndex - 1)
                Call uiMstBranc_RefreshPosition()
            End If
        End If

    End Function
    Private Function uiMstBranc_Next() As Boolean
        Dim strMsg As String
        Dim allow As Boolean
        Dim selectedTabPage As Integer = ftabMain.SelectedIndex

        strMsg = "Data has been changed. " & vbNewLine & "Save data changes before move to next record ?"

        If selectedTabPage = 1 Then
            If DATA_ISLOCKED = True Then
                allow = True
            Else
                allow = uiMstBranc_ConfirmSaveBeforeMove(strMsg)
            End If
        Else
            allow = True
        End If

        If allow AndAlso Not DgvMstBranch.CurrentCell Is Nothing Then
            ' Stops at the last row; with 4 rows, a current index of 3 does not move.
            If DgvMstBranch.CurrentCell.RowIndex < DgvMstBranch.Rows.Count - 1 Then
                DgvMstBranch.CurrentCell = DgvMstBranch.Item(1, DgvMstBranch.CurrentCell.RowIndex + 1)
                Call uiMstBranc_RefreshPosition()
            End If
        End If

    End Function
    Private Function uiMstBranc_Last() As Boolean
        Dim strMsg As String
        Dim allow As Boolean
        Dim selectedTabPage As Integer = ftabMain.SelectedIndex

        strMsg = "Data has been changed. " & vbNewLine & "Save data changes before move to next record ?"

        If selectedTabPage = 1 Then
            If DATA_ISLOCKED = True Then
                allow = True
            Else
                allow = uiMstBranc_ConfirmSaveBeforeMove(strMsg)
            End If
        Else
            allow = True
        End If

        ' Selects the last row's name cell, which is index Count - 1.
        If allow AndAlso DgvMstBranch.Rows.Count > 0 Then
            DgvMstBranch.CurrentCell = DgvMstBranch.Item(1, DgvMstBranch.Rows.Count - 1)
            Call uiMstBranc_RefreshPosition()
        End If

    End Function
    ''' <summary>
    ''' Only the form tab reloads the record; on the list tab, moving the grid selection is enough.
    ''' It relies on callers having just set CurrentCell, so CurrentRow is set.
    ''' </summary>
    Private Function uiMstBranc_RefreshPosition() As Boolean
        Dim selectedTabPage As Integer = ftabMain.SelectedIndex
        If selectedTabPage = 1 Then
            uiMstBranc_OpenRow(DgvMstBranch.CurrentRow.Index)
        End If
    End Function
    ''' <summary>
    ''' Returns True when moving is allowed. With no current cell, Exit Function returns the default
    ''' False, so no move happens. With no pending changes, it returns True. Otherwise, Yes saves
    ''' through uiMstBranc_SaveMaster and allows the move, No allows it and loses the edits when the
    ''' next row opens, and Cancel keeps the current record.
    ''' </summary>
    Private Function uiMstBranc_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean
        Dim result As Integer = 0
        Dim id As Object = New Object
        Dim MasterState As DataRowState
        Dim OutputValue As Boolean = False
        '-------------------------------------------------
        ' Status :  False -> Cancelling Move
        '           True -> Allowed to move row
        '-------------------------------------------------

        If DgvMstBranch.CurrentCell Is Nothing Then Exit Function

        ' Commits control edits so GetChanges sees the latest typed value.
        Me.BindingContext(tbl_MstBranch_Temp).EndCurrentEdit()
        Dim objTblMstBranch As DataTable = tbl_MstBranch_Temp.GetChanges
        Dim response As DialogResult
        If Not objTblMstBranch Is Nothing Then
            response = MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            Select Case response
                Case DialogResult.Yes
                    RaiseEvent FormBeforeSave(id)
                    Dim ret As Boolean
                    Dim strMsg As String
                    Try
                        If Not objTblMstBranch Is Nothing Then
                            MasterState = tbl_MstBranch_Temp.Rows(0).RowState
                            ' The id is passed ByRef, so FormAfterSave receives the saved record's
                            ' id.
                            ret = uiMstBranc_SaveMaster(id, objTblMstBranch, MasterState)
                            If ret = False Then Throw New Exception("Cannot Save Master Data")
                            tbl_MstBranch_Temp.AcceptChanges()
                        End If
                        result = FormSaveResult.SaveSuccess
                        OutputValue = True
                        If SHOW_SAVE_CONFIRMATION Then
                            MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    Catch ex As Exception
                        result = FormSaveResult.SaveError
                        strMsg = ex.Message
                        MessageBox.Show(strMsg & vbNewLine & "Data Cannot Be Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                    ' Raised only on the Yes branch, after either outcome, so the id box locks
                    ' when the save succeeded.
                    RaiseEvent FormAfterSave(id, result)
                Case DialogResult.No
                    '-------------------------------------------------------
                    ' Do nothing. Date changed by user will be discarded
                    ' because uiMstBranc_RefreshPosition() will be called.
                    '-------------------------------------------------------
                    OutputValue = True
                Case DialogResult.Cancel
                    OutputValue = False
            End Select
        Else
            OutputValue = True
        End If

        Return OutputValue
    End Function
    ''' <summary>
    ''' Returns True to block the save when branch type is empty: it sets the error icon, throws,
    ''' and lets its own catch show the warning. Otherwise it clears the icon and returns False.
    ''' Branch type is the only field checked.
    ''' </summary>
    Private Function uiMstBranc_FormError() As Boolean

        Try
            If obj_Branch_type.Text = "" Then
                Dim strMsg As Object = "Branch Type Belum diisi!"
                objFormError.SetError(obj_Branch_type, strMsg)
                Throw New Exception(strMsg)
            Else
                objFormError.SetError(obj_Branch_type, "")
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, _
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return True
        End Try

        Return False
    End Function
#End Region

#Region "Events"

    ''' <summary>
    ''' Runs once at load: it lays out the controls, points the grid at the list table, binds the
    ''' edit controls to the temp table, starts with a blank record, and sets the toolbar for the
    ''' list tab.
    ''' </summary>
    Private Sub uiMstBranc_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim prmCol As New Collection
        If Not Browser Is Nothing Then
            prmCol = GetParameterCollection(Parameter)
        End If
        Call InitLayoutUI()

        DgvMstBranch.DataSource = tbl_MstBranch
        ' Clearing first keeps BindingStart from failing on a property that already has a binding.
        Call BindingStop()
        Call BindingStart()

        Call uiMstBranc_NewData()

        tbtnSave.Enabled = False
        tbtnDel.Enabled = False
        tbtnLoad.Enabled = True
        tbtnQuery.Enabled = True
    End Sub

    ''' <summary>
    ''' After a successful save, the id box is locked so the key of a stored record is not edited.
    ''' </summary>
    Private Sub uiMstBranc_FormAfterSave(ByRef id As Object, ByVal result As SELTETOR.uiBase.FormSaveResult) Handles Me.FormAfterSave
        If result = FormSaveResult.SaveSuccess Then
            obj_Branch_id.ReadOnly = True
            obj_Branch_id.BackColor = Color.PaleGreen
        End If
    End Sub

    ''' <summary>
    ''' A new record needs an id typed in, so the box is unlocked and marked coral.
    ''' </summary>
    Private Sub uiMstBranc_FormBeforeNew() Handles Me.FormBeforeNew
        obj_Branch_id.ReadOnly = False
        obj_Branch_id.BackColor = Color.LightCoral
    End Sub

    ''' <summary>
    ''' Opened records keep their key, so the box is locked and shown green.
    ''' </summary>
    Private Sub uiMstBranc_FormBeforeOpenRow(ByRef id As Object) Handles Me.FormBeforeOpenRow
        obj_Branch_id.ReadOnly = True
        obj_Branch_id.BackColor = Color.PaleGreen
    End Sub

    ''' <summary>
    ''' Enables Save and Delete only on the form tab and Load and Query only on the list tab.
    ''' Entering the form tab opens the current grid row, or starts a new record when the grid has
    ''' no rows.
    ''' </summary>
    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged

        Select Case ftabMain.SelectedIndex

            Case 0  ' Data List Tab
                tbtnSave.Enabled = False
                tbtnDel.Enabled = False
                tbtnLoad.Enabled = True
                tbtnQuery.Enabled = True

                ftabMain.TabPages(0).BackColor = Color.White
                ftabMain.TabPages(1).BackColor = Color.Gainsboro

            Case 1  ' Data Form Tab
                tbtnSave.Enabled = True
                tbtnDel.Enabled = True
                tbtnLoad.Enabled = False
                tbtnQuery.Enabled = False

                ftabMain.TabPages(0).BackColor = Color.Gainsboro
                ftabMain.TabPages(1).BackColor = Color.White
                If Not DgvMstBranch.CurrentRow Is Nothing Then
                    Call uiMstBranc_OpenRow(DgvMstBranch.CurrentRow.Index)
                Else
                    Call uiMstBranc_NewData()
                End If

            Case Else
        End Select
    End Sub

    Private Sub DgvMstBranch_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstBranch.CellDoubleClick
        ' Header cells report negative indexes, so double-clicking a header does nothing.
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then Exit Sub
        If Not DgvMstBranch.CurrentRow Is Nothing Then
            ' Switching tabs triggers SelectedIndexChanged, which does the actual opening of the
            ' row.
            ftabMain.SelectedIndex = 1
        End If
    End Sub

    ''' <summary>
    ''' Recolours the id box on every text change, including when binding loads a record, so length
    ''' decides the final colour: 6 characters or fewer is coral, 7 or more is green; for example,
    ''' "BR001" shows coral.
    ''' </summary>
    Private Sub obj_Branch_id_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Branch_id.TextChanged
        Dim objTextbox As TextBox = sender
        If objTextbox.Text.Length < 7 Then
            objTextbox.BackColor = Color.LightCoral
        Else
            objTextbox.BackColor = Color.PaleGreen
        End If
    End Sub
#End Region

End Class
