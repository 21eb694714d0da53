' Implements a WinForms user control for maintaining branch master records. A list tab shows every
' branch loaded from a web service, and an edit tab binds one branch to input controls next to its
' property lines and region assignments. The button handlers overridden from uiBase hand each
' action to private routines that share the list table, the single-record table tbl_MstBranch_Temp
' and the two detail tables. A save sends only the changed rows of those tables to the service in
' one DataSet, then merges the master row back and accepts changes. Moving between records or tabs
' first passes through uiMstBranch_ConfirmSaveBeforeMove, and private events raised around open,
' new, save and delete are handled by this class to restyle the ID box and refill the parent
' combo.
Imports System.Net

Public Class uiMstBranch : Inherits ADM03ORGWS.uiBase
    ''' <summary>
    ''' Used as the caption of every message box this control shows.
    ''' </summary>
    Const mUiName As String = "MstBranch"
    Const SHOW_SAVE_CONFIRMATION As Boolean = True

    ''' <summary>
    ''' The private Before/After events are raised by the routines below and handled by this class's
    ''' own handlers in the Form Event Handler region; the ByRef id lets a handler change the value
    ''' the raising routine holds.
    ''' </summary>
    Private Delegate Sub FormBeforeOpenRowEventHandler(ByRef id As Object)
    Private Event FormBeforeOpenRow As FormBeforeOpenRowEventHandler

    Private Delegate Sub FormAfterOpenRowEventHandler(ByRef id As Object)
    Private Event FormAfterOpenRow As FormAfterOpenRowEventHandler

    Private Delegate Sub FormBeforeSaveEventHandler(ByRef id As Object)
    Private Event FormBeforeSave As FormBeforeSaveEventHandler

    Private Delegate Sub FormAfterSaveEventHandler(ByRef id As Object, ByVal result As uiBase.FormSaveResult)
    Private Event FormAfterSave As FormAfterSaveEventHandler

    Private Delegate Sub FormBeforeNewEventHandler(ByRef result As Object)
    Private Event FormBeforeNew As FormBeforeNewEventHandler
    ''' <summary>
    ''' Friend, so code elsewhere in the assembly can subscribe as well; it is raised at the end of
    ''' uiMstBranch_NewData.
    ''' </summary>
    Friend Event FormAfterNew(ByVal result As Object)

    Private Delegate Sub FormBeforeDeleteEventHandler(ByRef id As Object)
    Private Event FormBeforeDelete As FormBeforeDeleteEventHandler

    Private Delegate Sub FormAfterDeleteEventHandler(ByRef id As Object)
    Private Event FormAfterDelete As FormAfterDeleteEventHandler

    ''' <summary>
    ''' Placeholder put into the ID box for a new record; the KeyUp handler does not recolour the
    ''' box while it still holds this text.
    ''' </summary>
    Private InitID_Manual As String = "#Manual"
    ''' <summary>
    ''' Mirrors the visibility of the search panel and is set only by btnQuery_Click.
    ''' </summary>
    Private FILTER_QUERY_MODE As Boolean
    ''' <summary>
    ''' When True, the navigation routines move without asking to save pending edits.
    ''' </summary>
    Private DATA_ISLOCKED As Boolean
    Private objFormError As New System.Windows.Forms.ErrorProvider
    ''' <summary>
    ''' Size values from clsUtil.GetDataTableSize, kept as the baseline that
    ''' uiMstBranch_ConfirmSaveBeforeMove compares against to decide whether anything changed.
    ''' </summary>
    Private tbl_MstBranch_Temp_Size As Long
    Private tbl_MstBranchprop_Size As Long
    Private tbl_MstBranchregion_Size As Long
    ''' <summary>
    ''' tbl_MstBranch backs the list grid; tbl_MstBranch_Temp has the same schema but holds only the
    ''' record on the edit tab and is the source of every control binding.
    ''' </summary>
    Private tbl_MstBranch As DataTable = clsDataset.CreateTblMstBranch
    Private tbl_MstBranch_Temp As DataTable = clsDataset.CreateTblMstBranch
    ''' <summary>
    ''' Property lines of the open branch; uiMstBranch_NewData and uiMstBranch_OpenRowDetil replace
    ''' this object, so the grid is rebound each time.
    ''' </summary>
    Private tbl_MstBranchprop As DataTable = clsDataset.CreateTblMstBranchprop
    ''' <summary>
    ''' Source of the parent combo, refilled before a new record or an open so the combo can match
    ''' the bound parent value.
    ''' </summary>
    Private tbl_MstBranch_parent As New DataTable
    ''' <summary>
    ''' Region assignments of the open branch, shown in DgvMstBranchRegion and replaced on each
    ''' open.
    ''' </summary>
    Private tbl_MstBranchregion As DataTable = clsDataset.CreateTblMstBranchRegion

#Region "Form Event"
    ''' <summary>
    ''' Toggles the search panel, keeps the button's check state and FILTER_QUERY_MODE in step with
    ''' it, then defers to the base handler.
    ''' </summary>
    Public Overrides Function btnQuery_Click() As Boolean
        PnlDfSearch.Visible = Not PnlDfSearch.Visible()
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
    ''' From the list tab, changing the tab first runs the tab events, which open the current row or
    ''' start a new one; uiMstBranch_NewData below then gives a blank record either way.
    ''' </summary>
    Public Overrides Function btnNew_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        If ftabMain.SelectedIndex = 0 Then
            ftabMain.SelectedIndex = 1
        Else
            Dim Message As String = "Data has been changed. " + vbCrLf + "Save data changes ?"
            Dim Result As Boolean = uiMstBranch_ConfirmSaveBeforeMove(Message)
            ' Cancel or a failed save jumps past the new-record code, so the record being edited
            ' stays on screen.
            If Result = False Then GoTo New_Exit
        End If
        uiMstBranch_NewData()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNew_Click()

' Reached only when the save prompt blocks; the function ends with its default False and the base
' handler is not called.
New_Exit:
        Me.Cursor = Cursors.Arrow
    End Function

    ''' <summary>
    ''' Reloads the list from the service and then defers to the base handler.
    ''' </summary>
    Public Overrides Function btnLoad_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstBranch_Retrieve()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLoad_Click()
    End Function

    Public Overrides Function btnSave_Click() As Boolean
        ' A True result from uiMstBranch_FormError stops the save before any data is sent, and the
        ' base save handler is skipped.
        If uiMstBranch_FormError() = True Then
            Return True
        End If
        Me.Cursor = Cursors.WaitCursor
        uiMstBranch_Save()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnSave_Click()
    End Function

    Public Overrides Function btnPrint_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstBranch_Print()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrint_Click()
    End Function

    Public Overrides Function btnDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstBranch_Delete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnDel_Click()
    End Function

    ''' <summary>
    ''' Adds a property line through uiMstBranch_RowDetilAdd, which acts only when the properties
    ''' tab is selected.
    ''' </summary>
    Public Overrides Function btnRowAdd_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstBranch_RowDetilAdd()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    ''' <summary>
    ''' Removes the current property line from the grid, which deletes its bound row so the next
    ''' save sends the deletion.
    ''' </summary>
    Public Overrides Function btnRowDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstBranch_RowDetilDelete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    ''' <summary>
    ''' Each navigation handler shows a wait cursor around its routine, which may prompt to save
    ''' before it moves.
    ''' </summary>
    Public Overrides Function btnFirst_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstBranch_First()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnPrev_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstBranch_Prev()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrev_Click()
    End Function

    Public Overrides Function btnNext_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstBranch_Next()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNext_Click()
    End Function

    Public Overrides Function btnLast_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstBranch_Last()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLast_Click()
    End Function
#End Region

