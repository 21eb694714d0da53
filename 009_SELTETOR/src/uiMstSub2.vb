' Maintains the records of one table through a list tab holding a read-only grid bound to
' tbl_MstSub2 and a detail tab whose input controls are bound to tbl_MstSub2_Temp, which holds the
' single record being edited. Toolbar overrides do the form-specific work and then defer to the
' base class: Load fills the list, switching to the detail tab reloads the grid's current row by
' key into the temp table, Save pushes the temp table's changes through an OleDb data adapter and
' merges the saved row back into the list, and Delete runs a delete procedure and opens a
' neighbouring row. The navigation buttons move the grid's current cell, and when the detail tab
' is showing they first offer to save pending edits. The selected tab index decides which of these
' steps run, and the BindingContext currency managers of the two tables decide which row is
' current. Private events are raised around new, open, save and delete, and handlers recolour the
' ID box.
#Region "Imports"
Imports System
Imports System.Data
Imports System.Windows.Forms
Imports System.Drawing
#End Region

Public Class uiMstSub2

#Region "Base Module Declaration"

    Inherits SELTETOR.uiBase

    ''' <summary>
    ''' Used as the caption of every message box this form shows.
    ''' </summary>
    Const mUiName As String = "MstSub2"
    ''' <summary>
    ''' Because this is True, the "Data Saved" and "no changes" information boxes are shown. Error
    ''' boxes do not depend on it.
    ''' </summary>
    Const SHOW_SAVE_CONFIRMATION As Boolean = True

#End Region

#Region "Public Events/Delegates Module Declaration"

    ''' <summary>
    ''' These events are private, so only this class raises or handles them. Of the seven, only
    ''' FormAfterSave, FormBeforeNew and FormBeforeOpenRow have handlers below.
    ''' </summary>
    Private Event FormBeforeOpenRow(ByRef id As Object)
    Private Event FormAfterOpenRow(ByRef id As Object)
    Private Event FormBeforeSave(ByRef id As Object)
    Private Event FormAfterSave(ByRef id As Object, ByVal result As uiBase.FormSaveResult)
    Private Event FormBeforeNew()
    Private Event FormBeforeDelete(ByRef id As Object)
    Private Event FormAfterDelete(ByRef id As Object)

#End Region

#Region "Public Variable module declaration"

#End Region

#Region "Private Variable Module Declaration"

    ''' <summary>
    ''' Mirrors the visibility of the search panel and is set on each query click.
    ''' </summary>
    Dim FILTER_QUERY_MODE As Boolean
    ''' <summary>
    ''' When True, the navigation routines move without asking to save pending edits.
    ''' </summary>
    Dim DATA_ISLOCKED As Boolean
    Dim objFormError As New ErrorProvider
    ''' <summary>
    ''' tbl_MstSub2 is the list shown in the grid. tbl_MstSub2_Temp holds at most one record and is
    ''' bound to the detail controls. Both come from the same factory call, which lets saved rows be
    ''' merged from one into the other.
    ''' </summary>
    Dim tbl_MstSub2 As DataTable = clsDataset.CreateTblMstSub2()
    Dim tbl_MstSub2_Temp As DataTable = clsDataset.CreateTblMstSub2()

    ' Referencedatatable
    Dim tbl_MstSub1 As DataTable = clsDataset.CreateTblMstSub1()

#End Region

#Region "Public Button Event Module Declaration"

    ' Override and Hiding Query SearchPanel
    Public Overrides Function btnQuery_Click() As Boolean
        ' Each click flips the panel, and the flag and the toolbar check state are then set to
        ' match it.
        Me.PnlDfSearch.Visible = Not (Me.PnlDfSearch.Visible)

        If Me.PnlDfSearch.Visible = True Then
            FILTER_QUERY_MODE = True
            tbtnQuery.CheckState = CheckState.Checked
        Else
            FILTER_QUERY_MODE = False
            tbtnQuery.CheckState = CheckState.Unchecked
        End If
        ' The base handler runs after the local toggle, so it sees the new panel state.
        Return MyBase.btnQuery_Click()
    End Function

    ' Tampilan Saat Tambah Data/Ubah
    Public Overrides Function btnNew_Click() As Boolean
        ' Setting the tab to 1 raises SelectedIndexChanged, which opens the current grid row or
        ' starts a new record. uiMstSub2_NewData then runs again and clears whatever that handler
        ' loaded, so a blank record always ends up on screen.
        Me.Cursor = Cursors.WaitCursor
        If ftabMain.SelectedIndex = 0 Then ftabMain.SelectedIndex = 1
        uiMstSub2_NewData()
        Me.Cursor = Cursors.Arrow
        ' Every button override follows this pattern: wait cursor, form routine, arrow cursor,
        ' then the base handler's result.
        Return MyBase.btnNew_Click()
    End Function

    ' Tampilan Saat Tampilkan data
    Public Overrides Function btnLoad_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstSub2_Retrieve()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLoad_Click()
    End Function

    Public Overrides Function btnSave_Click() As Boolean
        ' A True from the validation hook stops the save before anything is committed, and True is
        ' returned without calling the base handler.
        If Me.uiMstSub2_FormError = True Then
            Return True
        End If
        Me.Cursor = Cursors.WaitCursor
        uiMstSub2_Save()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnSave_Click()
    End Function

    ''' <summary>
    ''' The print routine has an empty body, so this click only toggles the cursor and calls the
    ''' base handler.
    ''' </summary>
    Public Overrides Function btnPrint_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstSub2_Print()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrint_Click()
    End Function

    Public Overrides Function btnDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        ' What gets deleted is decided by the grid's current row, not by the record shown in the
        ' detail tab.
        uiMstSub2_Delete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnDel_Click()
    End Function

    ''' <summary>
    ''' All four navigation overrides delegate to routines that may ask to save pending detail edits
    ''' before moving.
    ''' </summary>
    Public Overrides Function btnFirst_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstSub2_First()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnPrev_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstSub2_Prev()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrev_Click()
    End Function

    Public Overrides Function btnNext_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstSub2_Next()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNext_Click()
    End Function

    Public Overrides Function btnLast_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstSub2_Last()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLast_Click()
    End Function



#End Region

