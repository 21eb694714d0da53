' Maintains strukturunit master records: tab 0 lists every row in a read-only grid bound to
' tbl_MstStrukturunit, and tab 1 edits one row held in tbl_MstStrukturunit_Temp, to which the
' detail controls are bound. The toolbar overrides route New, Load, Save, Delete and record
' navigation to the uiMstStrukturunit_ procedures. Opening a row re-selects it by id into the Temp
' table; saving sends the Temp table's changes through insert and update stored procedures and
' then merges the saved row back into the list table. Moving between records on tab 1 first offers
' to save pending edits. Private events raised around new, open, save and delete let the handlers
' at the end rebuild the parent combo and lock or unlock the id box.
Imports System.Data.OleDb
Imports SELTETOR.clsDefault
Imports SELTETOR.clsDataset

Public Class uiMstStrukturunit

    ''' <summary>
    ''' Caption used on every message box this form shows.
    ''' </summary>
    Private Const mUiName As String = "MstStrukturunit"
    Private Const SHOW_SAVE_CONFIRMATION As Boolean = True

    ''' <summary>
    ''' Raised only by the procedures of this class; the Handles Me.* subs near the end react to
    ''' them. The id travels ByRef, so a handler could replace the value the raiser uses afterwards.
    ''' </summary>
    Private Event FormBeforeOpenRow(ByRef id As Object)
    Private Event FormAfterOpenRow(ByRef id As Object)
    Private Event FormBeforeSave(ByRef id As Object)
    Private Event FormAfterSave(ByRef id As Object, ByVal result As FormSaveResult)
    Private Event FormBeforeNew()
    Private Event FormBeforeDelete(ByRef id As Object)
    Private Event FormAfterDelete(ByRef id As Object)

    ''' <summary>
    ''' Kept equal to the search panel's visibility by btnQuery_Click.
    ''' </summary>
    Private FILTER_QUERY_MODE As Boolean
    ''' <summary>
    ''' When True, the navigation procedures move without offering to save pending edits on tab 1.
    ''' </summary>
    Private DATA_ISLOCKED As Boolean
    Private objFormError As New ErrorProvider

    ''' <summary>
    ''' Full list shown in the grid. Its default currency manager is the one the grid uses, so
    ''' BindingContext(tbl_MstStrukturunit).Position is the grid's current row.
    ''' </summary>
    Private tbl_MstStrukturunit As DataTable = clsDataset.CreateTblMstStrukturunit()
    ''' <summary>
    ''' Holds at most the single row being edited, either loaded by id or added blank. The detail
    ''' controls bind to it, and its GetChanges result decides whether there is anything to save.
    ''' </summary>
    Private tbl_MstStrukturunit_Temp As DataTable = clsDataset.CreateTblMstStrukturunit()
    ''' <summary>
    ''' Rebuilt as a filtered copy of the list by the event handlers and used only as the parent
    ''' combo's data source.
    ''' </summary>
    Private tbl_MstStrukturunit_Parent As DataTable = clsDataset.CreateTblMstStrukturunit()
    ''' <summary>
    ''' Lookup tables filled in Load for the level, cost center and pic combos.
    ''' </summary>
    Private tbl_MstStrukturlevel As DataTable = clsDataset.CreateTblMstStrukturlevel()
    Private tbl_MstCostcenter As DataTable = clsDataset.CreateTblMstCostcenter
    Private tbl_MstRekanan As DataTable = clsDataset.CreateTblMstRekanan()

    ''' <summary>
    ''' Web service client; Load sets its URL and, unless proxy is "noproxy", a web proxy.
    ''' </summary>
    Friend wsDataset As New admWebService.wsADM
    Friend proxyObject As System.Net.WebProxy

    Public WithEvents fLoadingIndicator As New frmLoading

    ''' <summary>
    ''' Toggles the search panel and keeps FILTER_QUERY_MODE and the Query button's check state in
    ''' step with the panel's visibility before handing off to the base class.
    ''' </summary>
    Public Overrides Function btnQuery_Click() As Boolean
        PnlDfSearch.Visible = Not PnlDfSearch.Visible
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
    ''' Setting the tab to 1 fires ftabMain_SelectedIndexChanged, which opens the current grid row
    ''' or adds a blank one. uiMstStrukturunit_NewData then runs anyway and replaces that content
    ''' with a fresh blank row.
    ''' </summary>
    Public Overrides Function btnNew_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        If ftabMain.SelectedIndex = 0 Then ftabMain.SelectedIndex = 1
        '-- Insert new row
        Call uiMstStrukturunit_NewData()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNew_Click()
    End Function

    ''' <summary>
    ''' Reloads the whole list from the database; any list position is lost.
    ''' </summary>
    Public Overrides Function btnLoad_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstStrukturunit_Retrieve()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLoad_Click()
    End Function

    ''' <summary>
    ''' A True result from uiMstStrukturunit_FormError stops the save before anything is written.
    ''' </summary>
    Public Overrides Function btnSave_Click() As Boolean
        If uiMstStrukturunit_FormError() Then Return True
        Me.Cursor = Cursors.WaitCursor
        Call uiMstStrukturunit_Save()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnSave_Click()
    End Function

    Public Overrides Function btnPrint_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstStrukturunit_Print()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrint_Click()
    End Function

    ''' <summary>
    ''' Deletion works on the grid's current row, not on the Temp row, so it acts on the selected
    ''' row from either tab.
    ''' </summary>
    Public Overrides Function btnDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstStrukturunit_Delete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnDel_Click()
    End Function

    ''' <summary>
    ''' This override and the three after it wrap the matching navigation procedure in a wait
    ''' cursor. The procedure decides whether a save prompt is needed and whether the row is
    ''' reopened.
    ''' </summary>
    Public Overrides Function btnFirst_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstStrukturunit_First()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnPrev_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstStrukturunit_Prev()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrev_Click()
    End Function

    Public Overrides Function btnNext_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstStrukturunit_Next()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNext_Click()
    End Function

    Public Overrides Function btnLast_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor()
        Call uiMstStrukturunit_Last()
        Me.Cursor = Cursors.Arrow()
        Return MyBase.btnLast_Click()
    End Function

    ''' <summary>
    ''' Builds the ten grid columns by hand, each tied to a table column through DataPropertyName.
    ''' Because AutoGenerateColumns is switched off, the grid shows only these columns even though
    ''' the table has more, such as strukturunit_pic.
    ''' </summary>
    Private Function FormatDgvMstStrukturunit(ByRef objDgv As DataGridView) As Boolean
        '-- Create Column
        Dim objCol_strukturunit_id As New DataGridViewTextBoxColumn
        Dim objCol_strukturunit_name As New DataGridViewTextBoxColumn
        Dim objCol_strukturunit_nameshort As New DataGridViewTextBoxColumn
        Dim objCol_strukturunit_namereport As New DataGridViewTextBoxColumn
        Dim objCol_strukturunit_parent As New DataGridViewTextBoxColumn
        Dim objCol_strukturunit_path As New DataGridViewTextBoxColumn
        Dim objCol_strukturunit_isgroup As New DataGridViewCheckBoxColumn
        Dim objCol_strukturunit_isdisabled As New DataGridViewCheckBoxColumn
        Dim objCol_strukturlevel_id As New DataGridViewTextBoxColumn
        Dim objCol_costcenter_id As New DataGridViewTextBoxColumn

        '-- Data Source
        With objCol_strukturunit_id
            ' The column Name "strukturunit_id" is what OpenRow and DeleteRow read through
            ' Cells("strukturunit_id"); renaming it breaks both.
            .Name = "strukturunit_id"
            .HeaderText = "ID"
            .DataPropertyName = "strukturunit_id"
            .Width = 100
            .Visible = True
            .ReadOnly = False
        End With

        ' This is column index 1. The navigation procedures set CurrentCell to Item(1, row), so
        ' this column must stay at that index and stay visible.
        With objCol_strukturunit_name
            .Name = "strukturunit_name"
            .HeaderText = "Nama"
            .DataPropertyName = "strukturunit_name"
            .Width = 100
            .Visible = True
            .ReadOnly = False
        End With

        With objCol_strukturunit_nameshort
            .Name = "strukturunit_nameshort"
            .HeaderText = "Nama Singkat"
            .DataPropertyName = "strukturunit_nameshort"
            .Width = 100
            .Visible = True
            .ReadOnly = False
        End With

        With objCol_strukturunit_namereport
            .Name = "strukturunit_namereport"
            .HeaderText = "Nama di Laporan"
            .DataPropertyName = "strukturunit_namereport"
            .Width = 100
            .Visible = True
            .ReadOnly = False
        End With

        With objCol_strukturunit_parent
            .Name = "strukturunit_parent"
            .HeaderText = "Parent"
            .DataPropertyName = "strukturunit_parent"
            .Width = 100
            .Visible = True
            .ReadOnly = False
        End With

        With objCol_strukturunit_path
            .Name = "strukturunit_path"
            .HeaderText = "Path"
            .DataPropertyName = "strukturunit_path"
            .Width = 100
            .Visible = True
            .ReadOnly = False
        End With

        With objCol_strukturunit_isgroup
            .Name = "strukturunit_isgroup"
            .HeaderText = "isGroup"
            .DataPropertyName = "strukturunit_isgroup"
            .Width = 100
            .Visible = True
            .ReadOnly = False
        End With

        With objCol_strukturunit_isdisabled
            .Name = "strukturunit_isdisabled"
            .HeaderText = "Disabled"
            .DataPropertyName = "strukturunit_isdisabled"
            .Width = 100
            .Visible = True
            .ReadOnly = False
        End With

        With objCol_strukturlevel_id
            .Name = "strukturlevel_id"
            .HeaderText = "Struktur Level ID"
            .DataPropertyName = "strukturlevel_id"
            .Width = 100
            .Visible = True
            .ReadOnly = False
        End With

        With objCol_costcenter_id
            .Name = "costcenter_id"
            .HeaderText = "Costcenter ID"
            .DataPropertyName = "costcenter_id"
            .Width = 100
            .Visible = True
            .ReadOnly = False
        End With

        ' Clearing first means a repeat call replaces the columns instead of duplicating them.
        With objDgv
            .Columns.Clear()
            .Columns.AddRange(New DataGridViewColumn() {objCol_strukturunit_id, objCol_strukturunit_name, objCol_strukturunit_nameshort, objCol_strukturunit_namereport, objCol_strukturunit_parent, objCol_strukturunit_path, objCol_strukturunit_isgroup, objCol_strukturunit_isdisabled, objCol_strukturlevel_id, objCol_costcenter_id})
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeRows = False
            ' The grid-wide ReadOnly overrides each column's ReadOnly = False. Editing happens
            ' only through the bound controls on tab 1.
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            ' Load calls this through InitLayoutUI before assigning DataSource, so binding uses
            ' these columns and none are generated.
            .AutoGenerateColumns = False
        End With
    End Function

    ''' <summary>
    ''' Anchor flags are distinct bits, so adding them with += after the first assignment yields all
    ''' four sides. Adding the same flag twice would carry into another bit.
    ''' </summary>
    Private Function InitLayoutUI() As Boolean
        ftabMain.Anchor = AnchorStyles.Bottom
        ftabMain.Anchor += AnchorStyles.Top
        ftabMain.Anchor += AnchorStyles.Right
        ftabMain.Anchor += AnchorStyles.Left
        DgvStrukturunitApproval.Anchor = AnchorStyles.Bottom
        DgvStrukturunitApproval.Anchor += AnchorStyles.Top
        DgvStrukturunitApproval.Anchor += AnchorStyles.Right
        DgvStrukturunitApproval.Anchor += AnchorStyles.Left

        ' Tab 1 starts shaded as inactive; ftabMain_SelectedIndexChanged swaps the two shades as
        ' tabs change.
        ftabMain.TabPages(1).BackColor = Color.Gainsboro
        PnlDfSearch.Dock = DockStyle.Top
        ' Hidden until btnQuery_Click toggles it.
        PnlDfSearch.Visible = False
        PnlDfMain.Dock = DockStyle.Fill
        DgvMstStrukturunit.Dock = DockStyle.Fill

        Call FormatDgvMstStrukturunit(DgvMstStrukturunit)
    End Function

    ''' <summary>
    ''' Removes the binding from each of the eleven detail controls. It is paired with BindingStart,
    ''' because a property can hold only one binding: re-adding without clearing first would throw.
    ''' </summary>
    Private Function BindingStop() As Boolean
        obj_Strukturunit_id.DataBindings.Clear()
        obj_Strukturunit_name.DataBindings.Clear()
        obj_Strukturunit_nameshort.DataBindings.Clear()
        obj_Strukturunit_namereport.DataBindings.Clear()
        obj_Strukturunit_pic.DataBindings.Clear()
        obj_Strukturunit_parent.DataBindings.Clear()
        obj_Strukturunit_path.DataBindings.Clear()
        obj_Strukturunit_isgroup.DataBindings.Clear()
        obj_Strukturunit_isdisabled.DataBindings.Clear()
        obj_Strukturlevel_id.DataBindings.Clear()
        obj_Costcenter_id.DataBindings.Clear()
        Return True
    End Function

    ''' <summary>
    ''' Text boxes bind through Text, combos through SelectedValue and check boxes through Checked,
    ''' all to the Temp table. Since that table holds one row at most, the bound current row is
    ''' always the row being edited.
    ''' </summary>
    Private Function BindingStart() As Boolean
        obj_Strukturunit_id.DataBindings.Add(New Binding("Text", tbl_MstStrukturunit_Temp, "strukturunit_id"))
        obj_Strukturunit_name.DataBindings.Add(New Binding("Text", tbl_MstStrukturunit_Temp, "strukturunit_name"))
        obj_Strukturunit_nameshort.DataBindings.Add(New Binding("Text", tbl_MstStrukturunit_Temp, "strukturunit_nameshort"))
        obj_Strukturunit_namereport.DataBindings.Add(New Binding("Text", tbl_MstStrukturunit_Temp, "strukturunit_namereport"))
        ' For SelectedValue to show a value, the combo's value member must hold the same ids. Load
        ' fills this combo with rekanan_id values.
        obj_Strukturunit_pic.DataBindings.Add(New Binding("SelectedValue", tbl_MstStrukturunit_Temp, "strukturunit_pic"))
        ' This combo's list comes from tbl_MstStrukturunit_Parent, which the FormBeforeNew,
        ' FormBeforeOpenRow and FormAfterDelete handlers relink.
        obj_Strukturunit_parent.DataBindings.Add(New Binding("SelectedValue", tbl_MstStrukturunit_Temp, "strukturunit_parent"))
        obj_Strukturunit_path.DataBindings.Add(New Binding("Text", tbl_MstStrukturunit_Temp, "strukturunit_path"))
        obj_Strukturunit_isgroup.DataBindings.Add(New Binding("Checked", tbl_MstStrukturunit_Temp, "strukturunit_isgroup"))
        obj_Strukturunit_isdisabled.DataBindings.Add(New Binding("Checked", tbl_MstStrukturunit_Temp, "strukturunit_isdisabled"))
        obj_Strukturlevel_id.DataBindings.Add(New Binding("SelectedValue", tbl_MstStrukturunit_Temp, "strukturlevel_id"))
        obj_Costcenter_id.DataBindings.Add(New Binding("SelectedValue", tbl_MstStrukturunit_Temp, "costcenter_id"))
        Return True
    End Function

    ''' <summary>
    ''' Raising FormBeforeNew first relinks the parent combo and unlocks the id box. The Temp table
    ''' is then cleared and a blank row is started through the binding manager. That row joins the
    ''' table when the next EndCurrentEdit commits it, as Save does, and it then has RowState Added,
    ''' so SaveMaster inserts it.
    ''' </summary>
    Private Function uiMstStrukturunit_NewData() As Boolean
        '-- Check FormBeforeNewEvent()
        RaiseEvent FormBeforeNew()
        '-- Initialize new Data
        tbl_MstStrukturunit_Temp.Clear()
        ' Commits or ends any pending edit on the cleared table so AddNew starts from a clean
        ' state.
        BindingContext(tbl_MstStrukturunit_Temp).EndCurrentEdit()
        Try
            BindingContext(tbl_MstStrukturunit_Temp).AddNew()
        Catch ex As Exception
            MessageBox.Show(ex.Source)
        End Try
    End Function

    ''' <summary>
    ''' The list is cleared before the fill, so a failed fill leaves the grid empty and shows only
    ''' the error message.
    ''' </summary>
    Private Function uiMstStrukturunit_Retrieve() As Boolean
        Dim selWhere As String = ""
        '-- Get Data From Database
        tbl_MstStrukturunit.Clear()
        Try
            Call DataFill(tbl_MstStrukturunit, "ms_MstStrukturunit_Select", selWhere, "") '' sending empty string to get full data
            DgvMstStrukturunit.DataSource = tbl_MstStrukturunit
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Saves the Temp row. EndCurrentEdit first pushes pending control edits into the row, then
    ''' GetChanges returns Nothing when no row is Added, Modified or Deleted. For example, a blank
    ''' row from New that has been typed into is Added and goes to the insert procedure; a row
    ''' opened from the grid and then edited is Modified and goes to update. FormAfterSave is raised
    ''' for all three outcomes: success, error and no changes.
    ''' </summary>
    Private Function uiMstStrukturunit_Save() As Boolean
        '-- Initial Value
        Dim varMaster_id As New Object
        Dim SaveStatus As Boolean
        Dim intRow As Integer = 0
        Dim varMasterRowState As DataRowState
        Dim FormSaveStatus As FormSaveResult

        Me.Cursor = Cursors.WaitCursor()
        RaiseEvent FormBeforeSave(varMaster_id)
        BindingContext(tbl_MstStrukturunit_Temp).EndCurrentEdit()
        ' GetChanges returns a separate table holding only the changed rows; that copy is what
        ' gets sent to the database.
        Dim tbl_MstStrukturunit_Temp_Changes As DataTable = tbl_MstStrukturunit_Temp.GetChanges()

        If Not tbl_MstStrukturunit_Temp_Changes Is Nothing Then
            Try
                ' The state is read before saving because, after a successful adapter update, the
                ' saved rows are marked Unchanged. SaveMaster needs the original state to know
                ' whether to append the row to the list or replace it there.
                varMasterRowState = tbl_MstStrukturunit_Temp.Rows(0).RowState
                ' Reads the first row only, relying on the Temp table holding a single row.
                varMaster_id = tbl_MstStrukturunit_Temp.Rows(0)("strukturunit_id")

                '--- Save Master
                If Not tbl_MstStrukturunit_Temp_Changes Is Nothing Then
                    SaveStatus = uiMstStrukturunit_SaveMaster(varMaster_id, tbl_MstStrukturunit_Temp_Changes, varMasterRowState)
                    If Not SaveStatus Then Throw New Exception("Error: Saving Master Data at Me.uiMstStrukturunit_SaveMaster(tbl_MstStrukturunit_Temp_Changes)")
                    ' Marks the Temp row Unchanged so an immediate second save reports no changes.
                    tbl_MstStrukturunit_Temp.AcceptChanges()
                End If
                FormSaveStatus = FormSaveResult.SaveSuccess

                If True Then MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                FormSaveStatus = FormSaveResult.SaveError
                MessageBox.Show("Data Cannot Be Saved" & vbCrLf & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            FormSaveStatus = FormSaveResult.Nochanges
            If True Then MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        RaiseEvent FormAfterSave(varMaster_id, FormSaveStatus)
        Me.Cursor = Cursors.Arrow
    End Function

    ''' <summary>
    ''' The adapter sends each changed row to InsertCommand when it is Added and to UpdateCommand
    ''' when it is Modified, filling each parameter from the source column named in its constructor.
    ''' OleDb passes stored-procedure parameters by position, not by name, so the order of these Add
    ''' calls must match the procedure's parameter order.
    ''' </summary>
    Private Function uiMstStrukturunit_SaveMaster(ByRef strukturunit_id As Object, ByVal objTbl As DataTable, ByVal MasterDataState As DataRowState) As Boolean
        '-- Initialize Value
        Dim SavedRow As Integer = 0

        '-- Initial Data Connection
        Dim cnWH As New OleDbConnection(DSN)
        Dim insCmd As New OleDbCommand("ms_MstStrukturunit_Insert", cnWH)
        insCmd.CommandType = CommandType.StoredProcedure
        insCmd.Parameters.Add(New OleDbParameter("@strukturunit_id", OleDbType.VarWChar, 14, "strukturunit_id"))
        insCmd.Parameters.Add(New OleDbParameter("@strukturunit_name", OleDbType.VarWChar, 100, "strukturunit_name"))
        insCmd.Parameters.Add(New OleDbParameter("@strukturunit_nameshort", OleDbType.VarWChar, 100, "strukturunit_nameshort"))
        insCmd.Parameters.Add(New OleDbParameter("@strukturunit_namereport", OleDbType.VarWChar, 100, "strukturunit_namereport"))
        insCmd.Parameters.Add(New OleDbParameter("@strukturunit_pic", OleDbType.VarWChar, 14, "strukturunit_pic"))
        insCmd.Parameters.Add(New OleDbParameter("@strukturunit_parent", OleDbType.VarWChar, 14, "strukturunit_parent"))
        insCmd.Parameters.Add(New OleDbParameter("@strukturunit_path", OleDbType.VarWChar, 100, "strukturunit_path"))
        insCmd.Parameters.Add(New OleDbParameter("@strukturunit_isgroup", OleDbType.Boolean, 1, "strukturunit_isgroup"))
        insCmd.Parameters.Add(New OleDbParameter("@strukturunit_isdisabled", OleDbType.Boolean, 1, "strukturunit_isdisabled"))
        insCmd.Parameters.Add(New OleDbParameter("@strukturlevel_id", OleDbType.VarWChar, 4, "strukturlevel_id"))
        insCmd.Parameters.Add(New OleDbParameter("@costcenter_id", OleDbType.VarWChar, 14, "costcenter_id"))

        Dim updCmd As New OleDbCommand("ms_MstStrukturunit_Update", cnWH)
        updCmd.CommandType = CommandType.StoredProcedure
        updCmd.Parameters.Add(New OleDbParameter("@strukturunit_id", OleDbType.VarWChar, 14, "strukturunit_id"))
        updCmd.Parameters.Add(New OleDbParameter("@strukturunit_name", OleDbType.VarWChar, 100, "strukturunit_name"))
        updCmd.Parameters.Add(New OleDbParameter("@strukturunit_nameshort", OleDbType.VarWChar, 100, "strukturunit_nameshort"))
        updCmd.Parameters.Add(New OleDbParameter("@strukturunit_namereport", OleDbType.VarWChar, 100, "strukturunit_namereport"))
        updCmd.Parameters.Add(New OleDbParameter("@strukturunit_pic", OleDbType.VarWChar, 14, "strukturunit_pic"))
        updCmd.Parameters.Add(New OleDbParameter("@strukturunit_parent", OleDbType.VarWChar, 14, "strukturunit_parent"))
        updCmd.Parameters.Add(New OleDbParameter("@strukturunit_path", OleDbType.VarWChar, 100, "strukturunit_path"))
        updCmd.Parameters.Add(New OleDbParameter("@strukturunit_isgroup", OleDbType.Boolean, 1, "strukturunit_isgroup"))
        updCmd.Parameters.Add(New OleDbParameter("@strukturunit_isdisabled", OleDbType.Boolean, 1, "strukturunit_isdisabled"))
        updCmd.Parameters.Add(New OleDbParameter("@strukturlevel_id", OleDbType.VarWChar, 4, "strukturlevel_id"))
        updCmd.Parameters.Add(New OleDbParameter("@costcenter_id", OleDbType.VarWChar, 14, "costcenter_id"))

        ' No DeleteCommand is assigned; deletion goes through uiMstStrukturunit_DeleteRow instead.
        Dim daWH As New OleDbDataAdapter
        daWH.UpdateCommand = updCmd
        daWH.InsertCommand = insCmd

        Try
            cnWH.Open()
            Call daWH.Update(objTbl)
            ' Passes the saved id back through the ByRef argument to the caller, which later hands
            ' it to FormAfterSave.
            strukturunit_id = objTbl.Rows(0)("strukturunit_id")

            '-- Update Memory Data
            tbl_MstStrukturunit_Temp.Clear()
            tbl_MstStrukturunit_Temp.Merge(objTbl)
        Catch myOleDbException As OleDbException
            MessageBox.Show(myOleDbException.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return False
        Finally
            cnWH.Close()
        End Try

        '-- Update Temporary Table
        If MasterDataState = DataRowState.Added Then
            tbl_MstStrukturunit.Merge(objTbl)
        ElseIf MasterDataState = DataRowState.Modified Then
            SavedRow = BindingContext(tbl_MstStrukturunit).Position
            tbl_MstStrukturunit.Rows.Remove(tbl_MstStrukturunit.DefaultView(SavedRow).Row)
            tbl_MstStrukturunit.Merge(objTbl)
        End If
        ' A position of Count is past the end and gets clamped to the last row. With 5 rows, Count
        ' is 5 and the grid lands on index 4.
        BindingContext(tbl_MstStrukturunit).Position = BindingContext(tbl_MstStrukturunit).Count
        Return True
    End Function

    Private Function uiMstStrukturunit_Print() As Boolean
    End Function

    ''' <summary>
    ''' FormAfterDelete is raised whether or not a row was deleted, including after a No answer, so
    ''' the parent combo is relinked from the list every time.
    ''' </summary>
    Private Function uiMstStrukturunit_Delete() As Boolean
        Dim retval As String = ""
        Dim id As Object = New Object()
        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeDelete(id)
        Me.Cursor = Cursors.WaitCursor()
        If Not DgvMstStrukturunit.CurrentRow Is Nothing Then
            retval = MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If retval = vbYes Then
                Call uiMstStrukturunit_DeleteRow(DgvMstStrukturunit.CurrentRow.Index)
            End If
        End If
        RaiseEvent FormAfterDelete(id)
        Me.Cursor = Cursors.Arrow
    End Function

    ''' <summary>
    ''' Deletes the grid row at rowIndex by its id through the delete procedure. The procedure's
    ''' positional parameter list is filled with the id and DBNull for the other fields. After a
    ''' successful delete, another row is shown on the detail side and the row is removed from the
    ''' list table, which updates the grid.
    ''' </summary>
    Private Function uiMstStrukturunit_DeleteRow(ByVal rowIndex As Integer) As Boolean
        '-- Initial Value
        Dim MasterData_id As String = DgvMstStrukturunit.Rows(rowIndex).Cells("strukturunit_id").Value

        '-- Initial Data Connection
        Dim cnWH As New OleDbConnection(DSN)
        Dim delCmd As New OleDbCommand("ms_MstStrukturunit_Delete", cnWH)
        Dim SaveStatus As Boolean
        Dim nextIndex As Integer

        delCmd.CommandType = CommandType.StoredProcedure

        delCmd.Parameters.Add(New OleDbParameter("@strukturunit_id", OleDbType.VarWChar, 14))
        delCmd.Parameters("@strukturunit_id").Value = MasterData_id
        delCmd.Parameters.Add(New OleDbParameter("@strukturunit_name", OleDbType.VarWChar, 100))
        delCmd.Parameters("@strukturunit_name").Value = System.DBNull.Value
        delCmd.Parameters.Add(New OleDbParameter("@strukturunit_nameshort", OleDbType.VarWChar, 100))
        delCmd.Parameters("@strukturunit_nameshort").Value = System.DBNull.Value
        delCmd.Parameters.Add(New OleDbParameter("@strukturunit_namereport", OleDbType.VarWChar, 100))
        delCmd.Parameters("@strukturunit_namereport").Value = System.DBNull.Value
        delCmd.Parameters.Add(New OleDbParameter("@strukturunit_parent", OleDbType.VarWChar, 14))
        delCmd.Parameters("@strukturunit_parent").Value = System.DBNull.Value
        delCmd.Parameters.Add(New OleDbParameter("@strukturunit_path", OleDbType.VarWChar, 100))
        delCmd.Parameters("@strukturunit_path").Value = System.DBNull.Value
        delCmd.Parameters.Add(New OleDbParameter("@strukturunit_isgroup", OleDbType.Boolean, 1))
        delCmd.Parameters("@strukturunit_isgroup").Value = System.DBNull.Value
        delCmd.Parameters.Add(New OleDbParameter("@strukturunit_isdisabled", OleDbType.Boolean, 1))
        delCmd.Parameters("@strukturunit_isdisabled").Value = System.DBNull.Value
        delCmd.Parameters.Add(New OleDbParameter("@strukturlevel_id", OleDbType.VarWChar, 4))
        delCmd.Parameters("@strukturlevel_id").Value = System.DBNull.Value
        delCmd.Parameters.Add(New OleDbParameter("@costcenter_id", OleDbType.VarWChar, 14))
        delCmd.Parameters("@costcenter_id").Value = System.DBNull.Value

        Try
            cnWH.Open()
            delCmd.ExecuteNonQuery()

            ' For example, with 5 rows: deleting index 0 opens row 1 and then removes row 0;
            ' deleting index 4 opens row 3 and then removes row 4. Deleting index 2 removes it
            ' first and then opens index 2, which now holds the former row 3. Opening happens
            ' before removal at the two ends because OpenRow reads the id from the grid at that
            ' index.
            If DgvMstStrukturunit.Rows.Count > 1 Then
                If rowIndex = 0 Then
                    nextIndex = rowIndex + 1
                    Call uiMstStrukturunit_OpenRow(nextIndex)
                    tbl_MstStrukturunit.Rows.Remove(tbl_MstStrukturunit.DefaultView(rowIndex).Row)
                ElseIf rowIndex = DgvMstStrukturunit.Rows.Count - 1 Then
                    nextIndex = rowIndex - 1
                    Call uiMstStrukturunit_OpenRow(nextIndex)
                    tbl_MstStrukturunit.Rows.Remove(tbl_MstStrukturunit.DefaultView(rowIndex).Row)
                Else
                    tbl_MstStrukturunit.Rows.Remove(tbl_MstStrukturunit.DefaultView(rowIndex).Row)
                    Call uiMstStrukturunit_OpenRow(rowIndex)
                End If
            Else
                ' When the grid has only one row, nothing is left to show, so the edit row is
                ' emptied along with the list.
                tbl_MstStrukturunit_Temp.Clear()
                tbl_MstStrukturunit.Rows.Remove(tbl_MstStrukturunit.DefaultView(rowIndex).Row)
            End If
        Catch myOleDbException As OleDbException
            MessageBox.Show(myOleDbException.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Function
        Finally
            cnWH.Close()
        End Try
    End Function

    ''' <summary>
    ''' Loads the grid row at rowIndex into the Temp table by its id. FormBeforeOpenRow runs first,
    ''' relinking the parent combo and locking the id box. Errors from the load are shown here
    ''' rather than rethrown, the connection is closed in every case, FormAfterOpenRow still
    ''' follows, and the result is True either way.
    ''' </summary>
    Private Function uiMstStrukturunit_OpenRow(ByVal rowIndex As Integer) As Boolean
        '-- Initial Data Connection
        Dim cnWH As New OleDbConnection(DSN)
        Dim MasterData_id As String = DgvMstStrukturunit.Rows(rowIndex).Cells("strukturunit_id").Value
        Me.Cursor = Cursors.WaitCursor()

        RaiseEvent FormBeforeOpenRow(MasterData_id)

        Try
            cnWH.Open()
            Call uiMstStrukturunit_OpenRowMaster(MasterData_id, cnWH)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "MstStrukturunit: uiMstStrukturunit_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            cnWH.Close()
        End Try

        RaiseEvent FormAfterOpenRow(MasterData_id)
        Me.Cursor = Cursors.Arrow()

        Return True
    End Function

    ''' <summary>
    ''' The select procedure takes one criteria string, built here as strukturunit_id='…' with each
    ''' embedded quote doubled; an id A'B becomes strukturunit_id='A''B'. The Temp table is cleared
    ''' before filling, so a failed fill or an unmatched id leaves it empty.
    ''' </summary>
    Private Function uiMstStrukturunit_OpenRowMaster(ByVal strukturunit_id As String, ByVal dbConn As OleDbConnection) As Boolean
        Dim selCmd As New OleDbCommand("ms_MstStrukturunit_Select", dbConn)
        selCmd.Parameters.Add("@Criteria", OleDbType.VarChar)
        selCmd.Parameters("@Criteria").Value = String.Format("strukturunit_id='{0}'", Replace(strukturunit_id, "'", "''"))
        selCmd.CommandType = CommandType.StoredProcedure
        Dim daWH As OleDbDataAdapter = New OleDbDataAdapter(selCmd)
        tbl_MstStrukturunit_Temp.Clear()
        Try
            '-- Temporary Data
            BindingStop()
            daWH.Fill(tbl_MstStrukturunit_Temp)
            BindingStart()
        Catch ex As Exception
            ' Wraps the failure with this procedure's name and rethrows it to
            ' uiMstStrukturunit_OpenRow, which shows the message.
            Throw New Exception("MstStrukturunit: uiMstStrukturunit_OpenRowMaster()" & vbCrLf & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Performs the same select, clearing and rebinding of the Temp table as
    ''' uiMstStrukturunit_OpenRowMaster, including its error text.
    ''' </summary>
    Private Function uiMstStrukturunit_OpenRowStrukturUnitApproval(ByVal strukturunit_id As String, ByVal dbConn As OleDbConnection) As Boolean
        Dim selCmd As New OleDbCommand("ms_MstStrukturunit_Select", dbConn)
        selCmd.Parameters.Add("@Criteria", OleDbType.VarChar)
        selCmd.Parameters("@Criteria").Value = String.Format("strukturunit_id='{0}'", Replace(strukturunit_id, "'", "''"))
        selCmd.CommandType = CommandType.StoredProcedure
        Dim daWH As OleDbDataAdapter = New OleDbDataAdapter(selCmd)
        tbl_MstStrukturunit_Temp.Clear()
        Try
            '-- Temporary Data
            BindingStop()
            daWH.Fill(tbl_MstStrukturunit_Temp)
            BindingStart()
        Catch ex As Exception
            Throw New Exception("MstStrukturunit: uiMstStrukturunit_OpenRowMaster()" & vbCrLf & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' On tab 1, pending edits must be confirmed through a save prompt unless DATA_ISLOCKED is set;
    ''' on tab 0 the move is free. The move selects column 1 of row 0, and RefreshPosition then
    ''' reloads the detail only when tab 1 is showing.
    ''' </summary>
    Private Function uiMstStrukturunit_First() As Boolean
        Dim Message As String = "Data has been changed. " & vbCrLf & "Save data changes before move to first record ?"
        Dim ConfirmOK As Boolean

        If ftabMain.SelectedIndex = 1 Then
            If DATA_ISLOCKED Then
                ConfirmOK = True
            Else
                ConfirmOK = uiMstStrukturunit_ConfirmSaveBeforeMove(Message)
            End If
        Else
            ConfirmOK = True
        End If

        If ConfirmOK AndAlso DgvMstStrukturunit.Rows.Count > 0 Then
            DgvMstStrukturunit.CurrentCell = DgvMstStrukturunit.Item(1, 0)
            Call uiMstStrukturunit_RefreshPosition()
        End If
    End Function

    ''' <summary>
    ''' Does nothing on an empty grid (no current cell) or when already on row 0.
    ''' </summary>
    Private Function uiMstStrukturunit_Prev() As Boolean
        Dim Message As String = "Data has been changed. " & vbCrLf & "Save data changes before move to previous record ?"
        Dim ConfirmOK As Boolean

        If ftabMain.SelectedIndex = 1 Then
            If DATA_ISLOCKED Then
                ConfirmOK = True
            Else
                ConfirmOK = uiMstStrukturunit_ConfirmSaveBeforeMove(Message)
            End If
        Else
            ConfirmOK = True
        End If

        If ConfirmOK AndAlso Not DgvMstStrukturunit.CurrentCell Is Nothing Then
            If Not DgvMstStrukturunit.CurrentCell.RowIndex <= 0 Then
                DgvMstStrukturunit.CurrentCell = DgvMstStrukturunit.Item(1, DgvMstStrukturunit.CurrentCell.RowIndex - 1)
                Call uiMstStrukturunit_RefreshPosition()
            End If
        End If
    End Function

    ''' <summary>
    ''' Stops at the last row. With 3 rows and the current row at index 2, 2 &gt;= 2, so the grid
    ''' does not move.
    ''' </summary>
    Private Function uiMstStrukturunit_Next() As Boolean
        Dim Message As String = "Data has been changed. " & vbCrLf & "Save data changes before move to next record ?"
        Dim ConfirmOK As Boolean

        If ftabMain.SelectedIndex = 1 Then
            If DATA_ISLOCKED Then
                ConfirmOK = True
            Else
                ConfirmOK = uiMstStrukturunit_ConfirmSaveBeforeMove(Message)
            End If
        Else
            ConfirmOK = True
        End If

        If ConfirmOK AndAlso Not DgvMstStrukturunit.CurrentCell Is Nothing Then
            If Not DgvMstStrukturunit.CurrentCell.RowIndex >= DgvMstStrukturunit.Rows.Count - 1 Then
                DgvMstStrukturunit.CurrentCell = DgvMstStrukturunit.Item(1, DgvMstStrukturunit.CurrentCell.RowIndex + 1)
                Call uiMstStrukturunit_RefreshPosition()
            End If
        End If
    End Function

    ''' <summary>
    ''' Same prompt rules as the other moves, then it selects column 1 of the last row when the grid
    ''' has any rows.
    ''' </summary>
    Private Function uiMstStrukturunit_Last() As Boolean
        Dim Message As String = "Data has been changed. " & vbCrLf & "Save data changes before move to next record ?"
        Dim ConfirmOK As Boolean

        If ftabMain.SelectedIndex = 1 Then
            If DATA_ISLOCKED Then
                ConfirmOK = True
            Else
                ConfirmOK = uiMstStrukturunit_ConfirmSaveBeforeMove(Message)
            End If
        Else
            ConfirmOK = True
        End If

        If ConfirmOK AndAlso DgvMstStrukturunit.Rows.Count > 0 Then
            DgvMstStrukturunit.CurrentCell = DgvMstStrukturunit.Item(1, DgvMstStrukturunit.Rows.Count - 1)
            Call uiMstStrukturunit_RefreshPosition()
        End If
    End Function

    ''' <summary>
    ''' On tab 0 only the grid selection changes; the Temp row is reloaded only while tab 1 is
    ''' showing.
    ''' </summary>
    Private Function uiMstStrukturunit_RefreshPosition() As Boolean
        '-- open current row
        Select Case ftabMain.SelectedIndex
            Case 1
                Call uiMstStrukturunit_OpenRow(DgvMstStrukturunit.CurrentRow.Index)
        End Select
    End Function

    ''' <summary>
    ''' Returns whether navigation may go ahead. Without a current grid cell the result is False.
    ''' With no pending changes it is True. With changes, Yes saves and allows the move only if the
    ''' save succeeds; No allows the move, and the following OpenRow reload then drops the edits;
    ''' Cancel blocks the move.
    ''' </summary>
    Private Function uiMstStrukturunit_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean
        Dim FormSaveStatus As FormSaveResult
        Dim intRow As Integer = 0
        Dim varMasterRowState As DataRowState
        Dim varMaster_id As New Object
        Dim SaveStatus As Boolean
        Dim retval As DialogResult
        Dim Move As Boolean = False

        If Not DgvMstStrukturunit.CurrentCell Is Nothing Then
            ' Pushes pending control edits into the Temp row so that GetChanges can see them.
            Me.BindingContext(tbl_MstStrukturunit_Temp).EndCurrentEdit()
            Dim tbl_MstStrukturunit_Temp_Changes As DataTable = tbl_MstStrukturunit_Temp.GetChanges()

            '-- If changes exist
            If Not tbl_MstStrukturunit_Temp_Changes Is Nothing Then
                retval = MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

                Select Case retval
                    Case vbYes
                        '-- Before save event
                        RaiseEvent FormBeforeSave(varMaster_id)

                        Try
                            '-- Save Master
                            If Not tbl_MstStrukturunit_Temp_Changes Is Nothing Then
                                ' Captured before saving for the same reason as in
                                ' uiMstStrukturunit_Save: the saved rows come back marked
                                ' Unchanged.
                                varMasterRowState = tbl_MstStrukturunit_Temp.Rows(0).RowState
                                SaveStatus = uiMstStrukturunit_SaveMaster(varMaster_id, tbl_MstStrukturunit_Temp_Changes, varMasterRowState)
                                If Not SaveStatus Then Throw New Exception("Cannot Save Master Data")
                                tbl_MstStrukturunit_Temp.AcceptChanges()
                            End If
                            FormSaveStatus = FormSaveResult.SaveSuccess
                            Move = True

                            If True Then
                                MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                        Catch ex As Exception
                            FormSaveStatus = FormSaveResult.SaveError
                            ' A failed save leaves Move False, so the user stays on the unsaved
                            ' row.
                            MessageBox.Show(ex.Message & vbCrLf & "Data Cannot Be Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try
                        '-- After save event
                        RaiseEvent FormAfterSave(varMaster_id, FormSaveStatus)
                    Case vbNo
                        Move = True
                    Case vbCancel
                        Move = False
                End Select
            Else
                Move = True
            End If
        End If
        Return Move
    End Function

    Private Function uiMstStrukturunit_FormError() As Boolean
        Try
        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return True
        End Try
        Return False
    End Function

    ''' <summary>
    ''' The web service URL and optional proxy are set first. Layout runs before the grid gets its
    ''' DataSource so the hand-built columns are the ones used. Bindings are cleared and re-added to
    ''' start from a single binding per control. The form then opens with a blank new row and a
    ''' toolbar set up for the list tab.
    ''' </summary>
    Private Sub uiMstStrukturunit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim PCollection As New Collection
        If Not Browser Is Nothing Then PCollection = GetParameterCollection(Parameter)

        wsDataset.Url = ServiceUrl
        If proxy <> "noproxy" Then
            ' The proxy setting is used only when it differs from "noproxy"; BypassProxyOnLocal
            ' sends requests for local addresses directly.
            proxyObject = New System.Net.WebProxy(proxyip, CInt(proxyport))
            proxyObject.BypassProxyOnLocal = True
            wsDataset.Proxy = proxyObject
        End If

        Call InitLayoutUI()
        DgvMstStrukturunit.DataSource = tbl_MstStrukturunit
        Call BindingStop() : Call BindingStart()

        ' The lookup combos are filled only when the form is hosted with the name "MainControl",
        ' or when it is not hosted and the application's product name differs from the one tested
        ' here.
        If (Not Browser Is Nothing And Me.Name = "MainControl") Or (Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then
            ComboFill(obj_Strukturlevel_id, "strukturlevel_id", "strukturlevel_name", tbl_MstStrukturlevel, "ms_MstStrukturlevel_Select", "", "", "")
            ComboFill(obj_Costcenter_id, "costcenter_id", "costcenter_name", tbl_MstCostcenter, "ms_MstCostcenter_Select", "", "", "")

            ComboFill(obj_Strukturunit_pic, "rekanan_id", "rekanan_name", tbl_MstRekanan, "ms_MstRekanan_Select", "", "", "")
        End If

        Call uiMstStrukturunit_NewData()

        tbtnSave.Enabled = False
        tbtnDel.Enabled = False
        tbtnLoad.Enabled = True
        tbtnQuery.Enabled = True
    End Sub

    ''' <summary>
    ''' Each of these three handlers filters a copy of the list rather than the list itself.
    ''' Filtering the list's own DefaultView would also filter the grid, since the grid is bound to
    ''' that view. The copy keeps id '0' and group rows, so units saved or deleted since the last
    ''' rebuild are reflected in the parent choices.
    ''' </summary>
    Private Sub uiMstStrukturunit_FormAfterDelete(ByRef id As Object) Handles Me.FormAfterDelete
        tbl_MstStrukturunit_Parent = tbl_MstStrukturunit.Copy()
        tbl_MstStrukturunit_Parent.DefaultView.RowFilter = "strukturunit_id='0' or strukturunit_isgroup=1"
        ComboLink(obj_Strukturunit_parent, "strukturunit_id", "strukturunit_name", tbl_MstStrukturunit_Parent, True)
    End Sub

    Private Sub uiMstStrukturunit_FormBeforeNew() Handles Me.FormBeforeNew
        tbl_MstStrukturunit_Parent = tbl_MstStrukturunit.Copy()
        tbl_MstStrukturunit_Parent.DefaultView.RowFilter = "strukturunit_id='0' or strukturunit_isgroup=1"
        ComboLink(obj_Strukturunit_parent, "strukturunit_id", "strukturunit_name", tbl_MstStrukturunit_Parent, True)

        ' A new row needs its id typed in, so the id box is unlocked.
        obj_Strukturunit_id.ReadOnly = False
        obj_Strukturunit_id.BackColor = Color.LightCoral
    End Sub

    Private Sub uiMstStrukturunit_FormBeforeOpenRow(ByRef id As Object) Handles Me.FormBeforeOpenRow
        tbl_MstStrukturunit_Parent = tbl_MstStrukturunit.Copy()
        tbl_MstStrukturunit_Parent.DefaultView.RowFilter = "strukturunit_id='0' or strukturunit_isgroup=1"
        ComboLink(obj_Strukturunit_parent, "strukturunit_id", "strukturunit_name", tbl_MstStrukturunit_Parent, True)

        ' An opened row's id is the key used to reopen and delete it, so it is locked. The colour
        ' may be overwritten by obj_Strukturunit_id_TextChanged once the loaded id reaches the
        ' box.
        obj_Strukturunit_id.ReadOnly = True
        obj_Strukturunit_id.BackColor = Color.PaleGreen
    End Sub

    ''' <summary>
    ''' After a successful save the id is locked, so a just-inserted row cannot be given a different
    ''' key and saved again as an update.
    ''' </summary>
    Private Sub uiMstStrukturunit_FormAfterSave(ByRef id As Object, ByVal result As uiBase.FormSaveResult) Handles Me.FormAfterSave
        If result = FormSaveResult.SaveSuccess Then
            obj_Strukturunit_id.ReadOnly = True
            obj_Strukturunit_id.BackColor = Color.PaleGreen
        End If
    End Sub

    ''' <summary>
    ''' Switching tabs swaps which toolbar buttons are enabled and which tab is shaded active.
    ''' Entering tab 1 opens the grid's current row, or starts a blank row when the grid has none.
    ''' Code that sets SelectedIndex, such as btnNew_Click and the double-click handler, triggers
    ''' this too.
    ''' </summary>
    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged
        Select Case ftabMain.SelectedIndex
            Case 0
                tbtnSave.Enabled = False
                tbtnDel.Enabled = False
                tbtnLoad.Enabled = True
                tbtnQuery.Enabled = True
                ftabMain.TabPages(0).BackColor = Color.WhiteSmoke
                ftabMain.TabPages(1).BackColor = Color.Gainsboro
            Case 1
                tbtnSave.Enabled = True
                tbtnDel.Enabled = True
                tbtnLoad.Enabled = False
                tbtnQuery.Enabled = False
                ftabMain.TabPages(0).BackColor = Color.Gainsboro
                ftabMain.TabPages(1).BackColor = Color.WhiteSmoke

                If Not DgvMstStrukturunit.CurrentRow Is Nothing Then
                    Call uiMstStrukturunit_OpenRow(DgvMstStrukturunit.CurrentRow.Index)
                Else
                    Call uiMstStrukturunit_NewData()
                End If
        End Select
    End Sub

    Private Sub DgvMstStrukturunit_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstStrukturunit.CellDoubleClick
        ' Header cells report index -1, so clicks on them are ignored.
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then Exit Sub

        If Not DgvMstStrukturunit.CurrentRow Is Nothing Then
            ftabMain.SelectedIndex = 1
        End If
    End Sub

    ''' <summary>
    ''' Colours the id box by length: "ABC" turns LightCoral and "ABCDEFG" turns PaleGreen, with 7
    ''' characters as the threshold. Because it runs on every text change, including text loaded
    ''' through binding, it overrides the colours the event handlers set.
    ''' </summary>
    Private Sub obj_Strukturunit_id_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles obj_Strukturunit_id.TextChanged
        Dim txt As TextBox = sender
        If txt.Text.Length < 7 Then txt.BackColor = Color.LightCoral Else txt.BackColor = Color.PaleGreen
    End Sub

    ''' <summary>
    ''' When the user leaves the name box, the name is copied into the short name and report name
    ''' only if those are blank; existing values are kept.
    ''' </summary>
    Private Sub obj_Strukturunit_name_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Strukturunit_name.Validated
        Dim txt As TextBox = sender
        If obj_Strukturunit_nameshort.Text = "" Then obj_Strukturunit_nameshort.Text = txt.Text
        If obj_Strukturunit_namereport.Text = "" Then obj_Strukturunit_namereport.Text = txt.Text
    End Sub

End Class