#Region "Init Layout"
    ''' <summary>
    ''' Builds the read-only list columns; CellFormatting and uiMstBranch_DeleteRow look them up by
    ''' name, so renaming "branch_id", "branch_isgroup", "branch_isdisabled" or "branch_path" breaks
    ''' those routines.
    ''' </summary>
    Private Function FormatDgvMstBranch(ByRef objDgv As DataGridView) As Boolean

        'Tambahkan kolom
        objDgv.Columns.Clear()
        With objDgv.Columns
            .AddRange(New DataGridViewColumn() _
                         {CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "branch_id", "ID", "branch_id", 60), _
                          CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "branch_name", "Name", "branch_name", 150), _
                          CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "branch_address", "Address", "branch_address", 100), _
                          CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "branch_city", "City", "branch_city", 50), _
                          CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "branch_telp", "Telp", "branch_telp", 50), _
                          CreateDataGridViewColumn(New DataGridViewCheckBoxColumn(), "branch_isdisabled", "Dis", "branch_isdisabled", 30), _
                          CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "branch_type", "Type", "branch_type", 40), _
                          CreateDataGridViewColumn(New DataGridViewCheckBoxColumn(), "branch_isgroup", "Gro", "branch_isgroup", 30), _
                          CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "branch_parent", "Parent", "branch_parent", 50), _
                          CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "branch_path", "Path", "branch_path", 50), _
                          CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "branch_extid", "Ext ID", "branch_extid", 60)})
        End With

        'Properti Cosmetic
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False
        ' With automatic columns off, binding tbl_MstBranch adds no grid columns for fields not
        ' listed here, such as rowid or the create and modify fields.
        objDgv.AutoGenerateColumns = False
        objDgv.ReadOnly = True
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        'Non Visible Column
        objDgv.Columns("branch_path").Visible = False

    End Function

    ''' <summary>
    ''' Builds the editable property grid; only the line column is locked, because its values come
    ''' from the auto-increment set in uiMstBranch_NewData.
    ''' </summary>
    Private Function FormatDgvMstBranchprop(ByRef objDgv As DataGridView) As Boolean

        'Tambahkan kolom
        objDgv.Columns.Clear()
        With objDgv.Columns
            .AddRange(New DataGridViewColumn() _
                         {CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "branch_id", "branch_id", "branch_id", 100), _
                          CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "branchprop_line", "Line", "branchprop_line", 30), _
                          CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "branchprop_number", "Number", "branchprop_number", 50), _
                          CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "branchprop_name", "Name", "branchprop_name", 150), _
                          CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "branchprop_value", "Value", "branchprop_value", 100), _
                          CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "branchprop_descr", "Description", "branchprop_descr", 250)})
        End With


        With objDgv.Columns("branchprop_line")
            .ReadOnly = True
            .DefaultCellStyle.BackColor = Color.Gainsboro
        End With

        'Properti Cosmetic
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AutoGenerateColumns = False

        'Non Visible Column
        objDgv.Columns("branch_id").Visible = False

    End Function

    ''' <summary>
    ''' Builds the region grid; the "selected" check column also drives row colouring in
    ''' DgvMstBranchRegion_CellFormatting.
    ''' </summary>
    Private Function FormatDgvMstBranchRegion(ByRef objDgv As DataGridView) As Boolean

        'Tambahkan kolom
        objDgv.Columns.Clear()
        With objDgv.Columns
            .AddRange(New DataGridViewColumn() _
                         {CreateDataGridViewColumn(New DataGridViewCheckBoxColumn(), "selected", "Sel", "selected", 30), _
                          CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "region_name", "Region", "region_name", 100), _
                          CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "branch_id", "Branch ID", "branch_id", 100), _
                          CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "regionbranch_codes", "Codes", "regionbranch_codes", 100), _
                          CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "regionbranch_codesal", "Codesal", "regionbranch_codesal", 100), _
                          CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "regionbranch_codeh", "Codesal", "regionbranch_codeh", 100), _
                          CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "regionbranch_codeh", "Codeh", "regionbranch_codeh", 100), _
                          CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "regionbranch_codel", "Codel", "regionbranch_codel", 100), _
                          CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "regionbranch_pic", "Pic", "regionbranch_pic", 100), _
                          CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "regionbranch_telp", "Telp", "regionbranch_telp", 100), _
                          CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "regionbranch_modem", "Modem", "regionbranch_modem", 100), _
                          CreateDataGridViewColumn(New DataGridViewCheckBoxColumn(), "regionbranch_isdisabled", "Dis", "regionbranch_isdisabled", 30), _
                          CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "rowid", "Row ID", "rowid", 100)})
        End With

        'Properti Cosmetic
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AutoGenerateColumns = False
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        'Non Visible Column
        objDgv.Columns("branch_id").Visible = False
        objDgv.Columns("rowid").Visible = False

    End Function

    ''' <summary>
    ''' Anchors the tab controls and detail grids on all four sides so they stretch with the
    ''' control, then lays out the list tab and formats the three grids.
    ''' </summary>
    Private Function InitLayoutUI() As Boolean


        'ATUR ANCHOR
        ftabMain.Anchor = AnchorStyles.Bottom
        ' AnchorStyles values are separate flag bits, so adding each side once gives the same
        ' result as a bitwise Or.
        ftabMain.Anchor += AnchorStyles.Top
        ftabMain.Anchor += AnchorStyles.Right
        ftabMain.Anchor += AnchorStyles.Left

        ftabDataDetil.Anchor = AnchorStyles.Bottom
        ftabDataDetil.Anchor += AnchorStyles.Top
        ftabDataDetil.Anchor += AnchorStyles.Right
        ftabDataDetil.Anchor += AnchorStyles.Left

        DgvMstBranchRegion.Anchor = AnchorStyles.Bottom
        DgvMstBranchRegion.Anchor += AnchorStyles.Top
        DgvMstBranchRegion.Anchor += AnchorStyles.Right
        DgvMstBranchRegion.Anchor += AnchorStyles.Left

        DgvMstBranchprop.Anchor = AnchorStyles.Bottom
        DgvMstBranchprop.Anchor += AnchorStyles.Top
        DgvMstBranchprop.Anchor += AnchorStyles.Right
        DgvMstBranchprop.Anchor += AnchorStyles.Left

        'WARNA BACKGROUND
        ftabMain.TabPages(1).BackColor = Color.Gainsboro

        'mengatur layout
        PnlDfSearch.Dock = DockStyle.Top
        ' The search panel starts hidden until btnQuery_Click toggles it.
        PnlDfSearch.Visible = False
        PnlDfMain.Dock = DockStyle.Fill
        DgvMstBranch.Dock = DockStyle.Fill
        FormatDgvMstBranch(DgvMstBranch)
        FormatDgvMstBranchprop(DgvMstBranchprop)
        FormatDgvMstBranchRegion(DgvMstBranchRegion)
        ' The row buttons are made visible here, but they are enabled only while the edit tab is
        ' selected.
        tbtnRowAdd.Visible = True
        tbtnRowDel.Visible = True
        ToolStripSeparator4.Visible = True

    End Function
#End Region

#Region "Binding Data"

    ''' <summary>
    ''' Must run before tbl_MstBranch_Temp is replaced, because each binding keeps the table object
    ''' it was created with; adding a second binding to the same control property without clearing
    ''' first throws in WinForms.
    ''' </summary>
    Private Function BindingStop() As Boolean
        obj_Branch_id.DataBindings.Clear()
        obj_Branch_name.DataBindings.Clear()
        obj_Branch_address.DataBindings.Clear()
        obj_Branch_city.DataBindings.Clear()
        obj_Branch_telp.DataBindings.Clear()
        obj_Branch_isdisabled.DataBindings.Clear()
        obj_Branch_type.DataBindings.Clear()
        obj_Branch_isgroup.DataBindings.Clear()
        obj_Branch_parent.DataBindings.Clear()
        obj_Branch_path.DataBindings.Clear()
        obj_Branch_createby.DataBindings.Clear()
        obj_Branch_createdate.DataBindings.Clear()
        obj_Branch_modifyby.DataBindings.Clear()
        obj_Branch_modifydate.DataBindings.Clear()
        obj_Branch_extid.DataBindings.Clear()
        obj_Rowid.DataBindings.Clear()
        Return True
    End Function

    ''' <summary>
    ''' Binds every edit control to whatever table tbl_MstBranch_Temp currently refers to, so it is
    ''' called after each replacement of that field.
    ''' </summary>
    Private Function BindingStart() As Boolean
        obj_Branch_id.DataBindings.Add(New Binding("Text", tbl_MstBranch_Temp, "branch_id"))
        obj_Branch_name.DataBindings.Add(New Binding("Text", tbl_MstBranch_Temp, "branch_name"))
        obj_Branch_address.DataBindings.Add(New Binding("Text", tbl_MstBranch_Temp, "branch_address"))
        obj_Branch_city.DataBindings.Add(New Binding("Text", tbl_MstBranch_Temp, "branch_city"))
        obj_Branch_telp.DataBindings.Add(New Binding("Text", tbl_MstBranch_Temp, "branch_telp"))
        obj_Branch_isdisabled.DataBindings.Add(New Binding("Checked", tbl_MstBranch_Temp, "branch_isdisabled"))
        obj_Branch_type.DataBindings.Add(New Binding("Text", tbl_MstBranch_Temp, "branch_type"))
        obj_Branch_isgroup.DataBindings.Add(New Binding("Checked", tbl_MstBranch_Temp, "branch_isgroup"))
        ' Bound through SelectedValue, so the column stores the combo's value member rather than
        ' the displayed text.
        obj_Branch_parent.DataBindings.Add(New Binding("SelectedValue", tbl_MstBranch_Temp, "branch_parent"))
        obj_Branch_path.DataBindings.Add(New Binding("Text", tbl_MstBranch_Temp, "branch_path"))
        obj_Branch_createby.DataBindings.Add(New Binding("Text", tbl_MstBranch_Temp, "branch_createby"))
        obj_Branch_createdate.DataBindings.Add(New Binding("Text", tbl_MstBranch_Temp, "branch_createdate"))
        obj_Branch_modifyby.DataBindings.Add(New Binding("Text", tbl_MstBranch_Temp, "branch_modifyby"))
        obj_Branch_modifydate.DataBindings.Add(New Binding("Text", tbl_MstBranch_Temp, "branch_modifydate"))
        obj_Branch_extid.DataBindings.Add(New Binding("Text", tbl_MstBranch_Temp, "branch_extid"))
        obj_Rowid.DataBindings.Add(New Binding("Text", tbl_MstBranch_Temp, "rowid"))
        Return True
    End Function