#Region "Private Formatting Module Declaration"

    ''' <summary>
    ''' Builds the nine grid columns. Each DataPropertyName must equal a column of tbl_MstSub2
    ''' because the grid is bound to that table. The Name values matter too: OpenRow and DeleteRow
    ''' look up the key through Cells("sub2_id"), so renaming that column breaks them.
    ''' </summary>
    Private Function FormatDgvMstSub2(ByRef objDgv As DataGridView) As Boolean

        'DataGridView for Seach 
        Dim DgvCol_sub2_id As New DataGridViewTextBoxColumn
        Dim DgvCol_sub2_name As New DataGridViewTextBoxColumn
        Dim DgvCol_sub2_descr As New DataGridViewTextBoxColumn
        Dim DgvCol_sub2_field1 As New DataGridViewTextBoxColumn
        Dim DgvCol_sub2_field2 As New DataGridViewTextBoxColumn
        Dim DgvCol_sub2_field3 As New DataGridViewTextBoxColumn
        Dim DgvCol_sub2_field4 As New DataGridViewTextBoxColumn
        Dim DgvCol_sub2_isdisabled As New DataGridViewCheckBoxColumn

        ' The parent key appears as raw text in the list, not as its name from the lookup table.
        Dim DgvCol_sub1_id As New DataGridViewTextBoxColumn

        '
        ' DgvCol_sub2_id
        '
        DgvCol_sub2_id.Name = "sub2_id"
        ' Every column sets ReadOnly False, but the grid-wide ReadOnly set further down still
        ' keeps the whole grid uneditable.
        DgvCol_sub2_id.HeaderText = "ID"
        DgvCol_sub2_id.DataPropertyName = "sub2_id"
        DgvCol_sub2_id.Width = 100
        DgvCol_sub2_id.Visible = True
        DgvCol_sub2_id.ReadOnly = False


        '
        ' DgvCol_sub2_name
        '
        DgvCol_sub2_name.Name = "sub2_name"
        DgvCol_sub2_name.HeaderText = "Nama"
        DgvCol_sub2_name.DataPropertyName = "sub2_name"
        DgvCol_sub2_name.Width = 100
        DgvCol_sub2_name.Visible = True
        DgvCol_sub2_name.ReadOnly = False


        '
        ' DgvCol_sub2_descr
        '
        DgvCol_sub2_descr.Name = "sub2_descr"
        DgvCol_sub2_descr.HeaderText = "Descr"
        DgvCol_sub2_descr.DataPropertyName = "sub2_descr"
        DgvCol_sub2_descr.Width = 100
        DgvCol_sub2_descr.Visible = True
        DgvCol_sub2_descr.ReadOnly = False

        '
        ' DgvCol_sub2_field1
        '
        DgvCol_sub2_field1.Name = "sub2_field1"
        DgvCol_sub2_field1.HeaderText = "Field1"
        DgvCol_sub2_field1.DataPropertyName = "sub2_field1"
        DgvCol_sub2_field1.Width = 100
        DgvCol_sub2_field1.Visible = True
        DgvCol_sub2_field1.ReadOnly = False

        '
        ' DgvCol_sub2_field2
        '
        DgvCol_sub2_field2.Name = "sub2_field2"
        DgvCol_sub2_field2.HeaderText = "Field2"
        DgvCol_sub2_field2.DataPropertyName = "sub2_field2"
        DgvCol_sub2_field2.Width = 100
        DgvCol_sub2_field2.Visible = True
        DgvCol_sub2_field2.ReadOnly = False

        '
        ' DgvCol_sub2_field3
        '
        DgvCol_sub2_field3.Name = "sub2_field3"
        DgvCol_sub2_field3.HeaderText = "Field3"
        DgvCol_sub2_field3.DataPropertyName = "sub2_field3"
        DgvCol_sub2_field3.Width = 100
        DgvCol_sub2_field3.Visible = True
        DgvCol_sub2_field3.ReadOnly = False

        '
        ' DgvCol_sub2_field4
        '
        DgvCol_sub2_field4.Name = "sub2_field4"
        DgvCol_sub2_field4.HeaderText = "Field4"
        DgvCol_sub2_field4.DataPropertyName = "sub2_field4"
        DgvCol_sub2_field4.Width = 100
        DgvCol_sub2_field4.Visible = True
        DgvCol_sub2_field4.ReadOnly = False

        '
        ' DgvCol_sub2_isdisabled
        '
        DgvCol_sub2_isdisabled.Name = "sub2_isdisabled"
        DgvCol_sub2_isdisabled.HeaderText = "Disabled"
        DgvCol_sub2_isdisabled.DataPropertyName = "sub2_isdisabled"
        DgvCol_sub2_isdisabled.Width = 100
        DgvCol_sub2_isdisabled.Visible = True
        DgvCol_sub2_isdisabled.ReadOnly = False


        '
        ' DgvCol_sub1_id
        '
        DgvCol_sub1_id.Name = "sub1_id"
        DgvCol_sub1_id.HeaderText = "Sub1 ID"
        DgvCol_sub1_id.DataPropertyName = "sub1_id"
        DgvCol_sub1_id.Width = 100
        DgvCol_sub1_id.Visible = True
        DgvCol_sub1_id.ReadOnly = False

        ' Clearing first means a repeated call replaces the columns instead of appending a second
        ' set.
        objDgv.Columns.Clear()
        ' The order fixes the column indexes. Index 1 is sub2_name, and the navigation routines
        ' select the cell at column 1, so that column must exist and stay visible.
        objDgv.Columns.AddRange(New DataGridViewColumn() {DgvCol_sub2_id, DgvCol_sub2_name, DgvCol_sub2_descr, DgvCol_sub2_field1, DgvCol_sub2_field2, DgvCol_sub2_field3, _
            DgvCol_sub2_field4, DgvCol_sub2_isdisabled, DgvCol_sub1_id})

        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False
        ' The grid is only for viewing and selecting. All edits happen in the detail controls.
        objDgv.ReadOnly = True
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect

    End Function


    ''' <summary>
    ''' Must run before the grid is given a data source in Load, because it defines the grid's
    ''' columns.
    ''' </summary>
    Private Function InitLayoutUI() As Boolean

        ' Initialitation Layout
        ftabMain.Anchor = AnchorStyles.Bottom
        ' AnchorStyles values are separate bit flags, so adding them gives the same result as Or.
        ' Adding a flag that is already set would give a wrong value.
        ftabMain.Anchor += AnchorStyles.Top
        ftabMain.Anchor += AnchorStyles.Right
        ftabMain.Anchor += AnchorStyles.Left
        ' Tab 1 starts grey, matching the colours the tab-change handler uses while the list tab
        ' is selected.
        ftabMain.TabPages(1).BackColor = Color.Gainsboro

        PnlDfSearch.Dock = DockStyle.Top
        ' Starting hidden means the first query click shows the panel, since btnQuery_Click
        ' toggles it.
        PnlDfSearch.Visible = False

        PnlDfMain.Dock = DockStyle.Fill
        DgvMstSub2.Dock = DockStyle.Fill

        ' The grid is formatted here, before the grid is bound in Load.
        FormatDgvMstSub2(DgvMstSub2)

    End Function

#End Region

#Region "Enabler Module Declaration"


#End Region

#Region "Private Function Module Declaration"

    ''' <summary>
    ''' Removes every control binding. It must run before BindingStart, because Windows Forms throws
    ''' when a second binding is added for a property that is already bound.
    ''' </summary>
    Private Function BindingStop() As Boolean

        obj_Sub2_id.DataBindings.Clear()
        obj_Sub2_name.DataBindings.Clear()
        obj_Sub2_descr.DataBindings.Clear()
        obj_Sub2_field1.DataBindings.Clear()
        obj_Sub2_field2.DataBindings.Clear()
        obj_Sub2_field3.DataBindings.Clear()
        obj_Sub2_field4.DataBindings.Clear()
        obj_Sub2_isdisabled.DataBindings.Clear()
        obj_Sub1_id.DataBindings.Clear()

        Return True

    End Function

    ''' <summary>
    ''' Binds each detail control to a column of tbl_MstSub2_Temp through that table's currency
    ''' manager, the same one EndCurrentEdit and AddNew use elsewhere. The ComboBox is bound by
    ''' SelectedValue, so it shows a choice only when its list holds the record's sub1_id.
    ''' </summary>
    Private Function BindingStart() As Boolean

        obj_Sub2_id.DataBindings.Add(New Binding("Text", tbl_MstSub2_Temp, "sub2_id"))
        obj_Sub2_name.DataBindings.Add(New Binding("Text", tbl_MstSub2_Temp, "sub2_name"))
        obj_Sub2_descr.DataBindings.Add(New Binding("Text", tbl_MstSub2_Temp, "sub2_descr"))
        obj_Sub2_field1.DataBindings.Add(New Binding("Text", tbl_MstSub2_Temp, "sub2_field1"))
        obj_Sub2_field2.DataBindings.Add(New Binding("Text", tbl_MstSub2_Temp, "sub2_field2"))
        obj_Sub2_field3.DataBindings.Add(New Binding("Text", tbl_MstSub2_Temp, "sub2_field3"))
        obj_Sub2_field4.DataBindings.Add(New Binding("Text", tbl_MstSub2_Temp, "sub2_field4"))
        obj_Sub2_isdisabled.DataBindings.Add(New Binding("Checked", tbl_MstSub2_Temp, "sub2_isdisabled"))
        obj_Sub1_id.DataBindings.Add(New Binding("SelectedValue", tbl_MstSub2_Temp, "sub1_id"))

        Return True

    End Function

    ''' <summary>
    ''' Gives the detail controls a fresh row in the Added state. A later save sends that row to the
    ''' insert procedure, and Delete refuses to act while it is shown.
    ''' </summary>
    Private Function uiMstSub2_NewData() As Boolean
        RaiseEvent FormBeforeNew()

        tbl_MstSub2_Temp.Clear()
        ' Ends any edit the currency manager still holds, so AddNew starts from a committed state.
        Me.BindingContext.Item(tbl_MstSub2_Temp).EndCurrentEdit()

        Try
            ' AddNew creates a pending row. It becomes a real table row once EndCurrentEdit runs
            ' in Save or in the move confirmation, which is when GetChanges starts to see it. On
            ' failure, only the exception's Source is shown.
            Me.BindingContext.Item(tbl_MstSub2_Temp).AddNew()
        Catch Err As Exception
            MessageBox.Show(Err.Source)
        End Try

    End Function

    Private Function uiMstSub2_Retrieve() As Boolean

        ' An empty criteria string is passed, so the list is loaded without a filter.
        Dim Criteria As String = ""

        ' Clearing first makes the grid show only the result of the latest fetch instead of adding
        ' it to earlier rows.
        tbl_MstSub2.Clear()

        Try
            'Filter by Criteria
            DataFill(tbl_MstSub2, "ms_MstSub2_Select", Criteria, "")
        Catch ex As Exception
            ' On failure the table stays empty, because it was cleared before the fill.
            MsgBox(ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Commits the detail edits, saves the temp table's changes, and reports one of three outcomes
    ''' to FormAfterSave: SaveSuccess, SaveError or Nochanges.
    ''' </summary>
    Private Function uiMstSub2_Save() As Boolean

        Dim id As New Object()
        Dim RowCounter As Integer = 0
        Dim tblInserted As DataTable
        Dim tblUpdated As DataTable
        Dim tblChanges As DataTable
        Dim IsMasterDataSaved As Boolean
        Dim MasterDataState As DataRowState
        Dim SaveResult As FormSaveResult


        Me.Cursor = Cursors.WaitCursor
        ' raise BeforeSave
        RaiseEvent FormBeforeSave(id)
        ' Pushes values still sitting in the bound controls into the row. Without this, edits in a
        ' focused box would be missed by GetChanges.
        Me.BindingContext.Item(tbl_MstSub2_Temp).EndCurrentEdit()

        ' GetChanges returns Nothing when no row is added or modified. For example, opening a
        ' record and saving without typing anything leads to the "All changes has been saved"
        ' branch.
        tblChanges = tbl_MstSub2_Temp.GetChanges

        If tblChanges IsNot Nothing Then
            Try
                ' Row 0 is the only row the temp table holds. Its state, Added or Modified, is
                ' captured before saving because it decides how the list table is updated
                ' afterwards.
                MasterDataState = tbl_MstSub2_Temp.Rows(0).RowState
                ' get id
                id = tbl_MstSub2_Temp.Rows(0)("sub2_id")

                If tblChanges IsNot Nothing Then
                    IsMasterDataSaved = uiMstSub2_SaveMaster(id, tblChanges, MasterDataState)
                    If IsMasterDataSaved = False Then
                        Throw New Exception("Error: Saving Master Data at Me.uiMstSub2_SaveMaster(tbl_MstSub2_Temp_Changes)")
                    End If
                    ' Marks the temp row unchanged, so the next save or move sees no pending
                    ' changes until the user edits again.
                    tbl_MstSub2_Temp.AcceptChanges()
                End If

                ' Success is recorded only after SaveMaster returns True.
                SaveResult = FormSaveResult.SaveSuccess
                If SHOW_SAVE_CONFIRMATION Then
                    MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Catch Err As Exception
                ' When SaveMaster returns False it has already shown its own error box, so the
                ' user sees that box and then this one.
                SaveResult = FormSaveResult.SaveError
                MessageBox.Show("Data Cannot Be Saved" + ControlChars.NewLine + Err.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            ' With no changes no database call is made, but FormAfterSave is still raised below
            ' with Nochanges.
            SaveResult = FormSaveResult.Nochanges
            If SHOW_SAVE_CONFIRMATION Then
                MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If

        ' raise AfterSave
        RaiseEvent FormAfterSave(id, SaveResult)

        ' FormAfterSave is raised for every outcome, and its handler acts only on SaveSuccess.
        Me.Cursor = Cursors.Arrow
    End Function

    ''' <summary>
    ''' Builds insert and update stored-procedure commands whose parameters take their values from
    ''' the row's columns by source-column name. The adapter then runs insert for Added rows and
    ''' update for Modified rows. On success it refreshes the temp table, updates the list table,
    ''' and sends the saved key back through sub2_id.
    ''' </summary>
    Private Function uiMstSub2_SaveMaster(ByRef sub2_id As Object, _
        ByVal objTbl As DataTable, _
        ByVal MasterDataState As DataRowState) As Boolean

        Dim dbConn As New OleDb.OleDbConnection(DSN)
        Dim dbCmd As OleDb.OleDbCommand
        Dim dbUpdCmd As OleDb.OleDbCommand
        Dim dbDataAdapt As New OleDb.OleDbDataAdapter
        Dim flagNewRowCounter As Integer

        ' Initialization INSERT Command properties 
        ' -----------------------------------------------------------------------------------------
        dbCmd = New OleDb.OleDbCommand("ms_MstSub2_Insert", dbConn)
        ' The OleDb provider matches stored-procedure parameters by position, not by name, so this
        ' order must match the procedure's parameter list. The update command below repeats the
        ' same order.
        dbCmd.CommandType = CommandType.StoredProcedure
        dbCmd.Parameters.Add(New OleDb.OleDbParameter _
            ("@sub2_id", OleDb.OleDbType.VarWChar, 14, "sub2_id"))
        dbCmd.Parameters.Add(New OleDb.OleDbParameter _
           ("@sub2_name", OleDb.OleDbType.VarWChar, 100, "sub2_name"))
        dbCmd.Parameters.Add(New OleDb.OleDbParameter _
            ("@sub2_descr", OleDb.OleDbType.VarWChar, 510, "sub2_descr"))
        dbCmd.Parameters.Add(New OleDb.OleDbParameter _
           ("@sub2_field1", OleDb.OleDbType.VarWChar, 100, "sub2_field1"))

        dbCmd.Parameters.Add(New OleDb.OleDbParameter _
          ("@sub2_field2", OleDb.OleDbType.VarWChar, 100, "sub2_field2"))

        dbCmd.Parameters.Add(New OleDb.OleDbParameter _
         ("@sub2_field3", OleDb.OleDbType.VarWChar, 100, "sub2_field3"))

        dbCmd.Parameters.Add(New OleDb.OleDbParameter _
         ("@sub2_field4", OleDb.OleDbType.VarWChar, 100, "sub2_field4"))

        dbCmd.Parameters.Add(New OleDb.OleDbParameter _
         ("@sub2_isdisabled", OleDb.OleDbType.Boolean, 1, "sub2_isdisabled"))

        dbCmd.Parameters.Add(New OleDb.OleDbParameter _
        ("@sub1_id", OleDb.OleDbType.VarWChar, 14, "sub1_id"))




        ' Initialization UPDATE Command properties 
        ' -----------------------------------------------------------------------------------------
        dbUpdCmd = New OleDb.OleDbCommand("ms_MstSub2_Update", dbConn)
        dbUpdCmd.CommandType = CommandType.StoredProcedure
        dbUpdCmd.Parameters.Add(New OleDb.OleDbParameter _
            ("@sub2_id", OleDb.OleDbType.VarWChar, 14, "sub2_id"))

        dbUpdCmd.Parameters.Add(New OleDb.OleDbParameter _
           ("@sub2_name", OleDb.OleDbType.VarWChar, 100, "sub2_name"))
        dbUpdCmd.Parameters.Add(New OleDb.OleDbParameter _
            ("@sub2_descr", OleDb.OleDbType.VarWChar, 510, "sub2_descr"))
        dbUpdCmd.Parameters.Add(New OleDb.OleDbParameter _
           ("@sub2_field1", OleDb.OleDbType.VarWChar, 100, "sub2_field1"))

        dbUpdCmd.Parameters.Add(New OleDb.OleDbParameter _
          ("@sub2_field2", OleDb.OleDbType.VarWChar, 100, "sub2_field2"))

        dbUpdCmd.Parameters.Add(New OleDb.OleDbParameter _
         ("@sub2_field3", OleDb.OleDbType.VarWChar, 100, "sub2_field3"))

        dbUpdCmd.Parameters.Add(New OleDb.OleDbParameter _
         ("@sub2_field4", OleDb.OleDbType.VarWChar, 100, "sub2_field4"))

        dbUpdCmd.Parameters.Add(New OleDb.OleDbParameter _
         ("@sub2_isdisabled", OleDb.OleDbType.Boolean, 1, "sub2_isdisabled"))

        dbUpdCmd.Parameters.Add(New OleDb.OleDbParameter _
        ("@sub1_id", OleDb.OleDbType.VarWChar, 14, "sub1_id"))

        ' Create DataCommand, DataConnection & set the appropriate COMMAND
        dbDataAdapt.UpdateCommand = dbUpdCmd
        ' Only insert and update commands are set, which matches the temp table holding just Added
        ' or Modified rows.
        dbDataAdapt.InsertCommand = dbCmd

        ' Update DB
        Try
            ' The connection is opened here and closed in Finally, including when an exception
            ' makes the function exit early.
            dbConn.Open()
            ' For each changed row, Update fills the parameters from the matching columns, runs
            ' the command, and accepts the row's changes on success.
            dbDataAdapt.Update(objTbl)

            ' get id oF master DATA
            sub2_id = objTbl.Rows(0)("sub2_id")

            ' Refresh tbl_Temp
            tbl_MstSub2_Temp.Clear()
            ' The temp table is replaced with the saved row, so the bound controls show the values
            ' as they were written.
            tbl_MstSub2_Temp.Merge(objTbl)

        Catch Ex_OLE As OleDb.OleDbException
            MessageBox.Show(Ex_OLE.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' An OleDb error returns False and skips the list update below. The caller treats
            ' False as a failed save.
            uiMstSub2_SaveMaster = False
            Exit Function

        Catch ex As Exception
            MessageBox.Show(ex.Message)
            uiMstSub2_SaveMaster = False
            Exit Function

        Finally
            dbConn.Close()
        End Try

        ' Update tbl_MstSub2
        ' -----------------------------------------------------------------------------------------
        If MasterDataState = DataRowState.Added Then

            ' Update tbl_MasterData with tbl_MasterTemp
            tbl_MstSub2.Merge(objTbl)

        ElseIf MasterDataState = DataRowState.Modified Then

            ' For an Added row the saved row is merged into the list. For a Modified row, the list
            ' row at the current position is removed and the saved copy is merged in, which
            ' requires the list's current row to be the record being edited. Afterwards the
            ' position is set to Count, and the currency manager clamps it to the last row: with 5
            ' rows, position 5 becomes index 4.
            flagNewRowCounter = Me.BindingContext.Item(tbl_MstSub2).Position
            tbl_MstSub2.Rows.Remove(CType(Me.BindingContext.Item(tbl_MstSub2).Current, DataRowView).Row)
            tbl_MstSub2.Merge(objTbl)

        End If

        ' Refresh Master DataView Dataset
        ' -----------------------------------------------------------------------------------------
        Me.BindingContext.Item(tbl_MstSub2).Position = Me.BindingContext.Item(tbl_MstSub2).Count

        Return True

    End Function

    Private Function uiMstSub2_Print() As Boolean

    End Function

    ''' <summary>
    ''' Asks for confirmation, then deletes the grid's current row. FormBeforeDelete and
    ''' FormAfterDelete are raised whether or not anything was deleted.
    ''' </summary>
    Private Function uiMstSub2_Delete() As Boolean
        Dim Message As String = ""
        Dim sub2_id As New Object

        Me.Cursor = Cursors.WaitCursor
        ' beforeDelete
        RaiseEvent FormBeforeDelete(sub2_id)

        ' The condition that follows skips the prompt when the grid has no current row, when the
        ' temp table is empty, or when its row has never been saved.
        Me.Cursor = Cursors.WaitCursor
        ' Define Open Dialog Message
        If Not DgvMstSub2.CurrentRow Is Nothing AndAlso Not (tbl_MstSub2_Temp.Rows.Count = 0 OrElse tbl_MstSub2_Temp.Rows(0).RowState = DataRowState.Added) Then
            ' Without a current grid row, or while an unsaved new record is shown, there is no
            ' prompt and nothing is deleted.
            Message = MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            ' DialogResult.Yes and MsgBoxResult.Yes have the same underlying value, so comparing
            ' the stored result against MsgBoxResult.Yes detects a Yes answer.
            If Message = MsgBoxResult.Yes Then
                ' Deleting
                uiMstSub2_DeleteRow(DgvMstSub2.CurrentRow.Index)
            End If
        End If
        ' Raise the AfterDelete Event
        RaiseEvent FormAfterDelete(sub2_id)

        ' Set Normal Cursor Icon
        Me.Cursor = Cursors.Arrow

    End Function

    ''' <summary>
    ''' Deletes the record shown at rowIndex in the grid, removes it from the list table, and opens
    ''' a neighbouring row in the detail controls.
    ''' </summary>
    Private Function uiMstSub2_DeleteRow(ByVal rowIndex As Integer) As Boolean
        Dim dbConn As New OleDb.OleDbConnection(DSN)
        Dim rowPos As Integer
        Dim sub2_id As String

        ' Set FIELD KEY
        sub2_id = DgvMstSub2.Rows(rowIndex).Cells("sub2_id").Value
        ' The underlying list row is captured now, because opening a neighbour or removing rows
        ' shifts the grid indexes before this row is removed.
        Dim delRow As DataRow = CType(DgvMstSub2.Rows(rowIndex).DataBoundItem, DataRowView).Row

        Dim dbCmd As New OleDb.OleDbCommand("ms_MstSub2_Delete", dbConn)
        dbCmd.CommandType = CommandType.StoredProcedure

        ' Only the key carries a value. The other eight parameters are sent as DBNull, which keeps
        ' the same nine-parameter positional list as the insert and update commands.
        dbCmd.Parameters.Add(New OleDb.OleDbParameter("@sub2_id", OleDb.OleDbType.VarWChar, 14))
        dbCmd.Parameters("@sub2_id").Value = sub2_id

        dbCmd.Parameters.Add(New OleDb.OleDbParameter("@sub2_name", OleDb.OleDbType.VarWChar, 100))
        dbCmd.Parameters("@sub2_name").Value = System.DBNull.Value

        dbCmd.Parameters.Add(New OleDb.OleDbParameter("@sub2_descr", OleDb.OleDbType.VarWChar, 510))
        dbCmd.Parameters("@sub2_descr").Value = System.DBNull.Value

        dbCmd.Parameters.Add(New OleDb.OleDbParameter("@sub2_field1", OleDb.OleDbType.VarWChar, 100))
        dbCmd.Parameters("@sub2_field1").Value = System.DBNull.Value

        dbCmd.Parameters.Add(New OleDb.OleDbParameter("@sub2_field2", OleDb.OleDbType.VarWChar, 100))
        dbCmd.Parameters("@sub2_field2").Value = System.DBNull.Value

        dbCmd.Parameters.Add(New OleDb.OleDbParameter("@sub2_field3", OleDb.OleDbType.VarWChar, 100))
        dbCmd.Parameters("@sub2_field3").Value = System.DBNull.Value

        dbCmd.Parameters.Add(New OleDb.OleDbParameter("@sub2_field4", OleDb.OleDbType.VarWChar, 100))
        dbCmd.Parameters("@sub2_field4").Value = System.DBNull.Value

        dbCmd.Parameters.Add(New OleDb.OleDbParameter("@sub2_isdisabled", OleDb.OleDbType.Boolean, 1))
        dbCmd.Parameters("@sub2_isdisabled").Value = System.DBNull.Value

        dbCmd.Parameters.Add(New OleDb.OleDbParameter("@sub1_id", OleDb.OleDbType.VarWChar, 14))
        dbCmd.Parameters("@sub1_id").Value = System.DBNull.Value

        Try
            dbConn.Open()
            dbCmd.ExecuteNonQuery()

            ' Update Data-View
            ' --------------------------------------------------------------------------------
            If DgvMstSub2.Rows.Count > 1 Then
                ' Continuing Edit with 1 row after
                If rowIndex = 0 Then
                    ' When the first row is deleted, the row after it is opened while the deleted
                    ' row still sits at index 0, and only then is the deleted row removed. For
                    ' example, with 3 rows, deleting index 0 opens index 1, and that row then
                    ' moves to index 0.
                    rowPos = rowIndex + 1
                    uiMstSub2_OpenRow(rowPos)
                    tbl_MstSub2.Rows.Remove(delRow)
                    ' Continuing Edit with 1 row before
                ElseIf rowIndex = DgvMstSub2.Rows.Count - 1 Then
                    ' When the last row is deleted, the row before it is opened. For example, with
                    ' 3 rows, deleting index 2 opens index 1.
                    rowPos = rowIndex - 1
                    uiMstSub2_OpenRow(rowPos)
                    tbl_MstSub2.Rows.Remove(delRow)
                Else
                    ' For a middle row, the row is removed first so that rowIndex points at the
                    ' following row. For example, with 3 rows, deleting index 1 opens the former
                    ' index 2.
                    tbl_MstSub2.Rows.Remove(delRow)
                    uiMstSub2_OpenRow(rowIndex)
                End If
            Else
                ' When the only row is deleted, there is no neighbour to open, so the detail table
                ' is emptied.
                tbl_MstSub2_Temp.Clear()
                tbl_MstSub2.Rows.RemoveAt(rowIndex)
            End If

        Catch Ex_OLE As OleDb.OleDbException
            ' If the database call fails, the list is left untouched, because the exception comes
            ' before any row is removed.
            MessageBox.Show(Ex_OLE.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function

        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Function

        Finally
            dbConn.Close()

        End Try

    End Function

#End Region

#Region "Public Function Module Declaration"

    ''' <summary>
    ''' Loads the record behind a grid row into the temp table by its key. Errors that OpenRowMaster
    ''' wraps are shown here and not rethrown. Both open events are raised either way, and the
    ''' function always returns True.
    ''' </summary>
    Private Function uiMstSub2_OpenRow(ByVal rowIndex As Integer) As Boolean
        Dim dbConn As New OleDb.OleDbConnection(DSN)
        Dim sub2_id As String

        ' The key is read from the grid cell named sub2_id, so rowIndex must be a valid row of the
        ' grid.
        sub2_id = DgvMstSub2.Rows(rowIndex).Cells("sub2_id").Value

        Me.Cursor = Cursors.WaitCursor

        ' Raise the Event 
        RaiseEvent FormBeforeOpenRow(sub2_id)

        ' Open Master Table
        Try
            dbConn.Open()
            uiMstSub2_OpenRowMaster(sub2_id, dbConn)

        Catch Err As Exception
            MessageBox.Show(Err.Message, "MstSub2: uiMstSub2_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            dbConn.Close()
        End Try

        ' Raise the Event 
        RaiseEvent FormAfterOpenRow(sub2_id)
        Me.Cursor = Cursors.Arrow

        Return True

    End Function

    ''' <summary>
    ''' Fills tbl_MstSub2_Temp with the record whose key is sub2_id, using the same select procedure
    ''' as the list but with a criteria string. The caller must pass an open connection.
    ''' </summary>
    Private Function uiMstSub2_OpenRowMaster(ByVal sub2_id As String, ByVal dbConn As OleDb.OleDbConnection) As Boolean

        ' Open MasterData based on key
        Dim dbCmd As New OleDb.OleDbCommand("ms_MstSub2_Select", dbConn)
        dbCmd.Parameters.Add("@Criteria", OleDb.OleDbType.VarChar)
        ' Single quotes in the key are doubled. For example, the key AB'C becomes the criteria
        ' sub2_id='AB''C'.
        dbCmd.Parameters("@Criteria").Value = String.Format("sub2_id='{0}'", Replace(sub2_id, "'", "''"))
        dbCmd.CommandType = CommandType.StoredProcedure

        Dim dbDataA As New OleDb.OleDbDataAdapter(dbCmd)

        ' Clearing first means the temp table ends up with exactly the fetched record, so Rows(0)
        ' elsewhere refers to it.
        tbl_MstSub2_Temp.Clear()

        ' Filling the Dataset
        Try
            ' Bindings are dropped during the fill and rebuilt afterwards, so the controls read
            ' the new row. If Fill throws, BindingStart is skipped and the controls stay unbound
            ' until the next successful open.
            BindingStop()
            dbDataA.Fill(tbl_MstSub2_Temp)
            BindingStart()

        Catch ex As Exception
            ' The error is rethrown as a plain Exception with this method's name added, so callers
            ' can no longer catch it as an OleDbException.
            Throw New Exception("MstSub2: uiMstSub2_OpenRowMaster()" + ControlChars.NewLine + ex.Message)
        End Try

    End Function

#End Region

#Region "Privite Function & Sub Module Declaration"

    ''' <summary>
    ''' A True CancelOperation means the move may go ahead. On the list tab, or when DATA_ISLOCKED
    ''' is set, no save prompt is shown.
    ''' </summary>
    Private Function uiMstSub2_First() As Boolean

        Dim Message As String
        Dim CancelOperation As Boolean
        Dim RetVal As Boolean

        Message = "Data has been changed. " + ControlChars.NewLine + "Save data changes before move to first record ?"

        If ftabMain.SelectedIndex = 1 Then
            If DATA_ISLOCKED Then
                CancelOperation = True
            Else
                CancelOperation = uiMstSub2_ConfirmSaveBeforeMove(Message)
            End If
        Else
            CancelOperation = True
        End If

        If CancelOperation AndAlso DgvMstSub2.Rows.Count > 0 Then
            ' Setting CurrentCell also changes the grid's current row. Windows Forms throws if the
            ' target cell is not visible, so column 1 must stay visible.
            DgvMstSub2.CurrentCell = DgvMstSub2.Item(1, 0)
            ' The detail controls are reloaded only when the detail tab is showing.
            uiMstSub2_RefreshPosition()
        End If

    End Function

    Private Function uiMstSub2_Prev() As Boolean

        Dim Message As String
        Dim CancelOperation As Boolean
        Dim RetVal As Boolean


        Message = "Data has been changed. " + ControlChars.NewLine + "Save data changes before move to previous record ?"

        If ftabMain.SelectedIndex = 1 Then
            If DATA_ISLOCKED Then
                CancelOperation = True
            Else
                CancelOperation = uiMstSub2_ConfirmSaveBeforeMove(Message)
            End If
        Else
            CancelOperation = True
        End If

        If CancelOperation AndAlso DgvMstSub2.CurrentCell IsNot Nothing Then
            If DgvMstSub2.CurrentCell.RowIndex > 0 Then
                ' This does nothing on the first row.
                DgvMstSub2.CurrentCell = DgvMstSub2.Item(1, DgvMstSub2.CurrentCell.RowIndex - 1)
                uiMstSub2_RefreshPosition()
            End If
        End If

    End Function

    Private Function uiMstSub2_Next() As Boolean

        Dim Message As String
        Dim CancelOperation As Boolean
        Dim RetVal As Boolean


        Message = "Data has been changed. " + ControlChars.NewLine + "Save data changes before move to next record ?"

        If ftabMain.SelectedIndex = 1 Then
            If DATA_ISLOCKED Then
                CancelOperation = True
            Else
                CancelOperation = uiMstSub2_ConfirmSaveBeforeMove(Message)
            End If
        Else
            CancelOperation = True
        End If

        If CancelOperation AndAlso DgvMstSub2.CurrentCell IsNot Nothing Then
            If DgvMstSub2.CurrentCell.RowIndex < DgvMstSub2.Rows.Count - 1 Then
                ' This does nothing on the last row. For example, with 5 rows and the current row
                ' at index 4, the test 4 < 4 fails.
                DgvMstSub2.CurrentCell = DgvMstSub2.Item(1, DgvMstSub2.CurrentCell.RowIndex + 1)
                uiMstSub2_RefreshPosition()
            End If
        End If

    End Function

    Private Function uiMstSub2_Last() As Boolean

        Dim Message As String
        Dim CancelOperation As Boolean
        Dim RetVal As Boolean


        Message = "Data has been changed. " + ControlChars.NewLine + "Save data changes before move to next record ?"

        If ftabMain.SelectedIndex = 1 Then
            If DATA_ISLOCKED Then
                CancelOperation = True
            Else
                CancelOperation = uiMstSub2_ConfirmSaveBeforeMove(Message)
            End If
        Else
            CancelOperation = True
        End If

        If CancelOperation AndAlso DgvMstSub2.Rows.Count > 0 Then
            ' Jumps to the last row. With no rows, the Count check above skips the move.
            DgvMstSub2.CurrentCell = DgvMstSub2.Item(1, DgvMstSub2.Rows.Count - 1)
            uiMstSub2_RefreshPosition()
        End If

    End Function

    Private Function uiMstSub2_RefreshPosition() As Boolean

        Dim RetVal As Boolean

        If ftabMain.SelectedIndex = 1 Then
            ' CurrentRow is assumed to be set here, which holds because every caller has just
            ' assigned CurrentCell.
            uiMstSub2_OpenRow(DgvMstSub2.CurrentRow.Index)
        End If

    End Function

    ''' <summary>
    ''' Returns whether a navigation move may go ahead. With no current cell it returns False, with
    ''' no pending changes True, after Yes True only if the save succeeded, after No True, and after
    ''' Cancel False. After No, the unsaved edits are dropped when the next row is opened, because
    ''' opening a row clears the temp table.
    ''' </summary>
    Private Function uiMstSub2_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean

        Dim RowCounter As Integer = 0
        Dim tblTempChanges As DataTable
        Dim id As New Object
        Dim result As DialogResult
        Dim SaveResult As FormSaveResult
        Dim MasterDataState As DataRowState
        Dim HasBeenCanceled As Boolean = False
        Dim MasterIsSaved As Boolean

        If Not DgvMstSub2.CurrentCell Is Nothing Then
            ' Commits typed values into the row so GetChanges can see them.
            Me.BindingContext.Item(tbl_MstSub2_Temp).EndCurrentEdit()

            tblTempChanges = tbl_MstSub2_Temp.GetChanges
            If Not tblTempChanges Is Nothing Then
                result = MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Select Case result
                    ' After Yes the record is saved, and the move follows when the save succeeds.
                    Case DialogResult.Yes
                        'Save Master Begin ====================================================================
                        ' Raise BeforeSave Event
                        RaiseEvent FormBeforeSave(id)

                        ' Saving at uiMstSub2_SaveMaster(tbl_MstSub2_Temp_Changes)
                        Try
                            If Not tblTempChanges Is Nothing Then
                                ' The row state is captured as in uiMstSub2_Save, so SaveMaster
                                ' updates the list the same way.
                                MasterDataState = tbl_MstSub2_Temp.Rows(0).RowState
                                MasterIsSaved = uiMstSub2_SaveMaster(id, tblTempChanges, MasterDataState)
                                If MasterIsSaved = False Then
                                    Throw New Exception("Cannot Save Master Data")
                                End If

                                tbl_MstSub2_Temp.AcceptChanges()
                            End If

                            ' Raise AfterSave Event with success
                            SaveResult = FormSaveResult.SaveSuccess
                            ' This is set only after a successful save. On failure it stays False,
                            ' so the move is skipped and the edits stay on screen.
                            HasBeenCanceled = True
                            If SHOW_SAVE_CONFIRMATION Then
                                MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                        Catch ex As Exception
                            SaveResult = FormSaveResult.SaveError
                            MessageBox.Show(ex.Message + ControlChars.NewLine + "Data Cannot Be Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try

                        ' Raise AfterSaveEvent
                        RaiseEvent FormAfterSave(id, SaveResult)

                    ' No lets the move go ahead without saving.
                    Case DialogResult.No
                        ' do nothing
                        HasBeenCanceled = True
                    ' Cancel keeps the current record and skips the move.
                    Case DialogResult.Cancel
                        ' Cancel operation
                        HasBeenCanceled = False
                End Select
            Else
                ' do nothing
                ' Move operation still can be executed, since is NO CHANGES saved
                HasBeenCanceled = True
            End If
        End If

        Return HasBeenCanceled

    End Function

    ''' <summary>
    ''' Returning True blocks btnSave_Click from saving. An exception raised inside the Try is shown
    ''' and counts as an error.
    ''' </summary>
    Private Function uiMstSub2_FormError() As Boolean

        Try
            ' if error occured, return true
            ' if error not occured, return false


        Catch Err As Exception
            MessageBox.Show(Err.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return True
        End Try

        Return False

    End Function

#End Region

#Region "Form Control Module Declaration"
    ' ===========================================================================================================
    ' FORM CONTROL
    ' ===========================================================================================================

#Region "Form Level Event"

    ''' <summary>
    ''' Runs the setup in order: layout and grid columns, grid data source, detail bindings, lookup
    ''' combo fill, a fresh blank record, and finally the toolbar state for the list tab.
    ''' </summary>
    Private Sub uiMstSub2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim ParamCollection As New Collection

        ' Initializing Parameter into collection 
        '-----------------------------------------------
        If Not Browser Is Nothing Then
            ParamCollection = GetParameterCollection(Parameter)
        End If

        ' Columns must be built before the grid gets its data source a few lines below.
        InitLayoutUI()

        ' Binding the DataGridView (DataGrid only VIEW)
        '----------------------------------------------------------------------
        DgvMstSub2.DataSource = tbl_MstSub2
        ' Binding the VAR to UI / DataField
        BindingStop()
        ' BindingStop runs first so a repeated load does not stack a second binding on the same
        ' properties.
        BindingStart()

        ' Remote Filling DAO Lookup
        '---------------------------------------------------------------
        If Not Browser Is Nothing And Me.Name = "MainControl" Or Browser Is Nothing And Not (Application.ProductName = "TransBrowser") Then
            ' The lookup list has to be filled before records are opened, because the
            ' SelectedValue binding on obj_Sub1_id can only match values that are in the list.
            ComboFill(obj_Sub1_id, "sub1_id", "sub1_name", tbl_MstSub1, "ms_MstSub1_Select", "", "", "")
        End If

        uiMstSub2_NewData()

        ' Initializing Button Operation
        tbtnSave.Enabled = False
        ' These button states match the list tab, which is the tab selected at start.
        tbtnDel.Enabled = False
        tbtnLoad.Enabled = True
        tbtnQuery.Enabled = True

    End Sub

#End Region


#Region "UIBase"

    ''' <summary>
    ''' After a successful save, the key box is locked so a saved record's key cannot be edited
    ''' before the next new record.
    ''' </summary>
    Private Sub uiMstSub2_FormAfterSave(ByRef id As Object, ByVal result As uiBase.FormSaveResult) Handles Me.FormAfterSave
        If result = FormSaveResult.SaveSuccess Then
            obj_Sub2_id.ReadOnly = True
            obj_Sub2_id.BackColor = Color.PaleGreen
        End If
    End Sub

    ''' <summary>
    ''' A new record needs an editable key, so the box is unlocked and shown in coral.
    ''' </summary>
    Private Sub uiMstSub2_FormBeforeNew() Handles Me.FormBeforeNew
        obj_Sub2_id.ReadOnly = False
        obj_Sub2_id.BackColor = Color.LightCoral
    End Sub

    ''' <summary>
    ''' An opened record's key is locked and shown in green. The TextChanged handler below can still
    ''' recolour the box when the bound text arrives. For example, a 4-character key is shown in
    ''' coral even though the box is read-only.
    ''' </summary>
    Private Sub uiMstSub2_FormBeforeOpenRow(ByRef id As Object) Handles Me.FormBeforeOpenRow
        obj_Sub2_id.ReadOnly = True
        obj_Sub2_id.BackColor = Color.PaleGreen

    End Sub

#End Region

#Region "FlatTabControl"

    ''' <summary>
    ''' Switches the toolbar and tab colours between the list mode and the detail mode.
    ''' </summary>
    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged

        Select Case ftabMain.SelectedIndex
            Case 0 ' List
                ' Change Button Operation
                tbtnSave.Enabled = False
                tbtnDel.Enabled = False
                tbtnLoad.Enabled = True
                tbtnQuery.Enabled = True
                ' Change Back Color 
                ftabMain.TabPages(0).BackColor = Color.White
                ftabMain.TabPages(1).BackColor = Color.Gainsboro
            Case 1 ' Data
                ' Change Button Operation
                tbtnSave.Enabled = True
                tbtnDel.Enabled = True
                tbtnLoad.Enabled = False
                tbtnQuery.Enabled = False
                ' Change Back Color 
                ftabMain.TabPages(0).BackColor = Color.Gainsboro
                ftabMain.TabPages(1).BackColor = Color.White

                ' Entering the detail tab reloads the grid's current row from the database, or
                ' starts a blank record when the grid has no current row.
                If Not DgvMstSub2.CurrentRow Is Nothing Then
                    uiMstSub2_OpenRow(DgvMstSub2.CurrentRow.Index)
                Else
                    uiMstSub2_NewData()
                End If


        End Select

    End Sub


#End Region

#Region "DataGridView Control"
    Private Sub DgvMstSub2_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstSub2.CellDoubleClick
        ' A click on a header gives an index of -1, and such clicks are ignored.
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then
            Exit Sub
        End If

        If Not DgvMstSub2.CurrentRow Is Nothing Then
            ' Moving to the detail tab leaves the row loading to the tab-change handler.
            ftabMain.SelectedIndex = 1
        End If

    End Sub

#End Region

#Region "TextBox Control"


    Private Sub obj_Sub2_id_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Sub2_id.TextChanged
        Dim tb As TextBox = CType(sender, TextBox)

        ' Colours the key box by length. A key of 6 characters shows coral, and a key of 7 or more
        ' shows green.
        If tb.Text.Length < 7 Then
            tb.BackColor = Color.LightCoral
        Else
            tb.BackColor = Color.PaleGreen
        End If

    End Sub

#End Region

#End Region

End Class