#End Region

#Region "Custom (Private) Function"

    ''' <summary>
    ''' Starts a blank record: the parent combo is refilled, the master and property tables are
    ''' emptied, and a fresh row is added through the binding context so the controls show it.
    ''' </summary>
    Private Function uiMstBranch_NewData() As Boolean
        Dim FunctionResult As Object = New Object
        RaiseEvent FormBeforeNew(FunctionResult)

        tbl_MstBranch_Temp.Clear()
        tbl_MstBranchprop.Clear()

        ' A new table object replaces the one cleared above, so the grid must be rebound to it.
        tbl_MstBranchprop = clsDataset.CreateTblMstBranchprop
        ' New lines get branch_id 0 until a save writes the real id into them.
        tbl_MstBranchprop.Columns("branch_id").DefaultValue = 0
        tbl_MstBranchprop.Columns("branchprop_line").DefaultValue = DBNull.Value
        tbl_MstBranchprop.Columns("branchprop_line").AutoIncrement = True
        ' With seed 10 and step 10, lines added on a new record are numbered 10, 20, 30 and so on.
        tbl_MstBranchprop.Columns("branchprop_line").AutoIncrementSeed = 10
        tbl_MstBranchprop.Columns("branchprop_line").AutoIncrementStep = 10
        DgvMstBranchprop.DataSource = tbl_MstBranchprop

        Me.BindingContext(tbl_MstBranch_Temp).EndCurrentEdit()
        Try
            ' AddNew followed by EndCurrentEdit commits the blank row in the Added state, and
            ' uiMstBranch_Save relies on that state to append the record to the list rather than
            ' update an existing row.
            Me.BindingContext(tbl_MstBranch_Temp).AddNew()
            Me.BindingContext(tbl_MstBranch_Temp).EndCurrentEdit()
            Me.BindingContext(tbl_MstBranchprop).EndCurrentEdit()
            ' The snapshots are taken after the blank row exists, so an untouched new record
            ' measures as unchanged and no save prompt appears.
            tbl_MstBranch_Temp_Size = clsUtil.GetDataTableSize(tbl_MstBranch_Temp)
            tbl_MstBranchprop_Size = clsUtil.GetDataTableSize(tbl_MstBranchprop)
        Catch ex As Exception
            ' Only the exception's Source is shown, and the After event is still raised.
            MessageBox.Show(ex.Source)
        End Try

        RaiseEvent FormAfterNew(FunctionResult)
    End Function

    ''' <summary>
    ''' Clears the list first so rows do not pile up across loads, then fills it for the channel
    ''' chosen in the search combo with an empty filter; on error the list stays empty.
    ''' </summary>
    Private Function uiMstBranch_Retrieve() As Boolean
        Dim where_filter As String = ""

        tbl_MstBranch.Clear()

        Try
            DataFill(tbl_MstBranch, "adm03_MstBranch_Select", where_filter, CStr(cboSearchChannel.SelectedValue))
            DgvMstBranch.DataSource = tbl_MstBranch
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Commits pending edits, collects the changed rows of the master, property and region tables
    ''' into one DataSet, sends it to the service, then folds the result back into the local tables
    ''' and the list.
    ''' </summary>
    Private Function uiMstBranch_Save() As Boolean

        Dim DataSet As New DataSet
        Dim xField_PK_Value As Object = New Object
        Dim iRow As Integer = 0

        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeSave(xField_PK_Value)

        ' Ending the grid edit pushes a cell still being typed into the table; without it
        ' GetChanges would miss that value.
        DgvMstBranchprop.EndEdit()
        Me.BindingContext(tbl_MstBranchprop).EndCurrentEdit()
        Dim tbl_MstBranchprop_Changes As DataTable = tbl_MstBranchprop.GetChanges()

        DgvMstBranchRegion.EndEdit()
        Me.BindingContext(tbl_MstBranchregion).EndCurrentEdit()
        Dim tbl_MstBranchRegion_Changes As DataTable = tbl_MstBranchregion.GetChanges()

        ' When only detail rows changed on an existing branch, stamping modifyby marks the master
        ' row Modified so it travels with the save; a new branch already counts as a change.
        If tbl_MstBranchprop_Changes IsNot Nothing Or tbl_MstBranchRegion_Changes IsNot Nothing Then
            'kalo ada changes di DGV , insert modifyby
            If tbl_MstBranch_Temp.Rows(0).RowState <> DataRowState.Added Then
                tbl_MstBranch_Temp.Rows(0).Item("branch_modifyby") = UserName
            End If
        End If
        ' Commits the stamp and any pending control edits before the master changes are collected.
        Me.BindingContext(tbl_MstBranch_Temp).EndCurrentEdit()
        Dim tbl_MstBranch_Changes As DataTable = tbl_MstBranch_Temp.GetChanges()

        Dim FormSaveResult As uiBase.FormSaveResult
        If tbl_MstBranch_Changes IsNot Nothing Or tbl_MstBranchprop_Changes IsNot Nothing Or _
            tbl_MstBranchRegion_Changes IsNot Nothing Then

            Try
                ' The row state is read before AcceptChanges below resets it to Unchanged, because
                ' it decides between appending and updating the list.
                Dim tbl_MstBranch_Temp_RowState As DataRowState = tbl_MstBranch_Temp.Rows(0).RowState
                ' For a new record this is whatever the user typed into the ID box.
                xField_PK_Value = tbl_MstBranch_Temp.Rows(0).Item("branch_id")

                If tbl_MstBranch_Changes IsNot Nothing Then
                    ' Each changes table is renamed so it can be read back by name once the
                    ' service call returns.
                    DataSet.Tables.Add(tbl_MstBranch_Changes)
                    DataSet.Tables(DataSet.Tables.Count - 1).TableName = "tbl_MstBranch_Temp"
                End If

                If tbl_MstBranchprop_Changes IsNot Nothing Then
                    DataSet.Tables.Add(tbl_MstBranchprop_Changes)
                    DataSet.Tables(DataSet.Tables.Count - 1).TableName = "tbl_MstBranchprop"
                End If

                If tbl_MstBranchRegion_Changes IsNot Nothing Then
                    DataSet.Tables.Add(tbl_MstBranchRegion_Changes)
                    DataSet.Tables(DataSet.Tables.Count - 1).TableName = "tbl_MstBranchregion"
                End If

                Dim sts As Boolean = wsDataset.uiMstBranch_Save(xField_PK_Value, DataSet, UserName)
                ' A False reply becomes an exception, so the catch reports SaveError and the local
                ' tables keep their pending changes.
                If sts = False Then Throw New Exception("Cannot Save Data")

                'dan simpan juga field-field parent lewat sini
                If tbl_MstBranch_Temp IsNot Nothing Then
                    tbl_MstBranch_Temp.Clear()
                    ' The edit table is rebuilt from the master changes table held in DataSet, and
                    ' AcceptChanges clears its pending state.
                    tbl_MstBranch_Temp.Merge(DataSet.Tables("tbl_MstBranch_Temp"))
                    tbl_MstBranch_Temp.AcceptChanges()
                End If

                'dan untuk insert detil juga harus match dengan branch_id terbaru
                For iRow = 0 To tbl_MstBranchprop.Rows.Count - 1
                    If tbl_MstBranchprop.Rows(iRow).RowState = DataRowState.Added Then
                        tbl_MstBranchprop.Rows(iRow).Item("branch_id") = xField_PK_Value
                    End If
                Next
                If tbl_MstBranchprop IsNot Nothing Then
                    tbl_MstBranchprop.AcceptChanges()
                End If

                For iRow = 0 To tbl_MstBranchregion.Rows.Count - 1
                    If tbl_MstBranchregion.Rows(iRow).RowState = DataRowState.Added Then
                        tbl_MstBranchregion.Rows(iRow).Item("branch_id") = xField_PK_Value
                    End If
                Next
                If tbl_MstBranchregion IsNot Nothing Then
                    tbl_MstBranchregion.AcceptChanges()
                End If

                ' A new branch is merged into the list; CurrencyManager limits Position to Count -
                ' 1, so with 5 rows the list moves to index 4.
                If tbl_MstBranch_Temp_RowState = DataRowState.Added Then
                    tbl_MstBranch.Merge(tbl_MstBranch_Temp)
                    Me.BindingContext(tbl_MstBranch).Position = Me.BindingContext(tbl_MstBranch).Count

                ElseIf tbl_MstBranch_Temp_RowState = DataRowState.Modified Then

                    ' An edited branch is copied over the list row at the list's current binding
                    ' position, so that position must still point to the row that was opened.
                    Dim iCurrRecord As Integer
                    iCurrRecord = Me.BindingContext(tbl_MstBranch).Position
                    clsUtil.UpdateDataRow(tbl_MstBranch, iCurrRecord, tbl_MstBranch_Temp.Rows(0))

                End If

                FormSaveResult = uiBase.FormSaveResult.SaveSuccess
                MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Catch ex As Exception
                FormSaveResult = uiBase.FormSaveResult.SaveError
                MessageBox.Show("Data Cannot Be Saved" + vbCrLf + ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally

            End Try

        Else
            FormSaveResult = uiBase.FormSaveResult.Nochanges
            MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

        ' Raised after each of the three outcomes, so the ID box is locked even when the save
        ' fails.
        RaiseEvent FormAfterSave(xField_PK_Value, FormSaveResult)
        Me.Cursor = Cursors.Arrow

    End Function

    Private Function uiMstBranch_Print() As Boolean
    End Function

    ''' <summary>
    ''' Asks for confirmation only when a list row is current, deletes that row through
    ''' uiMstBranch_DeleteRow, and raises the delete events around it with an empty id.
    ''' </summary>
    Private Function uiMstBranch_Delete() As Boolean

        Dim sResult As String = ""
        Dim xField_PK_Value As Object = New Object
        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeDelete(xField_PK_Value)

        Me.Cursor = Cursors.WaitCursor
        If DgvMstBranch.CurrentRow IsNot Nothing Then
            sResult = MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If sResult = DialogResult.Yes Then
                uiMstBranch_DeleteRow(DgvMstBranch.CurrentRow.Index)
            End If
        End If
        RaiseEvent FormAfterDelete(xField_PK_Value)
        Me.Cursor = Cursors.Arrow
    End Function

    ''' <summary>
    ''' Deletes the branch through the service first; if that call throws, the local row is left in
    ''' place and the error is shown.
    ''' </summary>
    Private Function uiMstBranch_DeleteRow(ByVal rowIndex As Integer) As Boolean

        Dim Branch_codex As String = DgvMstBranch.Rows(rowIndex).Cells("branch_id").Value
        Try
            wsDataset.uiMstBranch_DeleteRow(Branch_codex)
            ' The grid row index doubles as the index into tbl_MstBranch's view, which the grid
            ' shows in its own order, so a sorted grid removes the right row.
            If DgvMstBranch.Rows.Count > 1 Then
                If rowIndex = 0 Then
                    ' For the first row, the row below is opened before removal, because after
                    ' the removal that row moves up to index 0.
                    Dim iCurrRow As Integer = rowIndex + 1 : uiMstBranch_OpenRow(iCurrRow)
                    tbl_MstBranch.Rows.Remove(tbl_MstBranch.DefaultView(rowIndex).Row)

                ElseIf rowIndex = DgvMstBranch.Rows.Count - 1 Then
                    Dim iCurrRow As Integer = rowIndex - 1 : uiMstBranch_OpenRow(iCurrRow)
                    tbl_MstBranch.Rows.Remove(tbl_MstBranch.DefaultView(rowIndex).Row)

                Else
                    tbl_MstBranch.Rows.Remove(tbl_MstBranch.DefaultView(rowIndex).Row)
                    uiMstBranch_OpenRow(rowIndex)
                End If
            Else
                'jika baris terakhir
                tbl_MstBranch_Temp.Clear()
                tbl_MstBranch.Rows.Remove(tbl_MstBranch.DefaultView(rowIndex).Row)
            End If

        Catch OleEx As OleDb.OleDbException
            MessageBox.Show(OleEx.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally

        End Try

    End Function

#Region " Open "
    ''' <summary>
    ''' Loads one branch by its grid row index, reading the id from the list cell. The master is
    ''' loaded before the property and region tables, and a failure skips the later loads and shows
    ''' the message, but FormAfterOpenRow is still raised.
    ''' </summary>
    Private Function uiMstBranch_OpenRow(ByVal rowIndex As Integer) As Boolean
        Dim xField_PK_Value As String = DgvMstBranch.Rows(rowIndex).Cells("branch_id").Value
        Me.Cursor = Cursors.WaitCursor

        ' The handler refills the parent combo before the master binding starts, so SelectedValue
        ' can match the stored parent.
        RaiseEvent FormBeforeOpenRow(xField_PK_Value)
        Try
            uiMstBranch_OpenRowMaster(_CHANNEL, xField_PK_Value)
            uiMstBranch_OpenRowDetil(_CHANNEL, xField_PK_Value)
            uiMstBranch_OpenRowBranchRegion(xField_PK_Value)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "MstBranch: uiMstBranch_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally

        End Try

        RaiseEvent FormAfterOpenRow(xField_PK_Value)
        Me.Cursor = Cursors.Arrow
        Return True
    End Function

    ''' <summary>
    ''' Replaces tbl_MstBranch_Temp with the row returned by the service and rebinds the controls;
    ''' on failure the previous record is restored and rebound before the error is rethrown to
    ''' uiMstBranch_OpenRow.
    ''' </summary>
    Private Function uiMstBranch_OpenRowMaster(ByVal channel_id As String, ByVal branch_id As String) As Boolean

        Dim dsInfo As New DataSet
        ' Taken before the clear so a failed load can put the previous record back.
        Dim tbl_MstBranch_Temp_Restore As DataTable = tbl_MstBranch_Temp.Copy
        ' Cleared first so the copy sent to the service carries the schema with no rows.
        tbl_MstBranch_Temp.Clear()
        Try
            BindingStop()
            ' A copy of the table goes into dsInfo under the name datatable, which is the name read
            ' back after the call (the table itself belongs to the DataSet of the previous open).
            dsInfo.Tables.Add(tbl_MstBranch_Temp.Copy)
            dsInfo.Tables(0).TableName = "datatable"
            wsDataset.uiMstBranch_OpenRowMaster(dsInfo, _CHANNEL, branch_id)
            ' The field now refers to the table inside dsInfo, which is why BindingStop had to run
            ' first.
            tbl_MstBranch_Temp = dsInfo.Tables("datatable")
            BindingStart()
        Catch ex As Exception
            BindingStop()
            tbl_MstBranch_Temp = tbl_MstBranch_Temp_Restore
            BindingStart()
            Throw New Exception("MstBranch: uiMstBranch_OpenRowMaster()" + vbCrLf + ex.Message)
        Finally

        End Try
    End Function

    ''' <summary>
    ''' Replaces the property table with the one the service puts into dsInfo under the name
    ''' tbl_MstBranchprop and rebinds the grid; errors are rethrown with this routine's name.
    ''' </summary>
    Private Function uiMstBranch_OpenRowDetil(ByVal channel_id As String, ByVal branch_id As String) As Boolean
        Dim dsInfo As New DataSet
        tbl_MstBranchprop.Clear()
        Try
            wsDataset.uiMstBranch_OpenRowDetil(dsInfo, _CHANNEL, branch_id)
            tbl_MstBranchprop = dsInfo.Tables("tbl_MstBranchprop")
            DgvMstBranchprop.DataSource = tbl_MstBranchprop
        Catch ex As Exception
            Throw New Exception("MstBranch: uiMstBranch_OpenRowDetil()" + vbCrLf + ex.Message)
        Finally

        End Try
    End Function

    ''' <summary>
    ''' Same as the property load, but looked up by branch id alone, without the channel.
    ''' </summary>
    Private Function uiMstBranch_OpenRowBranchRegion(ByVal branch_id As String) As Boolean
        Dim dsInfo As New DataSet
        tbl_MstBranchregion.Clear()
        Try
            wsDataset.uiMstBranch_OpenRowBranchRegion(dsInfo, branch_id)
            tbl_MstBranchregion = dsInfo.Tables("tbl_MstBranchregion")
            DgvMstBranchRegion.DataSource = tbl_MstBranchregion
        Catch ex As Exception
            Throw New Exception("MstBranch: uiMstBranch_OpenRowBranchRegion()" + vbCrLf + ex.Message)
        Finally

        End Try
    End Function

#End Region

    ''' <summary>
    ''' Adds a row through the property table's binding context, so it appears in the bound grid;
    ''' other detail tabs are ignored.
    ''' </summary>
    Private Function uiMstBranch_RowDetilAdd() As Boolean
        Dim sSelectedTab As String = ftabDataDetil.SelectedTab.Name
        Select Case sSelectedTab
            Case "ftabDataDetil_Properties"
                Me.BindingContext(tbl_MstBranchprop).AddNew()
        End Select
    End Function

    Private Function uiMstBranch_RowDetilDelete() As Boolean

        Try
            ' SelectedCells(0) throws when no cell is selected, and that case ends the routine
            ' without deleting anything.
            Dim sel As DataGridViewCell = DgvMstBranchprop.SelectedCells(0)
        Catch ex As Exception
            Exit Function
        End Try

        If DgvMstBranchprop.CurrentRow Is Nothing Then Exit Function
        If DgvMstBranchprop.CurrentRow.IsNewRow Then Exit Function
        ' Removing a bound grid row deletes its DataRow: a loaded row becomes Deleted and is sent
        ' on the next save, while a row added in this session simply goes away.
        DgvMstBranchprop.Rows.Remove(DgvMstBranchprop.CurrentRow)

    End Function

#Region "Navigasi"
    ''' <summary>
    ''' On the edit tab, unless DATA_ISLOCKED is set, pending edits are offered for saving first and
    ''' Cancel or a failed save stops the move; on the list tab the move happens at once.
    ''' </summary>
    Private Function uiMstBranch_First() As Boolean
        Dim Message As String = "Data has been changed. " + vbCrLf + "Save data changes before move to first record ?"
        Dim iSelectedTab As Integer = ftabMain.SelectedIndex
        If DgvMstBranch.Rows.Count > 0 Then
            Dim OkToGo As Boolean
            If iSelectedTab = 1 Then
                If DATA_ISLOCKED Then
                    OkToGo = True
                Else
                    OkToGo = uiMstBranch_ConfirmSaveBeforeMove(Message)
                End If
            Else
                OkToGo = True
            End If
            If OkToGo Then
                ' Column 1 is used because it holds the name column; setting CurrentCell moves the
                ' grid's current row.
                DgvMstBranch.CurrentCell = DgvMstBranch(1, 0)
                uiMstBranch_RefreshPosition()
            End If
        End If


    End Function

    ''' <summary>
    ''' Does nothing when already on the first row.
    ''' </summary>
    Private Function uiMstBranch_Prev() As Boolean
        Dim Message As String = "Data has been changed. " + vbCrLf + "Save data changes before move to previous record ?"
        Dim iSelectedTab As Integer = ftabMain.SelectedIndex
        If DgvMstBranch.Rows.Count > 0 Then
            Dim OkToGo As Boolean
            If iSelectedTab = 1 Then
                If DATA_ISLOCKED Then
                    OkToGo = True
                Else
                    OkToGo = uiMstBranch_ConfirmSaveBeforeMove(Message)
                End If
            Else
                OkToGo = True
            End If
            If OkToGo Then
                If DgvMstBranch.CurrentCell.RowIndex > 0 Then
                    DgvMstBranch.CurrentCell = DgvMstBranch(1, DgvMstBranch.CurrentCell.RowIndex - 1)
                    uiMstBranch_RefreshPosition()
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Does nothing when already on the last row.
    ''' </summary>
    Private Function uiMstBranch_Next() As Boolean
        Dim Message As String = "Data has been changed. " + vbCrLf + "Save data changes before move to next record ?"
        Dim iSelectedTab As Integer = ftabMain.SelectedIndex
        If DgvMstBranch.Rows.Count > 0 Then
            Dim OkToGo As Boolean
            If iSelectedTab = 1 Then
                If DATA_ISLOCKED Then
                    OkToGo = True
                Else
                    OkToGo = uiMstBranch_ConfirmSaveBeforeMove(Message)
                End If
            Else
                OkToGo = True
            End If
            If OkToGo Then
                If DgvMstBranch.CurrentCell.RowIndex < DgvMstBranch.Rows.Count - 1 Then
                    DgvMstBranch.CurrentCell = DgvMstBranch(1, DgvMstBranch.CurrentCell.RowIndex + 1)
                    uiMstBranch_RefreshPosition()
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Jumps to index Rows.Count - 1 after the same save check.
    ''' </summary>
    Private Function uiMstBranch_Last() As Boolean
        Dim Message As String = "Data has been changed. " + vbCrLf + "Save data changes before move to next record ?"
        Dim iSelectedTab As Integer = ftabMain.SelectedIndex
        If DgvMstBranch.Rows.Count > 0 Then
            Dim OkToGo As Boolean
            If iSelectedTab = 1 Then
                If DATA_ISLOCKED Then
                    OkToGo = True
                Else
                    OkToGo = uiMstBranch_ConfirmSaveBeforeMove(Message)
                End If
            Else
                OkToGo = True
            End If
            If OkToGo Then
                DgvMstBranch.CurrentCell = DgvMstBranch(1, DgvMstBranch.Rows.Count - 1)
                uiMstBranch_RefreshPosition()
            End If
        End If
    End Function

    ''' <summary>
    ''' Reloads the edit tab only when it is showing; on the list tab, moving the grid selection is
    ''' enough.
    ''' </summary>
    Private Function uiMstBranch_RefreshPosition() As Boolean
        Dim iSelectedTab As Integer = ftabMain.SelectedIndex
        If iSelectedTab = 1 Then
            uiMstBranch_OpenRow(DgvMstBranch.CurrentRow.Index)
        End If
    End Function

#End Region

    ''' <summary>
    ''' Returns True when the caller may move on. A Yes answer saves the same way as
    ''' uiMstBranch_Save, but without stamping modifyby; No moves on and leaves the edits in the
    ''' tables until the next open replaces them; Cancel or a failed save blocks the move.
    ''' </summary>
    Private Function uiMstBranch_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean
        Dim DataSet As New DataSet
        Dim iRow As Integer = 0
        Dim xField_PK_Value As Object = New Object
        Dim Status_Before_Move As Boolean = True
        Dim bChanges As Boolean = False
        Dim tbl_MstBranch_Temp_RowState As DataRowState

        Me.BindingContext(tbl_MstBranch_Temp).EndCurrentEdit()
        Me.BindingContext(tbl_MstBranchprop).EndCurrentEdit()
        Me.BindingContext(tbl_MstBranchregion).EndCurrentEdit()

        ' When all three tables measure the same as the snapshot sizes and no row is modified, the
        ' move goes ahead at once, with no prompt. The master and property snapshots are taken in
        ' uiMstBranch_NewData.
        If clsUtil.GetDataTableSize(tbl_MstBranch_Temp) = tbl_MstBranch_Temp_Size And tbl_MstBranch_Temp.GetChanges(DataRowState.Modified) Is Nothing And _
            clsUtil.GetDataTableSize(tbl_MstBranchprop) = tbl_MstBranchprop_Size And tbl_MstBranchprop.GetChanges(DataRowState.Modified) Is Nothing And _
            clsUtil.GetDataTableSize(tbl_MstBranchregion) = tbl_MstBranchregion_Size And tbl_MstBranchregion.GetChanges(DataRowState.Modified) Is Nothing Then
            bChanges = False
            Return True
        Else
            bChanges = True
        End If

        ' By this point a change was found by size or by Modified rows, but the prompt is shown
        ' only if GetChanges still finds pending rows below.
        If DgvMstBranch.CurrentCell IsNot Nothing Or bChanges Then
            Me.BindingContext(tbl_MstBranch_Temp).EndCurrentEdit()

            Dim tbl_MstBranch_Changes As DataTable = tbl_MstBranch_Temp.GetChanges()

            DgvMstBranchprop.EndEdit()
            Me.BindingContext(tbl_MstBranchprop).EndCurrentEdit()
            Dim tbl_MstBranchprop_changes As DataTable = tbl_MstBranchprop.GetChanges()

            DgvMstBranchRegion.EndEdit()
            Me.BindingContext(tbl_MstBranchregion).EndCurrentEdit()
            Dim tbl_MstBranchRegion_Changes As DataTable = tbl_MstBranchregion.GetChanges()

            ' Sizes can differ while no rows are pending, for example after AcceptChanges; then
            ' the move goes ahead without a prompt.
            If tbl_MstBranch_Changes IsNot Nothing Or tbl_MstBranchprop_changes IsNot Nothing _
                    Or tbl_MstBranchRegion_Changes IsNot Nothing Then

                Dim Response As New DialogResult

                Response = MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

                Select Case Response
                    Case DialogResult.Yes
                        RaiseEvent FormBeforeSave(xField_PK_Value)
                        Dim FormSaveResult As uiBase.FormSaveResult
                        Try
                            tbl_MstBranch_Temp_RowState = tbl_MstBranch_Temp.Rows(0).RowState
                            xField_PK_Value = tbl_MstBranch_Temp.Rows(0).Item("branch_id")
                            'masukkan perubahan di temp_table (yang diubah) ke dataset 
                            If tbl_MstBranch_Changes IsNot Nothing Then
                                DataSet.Tables.Add(tbl_MstBranch_Changes)
                                DataSet.Tables(DataSet.Tables.Count - 1).TableName = "tbl_MstBranch_Temp"
                            End If
                            If tbl_MstBranchprop_changes IsNot Nothing Then
                                DataSet.Tables.Add(tbl_MstBranchprop_changes)
                                DataSet.Tables(DataSet.Tables.Count - 1).TableName = "tbl_MstBranchprop"
                            End If
                            If tbl_MstBranchRegion_Changes IsNot Nothing Then
                                DataSet.Tables.Add(tbl_MstBranchRegion_Changes)
                                DataSet.Tables(DataSet.Tables.Count - 1).TableName = "tbl_MstBranchregion"
                            End If
                            'simpan dataset 
                            Dim bSave As Boolean = wsDataset.uiMstBranch_Save(xField_PK_Value, DataSet, UserName)
                            If bSave = False Then Throw New Exception("Cannot Save Data")
                            'terima balikan row dari dataset hasil simpan - acceptchanges
                            If tbl_MstBranch_Temp IsNot Nothing AndAlso tbl_MstBranch_Changes IsNot Nothing Then
                                tbl_MstBranch_Temp.Clear()
                                tbl_MstBranch_Temp.Merge(DataSet.Tables("tbl_MstBranch_Temp"))
                                tbl_MstBranch_Temp.AcceptChanges()
                            End If
                            For iRow = 0 To tbl_MstBranchprop.Rows.Count - 1
                                If tbl_MstBranchprop.Rows(iRow).RowState = DataRowState.Added Then
                                    tbl_MstBranchprop.Rows(iRow).Item("branch_id") = xField_PK_Value
                                End If
                            Next
                            If tbl_MstBranchprop IsNot Nothing Then
                                tbl_MstBranchprop.AcceptChanges()
                            End If
                            For iRow = 0 To tbl_MstBranchregion.Rows.Count - 1
                                If tbl_MstBranchregion.Rows(iRow).RowState = DataRowState.Added Then
                                    tbl_MstBranchregion.Rows(iRow).Item("branch_id") = xField_PK_Value
                                End If
                            Next
                            If tbl_MstBranchregion IsNot Nothing Then
                                tbl_MstBranchregion.AcceptChanges()
                            End If
                            'TAMBAHKAN DI DATASET LISTING
                            If tbl_MstBranch_Temp_RowState = DataRowState.Added Then
                                tbl_MstBranch.Merge(tbl_MstBranch_Temp)
                                Me.BindingContext(tbl_MstBranch).Position = Me.BindingContext(tbl_MstBranch).Count
                            ElseIf tbl_MstBranch_Temp_RowState = DataRowState.Modified Then
                                Dim iCurrRecord As Integer
                                iCurrRecord = Me.BindingContext(tbl_MstBranch).Position
                                clsUtil.UpdateDataRow(tbl_MstBranch, iCurrRecord, tbl_MstBranch_Temp.Rows(0))
                            End If
                            FormSaveResult = uiBase.FormSaveResult.SaveSuccess
                            MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Status_Before_Move = True

                        Catch ex As Exception
                            FormSaveResult = uiBase.FormSaveResult.SaveError
                            MessageBox.Show("Data Cannot Be Saved" + vbCrLf + ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Status_Before_Move = False
                        Finally

                        End Try

                        ' Raised only on the Yes path, after either outcome of the save.
                        RaiseEvent FormAfterSave(xField_PK_Value, FormSaveResult)

                    Case DialogResult.No
                        Status_Before_Move = True
                    Case DialogResult.Cancel
                        Status_Before_Move = False
                    Case Else

                End Select

            Else
                Status_Before_Move = True
            End If
        End If

FunctionExit:
        Return Status_Before_Move

    End Function

    ''' <summary>
    ''' Returns True to block the save in btnSave_Click; an exception in the checks is shown as a
    ''' warning and counts as an error.
    ''' </summary>
    Private Function uiMstBranch_FormError() As Boolean

        Try

        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return True

        End Try

FunctionExit:
    End Function

#End Region

#Region "Form Event Handler"
    ''' <summary>
    ''' Web service proxy for every load, save and delete here; its Url and optional proxy are set
    ''' in uiMstBranch_Load.
    ''' </summary>
    Friend wsDataset As New WSServices.wsADMORG
    Friend proxyObject As WebProxy
    Private _PROGID As String = ""
    Private _SESSIONID As String = ""
    ''' <summary>
    ''' Replaced from the host parameters when a browser host is present; passed with branch loads
    ''' and saves of the master and properties.
    ''' </summary>
    Private _CHANNEL As String = "MGP"            'MGP: Manage Local Per Cakpem
    Private _CHANNEL_CANBE_CHANGED As Boolean = False      'apakah channel bisa diubah2 di menu search?
    Private _CHANNEL_CANBE_BROWSED As Boolean = False      'apakah channel bisa diubah2 di menu browser

    ''' <summary>
    ''' A new record gets the placeholder id in an editable, coral-coloured box.
    ''' </summary>
    Private Sub uiMstBranch_FormAfterNew(ByVal result As Object) Handles Me.FormAfterNew
        obj_Branch_id.Text = InitID_Manual
        obj_Branch_id.ReadOnly = False
        obj_Branch_id_Changecolor(obj_Branch_id, Color.LightCoral, Color.DarkRed, True)
    End Sub

    ''' <summary>
    ''' An opened branch has a fixed id, so the box is locked and shown green.
    ''' </summary>
    Private Sub uiMstBranch_FormAfterOpenRow(ByRef id As Object) Handles Me.FormAfterOpenRow
        obj_Branch_id.ReadOnly = True
        obj_Branch_id_Changecolor(obj_Branch_id, Color.PaleGreen, Color.DarkGreen, True)
    End Sub

    ''' <summary>
    ''' Locks the id box after any save outcome, since the result argument is not checked.
    ''' </summary>
    Private Sub uiMstBranch_FormAfterSave(ByRef id As Object, ByVal result As uiBase.FormSaveResult) Handles Me.FormAfterSave
        obj_Branch_id.ReadOnly = True
        obj_Branch_id.BackColor = Color.Gainsboro
    End Sub

    ''' <summary>
    ''' For a new record the parent choices are group branches only, unlike an open, which also
    ''' keeps the row whose branch_id is '0'.
    ''' </summary>
    Private Sub uiMstBranch_FormBeforeNew(ByRef result As Object) Handles Me.FormBeforeNew
        obj_Branch_id.ReadOnly = False
        obj_Branch_id.BackColor = Color.White

        DataFillFromCache(tbl_MstBranch_parent, "adm03_MstBranch_SelectComboDefault", "branch_isgroup=1")
        ComboLink(obj_Branch_parent, "branch_id", "branch_name", tbl_MstBranch_parent, True)

    End Sub

    Private Sub uiMstBranch_FormBeforeOpenRow(ByRef id As Object) Handles Me.FormBeforeOpenRow
        DataFillFromCache(tbl_MstBranch_parent, "adm03_MstBranch_SelectComboDefault", "branch_id='0' OR branch_isgroup=1")
        ComboLink(obj_Branch_parent, "branch_id", "branch_name", tbl_MstBranch_parent, True)

    End Sub

    ''' <summary>
    ''' Reads session values from the host parameters, points the web service at ServiceUrl with an
    ''' optional proxy, lays out the UI and sets the buttons for the list tab.
    ''' </summary>
    Private Sub uiMstBranch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'getting session info
        Dim colParameters As Collection = New Collection
        If Me.Browser IsNot Nothing Then
            colParameters = GetParameterCollection(Parameter)
            _PROGID = GetValueFromParameter(colParameters, "PROGID")
            _SESSIONID = GetValueFromParameter(colParameters, "SESSIONID")
            _CHANNEL = GetValueFromParameter(colParameters, "CHANNEL")
            _CHANNEL_CANBE_CHANGED = GetBolValueFromParameter(colParameters, "CHANNEL_CANBE_CHANGED")
            _CHANNEL_CANBE_BROWSED = GetBolValueFromParameter(colParameters, "CHANNEL_CANBE_BROWSED")

        End If

        wsDataset.Url = ServiceUrl
        ' The proxy setting "noproxy" leaves the service without an explicit proxy; otherwise
        ' local addresses bypass the configured proxy.
        If proxy <> "noproxy" Then
            proxyObject = New WebProxy(proxyip, CInt(proxyport))

            proxyObject.BypassProxyOnLocal = True
            wsDataset.Proxy = proxyObject
        End If

        'pengaturan dan penyebaran user interface layout
        InitLayoutUI()
        DgvMstBranch.DataSource = tbl_MstBranch

        ' Settings merge and parent combo loading run only as the browser's main control or as a
        ' standalone application.
        If (Me.Browser IsNot Nothing And Me.Name = "MainControl") Or _
            (Me.Browser Is Nothing And Application.ProductName <> "TransBrowser") Then
            'ENABLE BILA DIGUNAKAN DALAM FORM TERSENDIRI
            MergeProgramSetting(_PROGID)


            DataFillFromCache(tbl_MstBranch_parent, "adm03_MstBranch_SelectComboDefault", "")
            ComboLink(obj_Branch_parent, "branch_id", "branch_name", tbl_MstBranch_parent, True)
            ' Filtering the default view limits the combo to group branches plus the row whose
            ' branch_id is '0'.
            tbl_MstBranch_parent.DefaultView.RowFilter = "branch_id='0' OR branch_isgroup=1"

        End If

        ' Stopping first avoids adding a second binding to a control property that is already
        ' bound.
        BindingStop()
        BindingStart()

        ' Starting state matches the list tab: loading and querying allowed, editing buttons off.
        tbtnSave.Enabled = False
        tbtnDel.Enabled = False
        tbtnLoad.Enabled = True
        tbtnRowAdd.Enabled = False
        tbtnRowDel.Enabled = False
        tbtnQuery.Enabled = True

        chkSearchChannel.Enabled = _CHANNEL_CANBE_CHANGED
        cboSearchChannel.Enabled = _CHANNEL_CANBE_BROWSED

    End Sub

    ''' <summary>
    ''' Switching to the edit tab enables the edit buttons and loads the current list row, or starts
    ''' a new record when the list has no current row.
    ''' </summary>
    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged
        Select Case ftabMain.SelectedIndex
            Case 0
                tbtnSave.Enabled = False
                tbtnDel.Enabled = False
                tbtnLoad.Enabled = True
                tbtnQuery.Enabled = True
                tbtnRowAdd.Enabled = False
                tbtnRowDel.Enabled = False
                ftabMain.TabPages(0).BackColor = Color.WhiteSmoke
                ftabMain.TabPages(1).BackColor = Color.Gainsboro

            Case 1
                tbtnSave.Enabled = True
                tbtnDel.Enabled = True
                tbtnLoad.Enabled = False
                tbtnQuery.Enabled = False
                tbtnRowAdd.Enabled = True
                tbtnRowDel.Enabled = True
                ftabMain.TabPages(0).BackColor = Color.Gainsboro
                ftabMain.TabPages(1).BackColor = Color.WhiteSmoke
                If DgvMstBranch.CurrentRow IsNot Nothing Then
                    uiMstBranch_OpenRow(DgvMstBranch.CurrentRow.Index)
                Else
                    uiMstBranch_NewData()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Selecting fires before the switch, so SelectedIndex is still the tab being left; leaving the
    ''' list tab runs the save check, and a False result cancels the switch.
    ''' </summary>
    Private Sub ftabMain_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles ftabMain.Selecting
        Select Case ftabMain.SelectedIndex
            Case 0
                Dim Message As String = "Data has been changed. " + vbCrLf + "Save data changes ?"
                Dim Result As Boolean = uiMstBranch_ConfirmSaveBeforeMove(Message)
                If Result = False Then
                    e.Cancel = True
                End If
            Case 1
        End Select

    End Sub

    ''' <summary>
    ''' Header clicks carry negative indices and are ignored; switching to the edit tab makes
    ''' SelectedIndexChanged load the row.
    ''' </summary>
    Private Sub DgvMstBranch_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstBranch.CellDoubleClick
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then Exit Sub
        If DgvMstBranch.CurrentRow IsNot Nothing Then
            ftabMain.SelectedIndex = 1
        End If
    End Sub

    ''' <summary>
    ''' Colours the whole row light blue when its "selected" cell is true; a value CBool cannot
    ''' convert throws and is ignored, leaving the row's colour unchanged.
    ''' </summary>
    Private Sub DgvMstBranchRegion_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DgvMstBranchRegion.CellFormatting
        Dim grid As DataGridView = CType(sender, DataGridView)
        Dim row As DataGridViewRow = grid.Rows(e.RowIndex)

        Dim IsSelected As Boolean
        Try
            IsSelected = CBool(row.Cells("selected").Value)
            If IsSelected Then
                row.DefaultCellStyle.BackColor = Color.LightBlue
            Else
                row.DefaultCellStyle.BackColor = Color.White
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Draws the list as an outline: group branches get a bold font, the name column is indented by
    ''' level, and row colours come from group status, level and disabled flag.
    ''' </summary>
    Private Sub DgvMstBranch_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DgvMstBranch.CellFormatting
        Dim grid As DataGridView = CType(sender, DataGridView)
        Dim iCurrRow As Integer = e.RowIndex
        Dim iCurrCol As Integer = e.ColumnIndex
        Dim sColumnName As String = grid.Columns(iCurrCol).Name

        Dim bBranch_isgroup As Boolean
        Dim iLevel As Integer
        Dim sPath As String
        Dim iPathLength As Integer

        Dim oCell As DataGridViewCell
        Dim oRow As DataGridViewRow

        Dim oFont As Font

        'Outline Number
        Const OUTLINE_WIDTH As Integer = 15

        oFont = New Font("Microsoft Sans Serif", 8, FontStyle.Regular)

        ' The group flag is read for every formatted cell, because both the id and the name
        ' columns use the chosen font.
        bBranch_isgroup = CBool(grid.Item("branch_isgroup", iCurrRow).Value)

        If bBranch_isgroup Then
            oFont = New Font("Microsoft Sans Serif", 8, FontStyle.Bold)
        End If

        If sColumnName = "branch_name" Then

            'Dapatkan dulu nilai outline pada kolom branch_path
            oCell = grid.Item("branch_name", iCurrRow)
            sPath = clsUtil.IsDbNull(grid.Item("branch_path", iCurrRow).Value, 0)

            iPathLength = sPath.Length
            ' The level is the path length divided by the ID box's MaxLength, rounded to an
            ' Integer; with MaxLength 3, a path of length 9 gives level 3.
            iLevel = (iPathLength / Me.obj_Branch_id.MaxLength)

            'Tambahkan nilai padding berdasarkan level
            'Disini assigns berdasarkan limit level
            Dim padding As Object = 2 + (IIf(iLevel > 0, iLevel - 1, iLevel) * OUTLINE_WIDTH)

            With oCell
                'Set Font Type & Color
                .Style.Font = oFont

                'Set Padding untuk outline level
                .Style.Padding = New Padding(padding, 2, 2, 2)

                'Set Backcolor & Forecolor According Level
                oRow = grid.Rows(iCurrRow)

                ' Non-group rows are peach; group rows get darker salmon the lower their level,
                ' with level 3 and above in light salmon.
                If grid.Item("branch_isgroup", iCurrRow).Value = 0 Then
                    oRow.DefaultCellStyle.BackColor = Color.PeachPuff
                Else
                    Select Case iLevel
                        Case 1 : oRow.DefaultCellStyle.BackColor = Color.DarkSalmon
                        Case 2 : oRow.DefaultCellStyle.BackColor = Color.Salmon
                        Case Else : oRow.DefaultCellStyle.BackColor = Color.LightSalmon
                    End Select
                End If

                ' Disabled branches are drawn in light gray text.
                If grid.Item("branch_isdisabled", iCurrRow).Value = 0 Then
                    oRow.DefaultCellStyle.ForeColor = Color.Black
                Else
                    oRow.DefaultCellStyle.ForeColor = Color.LightGray
                End If

            End With

        End If

        If sColumnName = "branch_id" Then
            oCell = grid.Item("branch_id", iCurrRow)
            oCell.Style.Font = oFont
        End If

    End Sub

    ''' <summary>
    ''' With AutoSetDefault, the given colours are applied directly; otherwise the box turns green
    ''' once its text reaches MaxLength and coral while shorter, so with MaxLength 5 "AB" is coral
    ''' and "ABCDE" green.
    ''' </summary>
    Private Sub obj_Branch_id_Changecolor(ByVal sender As Object, _
                                            ByVal DefaultBackColor As Color, _
                                            ByVal DefaultForeColor As Color, _
                                            Optional ByVal AutoSetDefault As Boolean = False)
        Dim iLength As Integer
        Dim oTextBox As TextBox : oTextBox = CType(sender, TextBox)
        iLength = oTextBox.Text.Length

        If AutoSetDefault Then
            oTextBox.BackColor = DefaultBackColor
            oTextBox.ForeColor = DefaultForeColor
        Else
            If iLength >= oTextBox.MaxLength Then
                oTextBox.BackColor = Color.PaleGreen
                oTextBox.ForeColor = Color.DarkGreen
            Else
                oTextBox.BackColor = Color.LightCoral
                oTextBox.ForeColor = Color.DarkRed
            End If
        End If

    End Sub

    ''' <summary>
    ''' Recolours the id box on each key release by comparing its length with MaxLength, except
    ''' while it still shows the new-record placeholder.
    ''' </summary>
    Private Sub obj_Branch_id_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles obj_Branch_id.KeyUp
        Dim oTextBox As TextBox : oTextBox = CType(sender, TextBox)
        If oTextBox.Text <> InitID_Manual Then
            obj_Branch_id_Changecolor(sender, Color.White, Color.Black)
        End If
    End Sub

#End Region

End Class
