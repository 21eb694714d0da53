''' <summary>
''' Maintains region master records in a two-tab form. Tab 0 lists regions in DgvMstRegion from
''' tbl_MstRegion. Tab 1 edits one region held in tbl_MstRegion_Temp, with its property lines in
''' tbl_MstRegionprop and its branch attachments in tbl_MstRegionbranch. The toolbar overrides from
''' uiBase route to private uiMstRegion_* routines, which load rows through stored procedures and
''' save all three tables in one OLE DB transaction. Moving between records, starting a new one or
''' going back to the list first passes through uiMstRegion_ConfirmSaveBeforeMove, which may save
''' pending edits or veto the move. Private events raised around open, new, save and delete are
''' handled inside this class to reset the ID box and refill the parent-region combo.
''' </summary>
Public Class uiMstRegion
    Inherits ADM03ORGWS.uiBase
    ''' <summary>
    ''' Used as the caption of every message box this form shows.
    ''' </summary>
    Private Const mUiName = "MstRegion"
    ''' <summary>
    ''' Text placed in the ID box when a new record starts. The KeyUp handler leaves the box's
    ''' colours alone while it holds exactly this text, so the red "unfinished" look stays until the
    ''' user types.
    ''' </summary>
    Private InitID_Manual As String = "#Manual"

#Region "Enabler"
    Private Const SHOW_SAVE_CONFIRMATION As Boolean = True
#End Region

    ''' <summary>
    ''' These events are raised and handled inside this class. Before-handlers run ahead of the work
    ''' and after-handlers run once it is done, carrying the region id or a status object.
    ''' FormAfterNew is Friend, so other code in the assembly can also subscribe to it.
    ''' </summary>
    Private Event FormBeforeOpenRow(ByRef id As Object)
    Private Event FormAfterOpenRow(ByRef id As Object)
    Private Event FormBeforeSave(ByRef id As Object)
    Private Event FormAfterSave(ByRef id As Object, ByVal result As FormSaveResult)
    Private Event FormBeforeNew(ByRef result As Object)
    Friend Event FormAfterNew(ByVal result As Object)
    Private Event FormBeforeDelete(ByRef id As Object)
    Private Event FormAfterDelete(ByRef id As Object)

    ''' <summary>
    ''' FILTER_QUERY_MODE mirrors whether the search panel is shown. When DATA_ISLOCKED is True, the
    ''' First/Prev/Next/Last routines move without asking to save.
    ''' </summary>
    Private FILTER_QUERY_MODE As Boolean
    Private DATA_ISLOCKED As Boolean

    Private objFormError As New ErrorProvider

    ''' <summary>
    ''' tbl_MstRegion feeds the list grid. The two tables from CreateTblMstRegion share one schema,
    ''' so the saved edit row can be merged into the list or copied over a list row.
    ''' </summary>
    Private tbl_MstRegion As DataTable = clsDataset.CreateTblMstRegion()
    ''' <summary>
    ''' Holds the single record being edited. Its row 0 is bound field by field in BindingStart and
    ''' is read as Rows(0) by both save paths, so those paths need exactly one row to be present.
    ''' </summary>
    Private tbl_MstRegion_Temp As DataTable = clsDataset.CreateTblMstRegion()
    ''' <summary>
    ''' Source for the parent-region combo. The before-new and before-open handlers refill it with
    ''' different filters before the record is bound.
    ''' </summary>
    Private tbl_MstRegion_parent As New DataTable
    Private tbl_MstRegionprop As DataTable = clsDataset.CreateTblMstRegionprop()
    Private tbl_MstStrukturunit_parent As DataTable = clsDataset.CreateTblMstStrukturunit()
    Private tbl_MstRegionbranch As DataTable = clsDataset.CreateTblMstRegionBranch()

    ''' <summary>
    ''' Size snapshots that ConfirmSaveBeforeMove compares against the current tables to spot added
    ''' or removed rows. In the shown code only uiMstRegion_NewData assigns them.
    ''' </summary>
    Private tbl_MstRegion_Temp_Size As Long
    Private tbl_MstRegionprop_Size As Long
    Private tbl_MstRegionbranch_Size As Long


#Region "Table Data"
    Private _PROGID As String = ""
    Private _SESSIONID As String = ""
    Private _CHANNEL As String = ""

    ''' <summary>
    ''' Decide whether the search-channel checkbox and combo are enabled after Load.
    ''' </summary>
    Private _CHANNEL_CANBE_CHANGED As Boolean = False
    Private _CHANNEL_CANBE_BROWSED As Boolean = False
#End Region

#Region "Enable Tabs Event"

#End Region


#Region "Button Click Handler"
    ''' <summary>
    ''' Toggles the search panel. FILTER_QUERY_MODE and the checked state of the query button always
    ''' follow the panel's new visibility.
    ''' </summary>
    Public Overrides Function btnQuery_Click() As Boolean
        Me.PnlDfSearch.Visible = Not Me.PnlDfSearch.Visible
        If Me.PnlDfSearch.Visible Then
            FILTER_QUERY_MODE = True
            tbtnQuery.CheckState = CheckState.Checked
        Else
            FILTER_QUERY_MODE = False
            tbtnQuery.CheckState = CheckState.Unchecked
        End If
        Return MyBase.btnQuery_Click()
    End Function
    ''' <summary>
    ''' From the list tab, setting SelectedIndex to 1 fires SelectedIndexChanged, which already
    ''' opens the current row or new data, and uiMstRegion_NewData below then replaces that with a
    ''' blank record. On the edit tab, pending edits go through the save prompt. A False answer
    ''' (Cancel or a failed save) leaves via Exit Function, which returns False without creating a
    ''' record.
    ''' </summary>
    Public Overrides Function btnNew_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        If ftabMain.SelectedIndex = 0 Then
            ftabMain.SelectedIndex = 1
        Else
            Dim Message As String = "Data has been changed. " & Chr(13) & Chr(10) & _
            "Save data changes ?"
            Dim r As Boolean = uiMstRegion_ConfirmSaveBeforeMove(Message)

            If r = False Then
                Me.Cursor = Cursors.Arrow
                Exit Function
            End If
        End If
        uiMstRegion_NewData()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNew_Click()
    End Function

    ''' <summary>
    ''' Reloads the whole list. Rows already in the grid are cleared first.
    ''' </summary>
    Public Overrides Function btnLoad_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstRegion_Retrieve()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLoad_Click()
    End Function

    ''' <summary>
    ''' A True result from uiMstRegion_FormError skips the save, and True is returned without
    ''' calling the base handler.
    ''' </summary>
    Public Overrides Function btnSave_Click() As Boolean
        If uiMstRegion_FormError() Then
            Return True
        End If
        Me.Cursor = Cursors.WaitCursor
        uiMstRegion_Save()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnSave_Click()
    End Function

    Public Overrides Function btnPrint_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstRegion_Print()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrint_Click()
    End Function

    ''' <summary>
    ''' Deletes the region under the list grid's current row after a Yes/No prompt.
    ''' </summary>
    Public Overrides Function btnDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstRegion_Delete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnDel_Click()
    End Function
    ''' <summary>
    ''' Adds or removes a property line on the edit tab. Both then return the base First handler's
    ''' result.
    ''' </summary>
    Public Overrides Function btnRowAdd_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstRegion_RowDetilAdd()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function
    Public Overrides Function btnRowDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstRegion_RowDetilDelete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function
    ''' <summary>
    ''' The four navigation buttons only wrap the matching uiMstRegion_* routine with a wait cursor.
    ''' </summary>
    Public Overrides Function btnFirst_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstRegion_First()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function
    Public Overrides Function btnPrev_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstRegion_Prev()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrev_Click()
    End Function

    Public Overrides Function btnNext_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstRegion_Next()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNext_Click()
    End Function
    Public Overrides Function btnLast_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstRegion_Last()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLast_Click()
    End Function

#End Region

#Region "Custom Function"
    ''' <summary>
    ''' Rebuilds the list grid's columns by hand. AutoGenerateColumns is False, so binding
    ''' tbl_MstRegion adds nothing beyond these nine. region_path is hidden rather than left out
    ''' because DgvMstRegion_CellFormatting reads it to indent names. The grid is read-only with
    ''' full-row select, so editing happens only on tab 1.
    ''' </summary>
    Private Function FormatDgvMstRegion(ByRef objDgv As DataGridView) As Boolean
        Dim r As Boolean

        objDgv.Columns.Clear()
        objDgv.Columns.AddRange(New DataGridViewColumn() _
                {CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "region_id", "ID", "region_id", 60), _
                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "region_name", "Name", "region_name", 150), _
                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "region_nameshort", "Name Short", "region_nameshort", 100), _
                CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "region_isdisabled", "Dis", "region_isdisabled", 30), _
                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "region_pic", "Pic", "region_pic", 70), _
                CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "region_isgroup", "Gro", "region_isgroup", 30), _
                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "region_parent", "Parent", "region_parent", 50), _
                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "region_path", "Path", "region_path", 80), _
                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "region_extid", "Ext ID", "region_extid", 60)})
        With objDgv.Columns("region_parent")
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End With

        With objDgv.Columns("region_path")
            .Visible = False
        End With
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False
        objDgv.AutoGenerateColumns = False
        objDgv.ReadOnly = True
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        Return r
    End Function

    ''' <summary>
    ''' The property grid stays editable, but regionprop_line is read-only because its value comes
    ''' from the table's AutoIncrement setting. region_id is hidden because its value comes from the
    ''' column default set when the table is recreated.
    ''' </summary>
    Private Function FormatDgvMstRegionprop(ByRef objDgv As DataGridView) As Boolean
        Dim r As Boolean

        objDgv.Columns.Clear()
        objDgv.Columns.AddRange(New DataGridViewColumn() _
                {CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "region_id", "ID", "region_id", 60), _
                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "regionprop_line", "Line", "regionprop_line", 30), _
                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "regionprop_number", "Number", "regionprop_number", 70), _
                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "regionprop_name", "Name", "regionprop_name", 150), _
                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "regionprop_value", "Value", "regionprop_value", 80), _
                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "regionprop_descr", "Description", "regionprop_descr", 250)})
        With objDgv.Columns("regionprop_line")
            .ReadOnly = True
            .DefaultCellStyle.BackColor = Color.Gainsboro
        End With
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AutoGenerateColumns = False
        objDgv.Columns("region_id").Visible = False

        Return r
    End Function

    ''' <summary>
    ''' In the branch grid, "selected" is the editable tick that uiMstRegion_SaveRegionBranch sends.
    ''' region_id and rowid are kept as hidden columns, and DgvMstRegionbranch_CellFormatting
    ''' colours rows by the tick.
    ''' </summary>
    Private Function FormatDgvMstRegionbranch(ByRef objDgv As DataGridView) As Boolean
        Dim r As Boolean

        objDgv.Columns.Clear()
        objDgv.Columns.AddRange(New DataGridViewColumn() _
        {CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "selected", "Sel", "selected", 30), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "region_id", "Region ID", "region_id", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "branch_name", "Branch", "branch_name", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "regionbranch_codes", "Codes", "regionbranch_codes", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "regionbranch_codesal", "Codesal", "regionbranch_codesal", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "regionbranch_codeh", "Codeh", "regionbranch_codeh", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "regionbranch_codel", "Codel", "regionbranch_codel", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "regionbranch_pic", "Pic", "regionbranch_pic", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "regionbranch_telp", "Telp", "regionbranch_telp", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "regionbranch_modem", "Modem", "regionbranch_modem", 100), _
        CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "regionbranch_isdisabled", "Dis", "regionbranch_isdisabled", 30), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "rowid", "Row ID", "rowid", 100)})

        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AutoGenerateColumns = False
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        objDgv.Columns("region_id").Visible = False
        objDgv.Columns("rowid").Visible = False
        Return r
    End Function

    ''' <summary>
    ''' Each Anchor += adds a distinct flag, giving the same result as combining them with Or, so
    ''' the tabs and detail grids stretch on all four sides. The search panel starts hidden, and the
    ''' first click on the query button shows it.
    ''' </summary>
    Private Function InitLayoutUI() As Boolean
        Dim r As Boolean

        Me.ftabMain.Anchor = AnchorStyles.Bottom
        Me.ftabMain.Anchor += AnchorStyles.Top
        Me.ftabMain.Anchor += AnchorStyles.Right
        Me.ftabMain.Anchor += AnchorStyles.Left

        Me.ftabDataDetil.Anchor = AnchorStyles.Bottom
        Me.ftabDataDetil.Anchor += AnchorStyles.Top
        Me.ftabDataDetil.Anchor += AnchorStyles.Right
        Me.ftabDataDetil.Anchor += AnchorStyles.Left
        Me.DgvMstRegionbranch.Anchor = AnchorStyles.Bottom
        Me.DgvMstRegionbranch.Anchor += AnchorStyles.Top
        Me.DgvMstRegionbranch.Anchor += AnchorStyles.Right
        Me.DgvMstRegionbranch.Anchor += AnchorStyles.Left

        Me.DgvMstRegionprop.Anchor = AnchorStyles.Bottom
        Me.DgvMstRegionprop.Anchor += AnchorStyles.Top
        Me.DgvMstRegionprop.Anchor += AnchorStyles.Right
        Me.DgvMstRegionprop.Anchor += AnchorStyles.Left

        Me.ftabMain.TabPages(1).BackColor = Color.Gainsboro
        Me.PnlDfSearch.Dock = DockStyle.Top
        Me.PnlDfSearch.Visible = False
        Me.PnlDfMain.Dock = DockStyle.Fill

        Me.DgvMstRegion.Dock = DockStyle.Fill
        Me.FormatDgvMstRegion(Me.DgvMstRegion)
        Me.FormatDgvMstRegionprop(Me.DgvMstRegionprop)
        Me.FormatDgvMstRegionbranch(Me.DgvMstRegionbranch)

        Me.tbtnRowAdd.Visible = True
        Me.tbtnRowDel.Visible = True
        Me.ToolStripSeparator4.Visible = True

        Return r
    End Function

    ''' <summary>
    ''' Adding a second binding to the same control property throws, so this must run before each
    ''' BindingStart. uiMstRegion_OpenRowMaster and the Load handler call the two as a pair.
    ''' </summary>
    Private Function BindingStop() As Boolean
        Me.obj_Region_id.DataBindings.Clear()
        Me.obj_Region_name.DataBindings.Clear()
        Me.obj_Region_nameshort.DataBindings.Clear()
        Me.obj_Region_isdisabled.DataBindings.Clear()
        Me.obj_Region_pic.DataBindings.Clear()
        Me.obj_Region_isgroup.DataBindings.Clear()
        Me.obj_Region_parent.DataBindings.Clear()
        Me.obj_Region_path.DataBindings.Clear()
        Me.obj_Region_createby.DataBindings.Clear()
        Me.obj_Region_createdate.DataBindings.Clear()
        Me.obj_Region_modifyby.DataBindings.Clear()
        Me.obj_Region_modifydate.DataBindings.Clear()
        Me.obj_Strukturunit_id.DataBindings.Clear()
        Me.obj_Region_extid.DataBindings.Clear()
        Me.obj_Rowid.DataBindings.Clear()
        Return True
    End Function

    ''' <summary>
    ''' Binds every field control to tbl_MstRegion_Temp through the form's BindingContext, so the
    ''' controls follow that table's current row and write back on EndCurrentEdit. The two combos
    ''' bind SelectedValue, so they only show a value once ComboLink has given them a source holding
    ''' that id.
    ''' </summary>
    Private Function BindingStart() As Boolean
        Me.obj_Region_id.DataBindings.Add(New Binding("Text", Me.tbl_MstRegion_Temp, "region_id"))
        Me.obj_Region_name.DataBindings.Add(New Binding("Text", Me.tbl_MstRegion_Temp, "region_name"))
        Me.obj_Region_nameshort.DataBindings.Add(New Binding("Text", Me.tbl_MstRegion_Temp, "region_nameshort"))
        Me.obj_Region_isdisabled.DataBindings.Add(New Binding("Checked", Me.tbl_MstRegion_Temp, "region_isdisabled"))
        Me.obj_Region_pic.DataBindings.Add(New Binding("Text", Me.tbl_MstRegion_Temp, "region_pic"))
        Me.obj_Region_isgroup.DataBindings.Add(New Binding("Checked", Me.tbl_MstRegion_Temp, "region_isgroup"))
        Me.obj_Region_parent.DataBindings.Add(New Binding("SelectedValue", Me.tbl_MstRegion_Temp, "region_parent"))
        Me.obj_Region_path.DataBindings.Add(New Binding("Text", Me.tbl_MstRegion_Temp, "region_path"))
        Me.obj_Region_createby.DataBindings.Add(New Binding("Text", Me.tbl_MstRegion_Temp, "region_createby"))
        Me.obj_Region_createdate.DataBindings.Add(New Binding("Text", Me.tbl_MstRegion_Temp, "region_createdate"))
        Me.obj_Region_modifyby.DataBindings.Add(New Binding("Text", Me.tbl_MstRegion_Temp, "region_modifyby"))
        Me.obj_Region_modifydate.DataBindings.Add(New Binding("Text", Me.tbl_MstRegion_Temp, "region_modifydate"))
        Me.obj_Strukturunit_id.DataBindings.Add(New Binding("SelectedValue", Me.tbl_MstRegion_Temp, "strukturunit_id"))
        Me.obj_Region_extid.DataBindings.Add(New Binding("Text", Me.tbl_MstRegion_Temp, "region_extid"))
        Me.obj_Rowid.DataBindings.Add(New Binding("Text", Me.tbl_MstRegion_Temp, "rowid"))
        Return True
    End Function
    ''' <summary>
    ''' Replaces the edit tab with one blank record and empty property lines, then reloads the
    ''' branch list.
    ''' </summary>
    Private Function uiMstRegion_NewData() As Boolean
        Dim r As Boolean
        Dim objStatus As New Object

        ' The FormBeforeNew handler refills the parent combo with group regions only, before the
        ' blank row gets bound.
        RaiseEvent FormBeforeNew(objStatus)

        Me.tbl_MstRegion_Temp.Clear()

        ' The table is recreated rather than just cleared, so the grid is rebound to a new
        ' instance. region_id defaults to 0 as a placeholder, which both save paths overwrite with
        ' the saved master id.
        Me.tbl_MstRegionprop.Clear()
        Me.tbl_MstRegionprop = clsDataset.CreateTblMstRegionprop
        Me.tbl_MstRegionprop.Columns("region_id").DefaultValue = 0
        Me.tbl_MstRegionprop.Columns("regionprop_line").DefaultValue = DBNull.Value
        ' On this fresh table the first added line gets 10, the next 20, then 30.
        Me.tbl_MstRegionprop.Columns("regionprop_line").AutoIncrement = True
        Me.tbl_MstRegionprop.Columns("regionprop_line").AutoIncrementSeed = 10
        Me.tbl_MstRegionprop.Columns("regionprop_line").AutoIncrementStep = 10
        Me.DgvMstRegionprop.DataSource = Me.tbl_MstRegionprop

        ' AddNew followed by EndCurrentEdit commits one empty row, so Temp holds a single Added
        ' row. The save paths then treat it as an insert, and ConfirmSaveBeforeMove sees it as a
        ' change once its size differs from the snapshots below.
        Me.BindingContext(Me.tbl_MstRegion_Temp).EndCurrentEdit()
        Try
            Me.BindingContext(Me.tbl_MstRegion_Temp).AddNew()
            Me.BindingContext(Me.tbl_MstRegion_Temp).EndCurrentEdit()
            Me.BindingContext(Me.tbl_MstRegionprop).EndCurrentEdit()

            ' Taken after the blank row exists, so an untouched new record matches its snapshots.
            Me.tbl_MstRegion_Temp_Size = clsUtil.GetDataTableSize(Me.tbl_MstRegion_Temp)
            Me.tbl_MstRegionprop_Size = clsUtil.GetDataTableSize(Me.tbl_MstRegionprop)
            ' Passes an empty region id and an unopened connection. A data adapter opens and
            ' closes a closed connection by itself during Fill.
            Me.uiMstRegion_OpenRowRegionBranch("", New OleDb.OleDbConnection(Me.DSN), "")
        Catch ex As Exception
            ' Only the exception's Source is shown. FormAfterNew still runs afterwards and marks
            ' the ID box for entry.
            MessageBox.Show(ex.Source)
        End Try
        RaiseEvent FormAfterNew(objStatus)
        Return r
    End Function

    ''' <summary>
    ''' Criteria stays empty, so the list is filtered only by the channel chosen in
    ''' cboSearchChannel. The table is cleared first, so a failed load leaves the list empty.
    ''' </summary>
    Private Function uiMstRegion_Retrieve() As Boolean
        Dim r As Boolean
        Dim Criteria As String = ""

        Me.tbl_MstRegion.Clear()
        Try
            DataFill(tbl_MstRegion, "adm03_MstRegion_Select", Criteria, Me.cboSearchChannel.SelectedValue)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return r
    End Function

    ''' <summary>
    ''' Writes the edit tab in one transaction: the master first, then property lines, then branch
    ''' ticks. In-memory tables are accepted and the list is updated only after the commit.
    ''' </summary>
    Private Function uiMstRegion_Save() As Boolean
        Dim r As Boolean
        Dim dbConn As New OleDb.OleDbConnection(Me.DSN)
        Dim dbTrans As OleDb.OleDbTransaction
        Dim RecordCount As Integer
        Dim MasterDataState As DataRowState
        Dim objStatus As New Object
        Dim SaveResult As uiBase.FormSaveResult
        Dim ReturnStatus As Boolean
        Dim j As Integer

        RecordCount = 0

        Me.Cursor = Cursors.WaitCursor

        RaiseEvent FormBeforeSave(objStatus)

        ' EndEdit pushes a cell still being typed into its row. Without it, GetChanges would miss
        ' the last edit.
        Me.DgvMstRegionprop.EndEdit()
        Me.BindingContext(Me.tbl_MstRegionprop).EndCurrentEdit()
        Dim tbl_MstRegionprop_Changes As DataTable = Me.tbl_MstRegionprop.GetChanges

        Me.DgvMstRegionbranch.EndEdit()
        Me.BindingContext(Me.tbl_MstRegionbranch).EndCurrentEdit()
        Dim tbl_MstRegionbranch_Changes As DataTable = Me.tbl_MstRegionbranch.GetChanges

        ' When only the detail tables changed, stamping region_modifyby turns an existing master
        ' row into Modified. The master update procedure then runs as well, while a new master row
        ' stays Added.
        If Not tbl_MstRegionprop_Changes Is Nothing Or Not tbl_MstRegionbranch_Changes Is Nothing Then
            If Me.tbl_MstRegion_Temp.Rows(0).RowState <> DataRowState.Added Then
                Me.tbl_MstRegion_Temp.Rows(0)("region_modifyby") = Me.UserName
            End If
        End If

        Me.BindingContext(Me.tbl_MstRegion_Temp).EndCurrentEdit()
        Dim tbl_MstRegion_Temp_Changes As DataTable = Me.tbl_MstRegion_Temp.GetChanges

        ' When none of the three tables has changes, nothing opens a connection and the result is
        ' Nochanges.
        If Not tbl_MstRegion_Temp_Changes Is Nothing Or Not tbl_MstRegionprop_Changes Is Nothing Or Not tbl_MstRegionbranch_Changes Is Nothing Then
            dbConn.Open()
            dbTrans = dbConn.BeginTransaction
            Try
                ' Captured before the saves, since AcceptChanges after commit resets the row to
                ' Unchanged. The list update after commit depends on this value.
                MasterDataState = Me.tbl_MstRegion_Temp.Rows(0).RowState

                ' objStatus starts as the id in the edit row. uiMstRegion_SaveMaster receives it
                ' ByRef and replaces it with the id read back from the saved row, and the detail
                ' saves use that value.
                objStatus = Me.tbl_MstRegion_Temp.Rows(0).Item("region_id")
                If Not tbl_MstRegion_Temp_Changes Is Nothing Then
                    ReturnStatus = Me.uiMstRegion_SaveMaster(dbConn, dbTrans, objStatus, tbl_MstRegion_Temp_Changes, MasterDataState)
                End If
                If Not tbl_MstRegionprop_Changes Is Nothing Then
                    ' Gives added lines the saved master id in the bound table. The change copy
                    ' already taken is not touched, and the detail commands take @region_id from
                    ' objStatus anyway.
                    For j = 0 To Me.tbl_MstRegionprop.Rows.Count - 1
                        If Me.tbl_MstRegionprop.Rows(j).RowState = DataRowState.Added Then
                            Me.tbl_MstRegionprop.Rows(j)("region_id") = objStatus
                        End If
                    Next
                    ReturnStatus = Me.uiMstRegion_SaveDetil(dbConn, dbTrans, objStatus, tbl_MstRegionprop_Changes, MasterDataState)
                End If

                If Not tbl_MstRegionbranch_Changes Is Nothing Then
                    For j = 0 To Me.tbl_MstRegionbranch.Rows.Count - 1
                        If Me.tbl_MstRegionbranch.Rows(j).RowState = DataRowState.Added Then
                            Me.tbl_MstRegionbranch.Rows(j)("region_id") = objStatus
                        End If
                    Next
                    ReturnStatus = Me.uiMstRegion_SaveRegionBranch(dbConn, dbTrans, objStatus, tbl_MstRegionbranch_Changes, MasterDataState)
                End If

                ' AcceptChanges runs only after Commit. After a rollback the rows keep their
                ' pending states and can be saved again.
                dbTrans.Commit()
                Me.tbl_MstRegion_Temp.AcceptChanges()
                Me.tbl_MstRegionprop.AcceptChanges()
                Me.tbl_MstRegionbranch.AcceptChanges()
                ' For a new record, Merge adds it to the list, and setting Position to Count is
                ' clamped by the binding manager to the last row. For an edited record, the list
                ' row at the current binding position is updated from the saved row through
                ' clsUtil.UpdateDataRow.
                If MasterDataState = DataRowState.Added Then
                    Me.tbl_MstRegion.Merge(Me.tbl_MstRegion_Temp)
                    Me.BindingContext(Me.tbl_MstRegion).Position = Me.BindingContext(Me.tbl_MstRegion).Count
                ElseIf MasterDataState = DataRowState.Modified Then
                    Dim CurPo As Integer = Me.BindingContext(Me.tbl_MstRegion).Position
                    clsUtil.UpdateDataRow(Me.tbl_MstRegion, CurPo, Me.tbl_MstRegion_Temp.Rows(0))
                End If

                SaveResult = uiBase.FormSaveResult.SaveSuccess
                MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                dbTrans.Rollback()
                SaveResult = uiBase.FormSaveResult.SaveError
                MessageBox.Show("Data Cannot Be Saved" & Chr(13) & Chr(10) & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                dbConn.Close()
            End Try
        Else
            SaveResult = uiBase.FormSaveResult.Nochanges
            MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        ' Raised whatever the outcome. Its handler always makes the ID box read-only.
        RaiseEvent FormAfterSave(objStatus, SaveResult)

        Me.Cursor = Cursors.Arrow
        Return r
    End Function


    Private Function uiMstRegion_SaveMaster(ByRef dbConn As OleDb.OleDbConnection, ByRef dbTrans As OleDb.OleDbTransaction, ByRef region_id As Object, ByVal objTbl As DataTable, ByVal MasterDataState As DataRowState) As Boolean
        Dim dbCmdInsert As New OleDb.OleDbCommand("adm03_MstRegion_Insert", dbConn)
        dbCmdInsert.CommandType = CommandType.StoredProcedure

        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@region_id", OleDb.OleDbType.VarWChar, 5, "region_id"))
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@region_name", OleDb.OleDbType.VarWChar, 255, "region_name"))
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@region_nameshort", OleDb.OleDbType.VarWChar, 100, "region_nameshort"))
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@region_isdisabled", OleDb.OleDbType.Boolean, 1, "region_isdisabled"))
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@region_pic", OleDb.OleDbType.VarWChar, 50, "region_pic"))
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@region_isgroup", OleDb.OleDbType.Boolean, 1, "region_isgroup"))
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@region_parent", OleDb.OleDbType.VarWChar, 5, "region_parent"))
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@region_path", OleDb.OleDbType.VarWChar, 255, "region_path"))
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@region_createby", OleDb.OleDbType.VarWChar, 30))
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@region_createdate", OleDb.OleDbType.DBTimeStamp, 4, "region_createdate"))
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@region_modifyby", OleDb.OleDbType.VarWChar, 30, "region_modifyby"))
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@region_modifydate", OleDb.OleDbType.DBTimeStamp, 4, "region_modifydate"))
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@strukturunit_id", OleDb.OleDbType.VarWChar, 14, "strukturunit_id"))
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@region_extid", OleDb.OleDbType.VarWChar, 30, "region_extid"))
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@rowid", OleDb.OleDbType.VarWChar, 50, "rowid"))
        dbCmdInsert.Parameters("@region_createby").Value = Me.UserName

        Dim dbCmdUpdate As New OleDb.OleDbCommand("adm03_MstRegion_Update", dbConn)
        dbCmdUpdate.CommandType = CommandType.StoredProcedure
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@region_id", OleDb.OleDbType.VarWChar, 5, "region_id"))
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@region_name", OleDb.OleDbType.VarWChar, 255, "region_name"))
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@region_nameshort", OleDb.OleDbType.VarWChar, 100, "region_nameshort"))
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@region_isdisabled", OleDb.OleDbType.Boolean, 1, "region_isdisabled"))
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@region_pic", OleDb.OleDbType.VarWChar, 50, "region_pic"))
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@region_isgroup", OleDb.OleDbType.Boolean, 1, "region_isgroup"))
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@region_parent", OleDb.OleDbType.VarWChar, 5, "region_parent"))
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@region_path", OleDb.OleDbType.VarWChar, 255, "region_path"))
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@region_createby", OleDb.OleDbType.VarWChar, 30, "region_createby"))
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@region_createdate", OleDb.OleDbType.DBTimeStamp, 4, "region_createdate"))
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@region_modifyby", OleDb.OleDbType.VarWChar, 30))
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@region_modifydate", OleDb.OleDbType.DBTimeStamp, 4, "region_modifydate"))
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@strukturunit_id", OleDb.OleDbType.VarWChar, 14, "strukturunit_id"))
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@region_extid", OleDb.OleDbType.VarWChar, 30, "region_extid"))
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@rowid", OleDb.OleDbType.VarWChar, 50, "rowid"))
        dbCmdUpdate.Parameters("@region_modifyby").Value = Me.UserName

        dbCmdInsert.Transaction = dbTrans
        dbCmdUpdate.Transaction = dbTrans

        Dim dbDataAdapterMRegion As New OleDb.OleDbDataAdapter()
        dbDataAdapterMRegion.UpdateCommand = dbCmdUpdate
        dbDataAdapterMRegion.InsertCommand = dbCmdInsert
        ' Saved rows keep their state; the caller accepts them once the transaction commits.
        dbDataAdapterMRegion.AcceptChangesDuringUpdate = False
        Try
            dbDataAdapterMRegion.Update(objTbl)
            ' The insert and update commands keep their default UpdatedRowSource, so values
            ' returned by the procedure can refresh this row. The id read back here reaches the
            ' caller through the ByRef region_id.
            region_id = objTbl.Rows(0).Item("region_id")
            ' Temp is emptied and refilled from the adapter's copy, so its single row carries any
            ' refreshed values and keeps its unsaved state until the caller commits.
            Me.tbl_MstRegion_Temp.Clear()
            Me.tbl_MstRegion_Temp.Merge(objTbl)
        Catch ex As OleDb.OleDbException
            ' Each error is rethrown with this routine's name in the message, so the caller's
            ' rollback path can report where the save stopped.
            Throw New System.Exception("Error Saving Data at Me.uiMstRegion_SaveMaster(tbl_MstRegion_Temp_Changes)" & Chr(13) & Chr(10) & "OLE DB Error: " & ex.Message)
        Catch ex As Exception
            Throw New System.Exception("Error Saving Data at Me.uiMstRegion_SaveMaster(tbl_MstRegion_Temp_Changes)" & Chr(13) & Chr(10) & ex.Message)
        End Try
        Return True
    End Function

    Private Function uiMstRegion_SaveDetil(ByRef dbConn As OleDb.OleDbConnection, ByRef dbTrans As OleDb.OleDbTransaction, ByRef region_id As Object, ByVal objTbl As DataTable, ByVal MasterDataState As DataRowState) As Boolean
        Dim dbCmdInsert As New OleDb.OleDbCommand("adm03_MstRegionprop_Insert", dbConn)
        dbCmdInsert.CommandType = CommandType.StoredProcedure
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@region_id", OleDb.OleDbType.VarWChar, 12))
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@regionprop_line", OleDb.OleDbType.Integer, 4, "regionprop_line"))
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@regionprop_number", OleDb.OleDbType.Integer, 4, "regionprop_number"))
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@regionprop_name", OleDb.OleDbType.VarWChar, 50, "regionprop_name"))
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@regionprop_value", OleDb.OleDbType.VarWChar, 50, "regionprop_value"))
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@regionprop_descr", OleDb.OleDbType.VarWChar, 255, "regionprop_descr"))
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@rowid", OleDb.OleDbType.VarWChar, 50, "rowid"))
        dbCmdInsert.Parameters("@region_id").Value = CStr(region_id)

        Dim dbCmdUpdate As New OleDb.OleDbCommand("adm03_MstRegionprop_Update", dbConn)
        dbCmdUpdate.CommandType = CommandType.StoredProcedure
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@region_id", OleDb.OleDbType.VarWChar, 12))
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@regionprop_line", OleDb.OleDbType.Integer, 4, "regionprop_line"))
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@regionprop_number", OleDb.OleDbType.Integer, 4, "regionprop_number"))
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@regionprop_name", OleDb.OleDbType.VarWChar, 50, "regionprop_name"))
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@regionprop_value", OleDb.OleDbType.VarWChar, 50, "regionprop_value"))
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@regionprop_descr", OleDb.OleDbType.VarWChar, 255, "regionprop_descr"))
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@rowid", OleDb.OleDbType.VarWChar, 50, "rowid"))
        dbCmdUpdate.Parameters("@region_id").Value = CStr(region_id)

        Dim dbCmdDelete As New OleDb.OleDbCommand("adm03_MstRegionprop_Delete", dbConn)
        dbCmdDelete.CommandType = CommandType.StoredProcedure
        dbCmdDelete.Parameters.Add(New OleDb.OleDbParameter("@region_id", OleDb.OleDbType.VarWChar, 12))
        dbCmdDelete.Parameters.Add(New OleDb.OleDbParameter("@regionprop_line", OleDb.OleDbType.Integer, 4, "regionprop_line"))
        dbCmdDelete.Parameters.Add(New OleDb.OleDbParameter("@regionprop_number", OleDb.OleDbType.Integer, 4, "regionprop_number"))
        dbCmdDelete.Parameters.Add(New OleDb.OleDbParameter("@regionprop_name", OleDb.OleDbType.VarWChar, 50, "regionprop_name"))
        dbCmdDelete.Parameters.Add(New OleDb.OleDbParameter("@regionprop_value", OleDb.OleDbType.VarWChar, 50, "regionprop_value"))
        dbCmdDelete.Parameters.Add(New OleDb.OleDbParameter("@regionprop_descr", OleDb.OleDbType.VarWChar, 255, "regionprop_descr"))
        dbCmdDelete.Parameters.Add(New OleDb.OleDbParameter("@rowid", OleDb.OleDbType.VarWChar, 50, "rowid"))
        dbCmdDelete.Parameters("@region_id").Value = CStr(region_id)

        dbCmdInsert.Transaction = dbTrans
        dbCmdUpdate.Transaction = dbTrans
        dbCmdDelete.Transaction = dbTrans

        ' This adapter keeps AcceptChangesDuringUpdate at its default, which affects only the
        ' change copy objTbl. tbl_MstRegionprop itself is accepted by the caller after commit.
        Dim dbDataAdapterMRegionprop As New OleDb.OleDbDataAdapter
        dbDataAdapterMRegionprop.UpdateCommand = dbCmdUpdate
        dbDataAdapterMRegionprop.InsertCommand = dbCmdInsert
        dbDataAdapterMRegionprop.DeleteCommand = dbCmdDelete
        Try
            dbDataAdapterMRegionprop.Update(objTbl)
        Catch ex As OleDb.OleDbException
            Throw New System.Exception("Error Saving Data at Me.uiMstRegion_SaveDetil(tbl_MstRegionprop_Changes)" & Chr(13) & Chr(10) & "OLE DB Error: " & ex.Message)
        Catch ex As Exception
            Throw New System.Exception("Error Saving Data at Me.uiMstRegion_SaveDetil(tbl_MstRegionprop_Changes)" & Chr(13) & Chr(10) & ex.Message)
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Only an update command is set, so just Modified branch rows are sent. Each row passes its
    ''' branch_id and selected flag under the fixed region id. Rows filled by the branch select are
    ''' unchanged rows, and ticking one makes it Modified.
    ''' </summary>
    Private Function uiMstRegion_SaveRegionBranch(ByRef dbConn As OleDb.OleDbConnection, ByRef dbTrans As OleDb.OleDbTransaction, ByRef region_id As Object, ByVal objTbl As DataTable, ByVal MasterDataState As DataRowState) As Boolean
        Dim dbCmdUpdate As New OleDb.OleDbCommand("adm03_MstRegion_Branch_Attach", dbConn)
        dbCmdUpdate.CommandType = CommandType.StoredProcedure
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@region_id", OleDb.OleDbType.VarWChar, 5))
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@branch_id", OleDb.OleDbType.VarWChar, 7, "branch_id"))
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@selected", OleDb.OleDbType.TinyInt, 1, "selected"))
        dbCmdUpdate.Parameters("@region_id").Value = CStr(region_id)

        dbCmdUpdate.Transaction = dbTrans

        Dim dbDataAdapterregionbranch As New OleDb.OleDbDataAdapter()
        dbDataAdapterregionbranch.UpdateCommand = dbCmdUpdate

        Try
            dbDataAdapterregionbranch.Update(objTbl)
        Catch ex As OleDb.OleDbException
            Throw New System.Exception("Error Saving Data at Me.uiMstRegion_SaveRegionBranch(tbl_MstRegionbranch_Changes)" & Chr(13) & Chr(10) & "OLE DB Error: " & ex.Message)
        Catch ex As Exception
            Throw New System.Exception("Error Saving Data at Me.uiMstRegion_SaveRegionBranch(tbl_MstRegionbranch_Changes)" & Chr(13) & Chr(10) & ex.Message)
        End Try
        Return True
    End Function

    Private Function uiMstRegion_Print() As Boolean
        Dim r As Boolean
        Return r
    End Function

    ''' <summary>
    ''' The prompt appears only when the list grid has a current row. The before and after delete
    ''' events fire even when the user answers No.
    ''' </summary>
    Private Function uiMstRegion_Delete() As Boolean
        Dim r As Boolean
        Dim ErrorCode As String = ""
        Dim objStatus As New Object

        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeDelete(objStatus)
        Me.Cursor = Cursors.WaitCursor

        If Me.DgvMstRegion.CurrentRow Is Nothing = False Then
            ErrorCode = MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If ErrorCode = vbYes Then
                uiMstRegion_DeleteRow(Me.DgvMstRegion.CurrentRow.Index)

            End If
        End If

        RaiseEvent FormAfterDelete(objStatus)
        Me.Cursor = Cursors.Arrow
        Return r
    End Function
    ''' <summary>
    ''' Calls the delete procedure with the region id and DBNull in every other parameter. It then
    ''' drops the row from the list and opens a neighbour in the edit fields.
    ''' </summary>
    Private Function uiMstRegion_DeleteRow(ByVal rowIndex As Integer) As Boolean
        Dim r As Boolean
        Dim cal As Integer
        Dim regionID As String = Me.DgvMstRegion.Rows(rowIndex).Cells("region_id").Value()
        Dim dbConn As New OleDb.OleDbConnection(Me.DSN)
        Dim dbcmd As New OleDb.OleDbCommand("adm03_MstRegion_Delete", dbConn)
        dbcmd.CommandType = CommandType.StoredProcedure
        dbcmd.Parameters.Add(New OleDb.OleDbParameter("@region_id", OleDb.OleDbType.VarWChar, 5))
        dbcmd.Parameters("@region_id").Value = regionID
        dbcmd.Parameters.Add(New OleDb.OleDbParameter("@region_name", OleDb.OleDbType.VarWChar, 255))
        dbcmd.Parameters("@region_name").Value = DBNull.Value
        dbcmd.Parameters.Add(New OleDb.OleDbParameter("@region_nameshort", OleDb.OleDbType.VarWChar, 100))
        dbcmd.Parameters("@region_nameshort").Value = DBNull.Value
        dbcmd.Parameters.Add(New OleDb.OleDbParameter("@region_isdisabled", OleDb.OleDbType.Boolean, 1))
        dbcmd.Parameters("@region_isdisabled").Value = DBNull.Value
        dbcmd.Parameters.Add(New OleDb.OleDbParameter("@region_pic", OleDb.OleDbType.VarWChar, 50))
        dbcmd.Parameters("@region_pic").Value = DBNull.Value
        dbcmd.Parameters.Add(New OleDb.OleDbParameter("@region_isgroup", OleDb.OleDbType.Boolean, 1))
        dbcmd.Parameters("@region_isgroup").Value = DBNull.Value
        dbcmd.Parameters.Add(New OleDb.OleDbParameter("@region_parent", OleDb.OleDbType.VarWChar, 5))
        dbcmd.Parameters("@region_parent").Value = DBNull.Value
        dbcmd.Parameters.Add(New OleDb.OleDbParameter("@region_path", OleDb.OleDbType.VarWChar, 255))
        dbcmd.Parameters("@region_path").Value = DBNull.Value
        dbcmd.Parameters.Add(New OleDb.OleDbParameter("@region_createby", OleDb.OleDbType.VarWChar, 30))
        dbcmd.Parameters("@region_createby").Value = DBNull.Value
        dbcmd.Parameters.Add(New OleDb.OleDbParameter("@region_createdate", OleDb.OleDbType.DBTimeStamp, 4))
        dbcmd.Parameters("@region_createdate").Value = DBNull.Value
        dbcmd.Parameters.Add(New OleDb.OleDbParameter("@region_modifyby", OleDb.OleDbType.VarWChar, 30))
        dbcmd.Parameters("@region_modifyby").Value = DBNull.Value
        dbcmd.Parameters.Add(New OleDb.OleDbParameter("@region_modifydate", OleDb.OleDbType.DBTimeStamp, 4))
        dbcmd.Parameters("@region_modifydate").Value = DBNull.Value
        dbcmd.Parameters.Add(New OleDb.OleDbParameter("@strukturunit_id", OleDb.OleDbType.VarWChar, 14))
        dbcmd.Parameters("@strukturunit_id").Value = DBNull.Value
        dbcmd.Parameters.Add(New OleDb.OleDbParameter("@region_extid", OleDb.OleDbType.VarWChar, 30))
        dbcmd.Parameters("@region_extid").Value = DBNull.Value
        dbcmd.Parameters.Add(New OleDb.OleDbParameter("@rowid", OleDb.OleDbType.VarWChar, 50))
        dbcmd.Parameters("@rowid").Value = DBNull.Value

        Try

            dbConn.Open()
            dbcmd.ExecuteNonQuery()
            ' With three rows: deleting index 0 opens index 1 and then removes 0, so the opened
            ' record becomes the new index 0. Deleting index 2 opens 1 and then removes 2.
            ' Deleting index 1 removes it first and then opens index 1, which is now the former
            ' index 2.
            If Me.DgvMstRegion.Rows.Count > 1 Then
                If rowIndex = 0 Then
                    cal = rowIndex + 1
                    uiMstRegion_OpenRow(cal)
                    ' The grid index is used on tbl_MstRegion's view, which the grid shows in its
                    ' own order, so a sorted grid removes the right row.
                    Me.tbl_MstRegion.Rows.Remove(Me.tbl_MstRegion.DefaultView(rowIndex).Row)
                ElseIf rowIndex = Me.DgvMstRegion.Rows.Count - 1 Then
                    cal = rowIndex - 1
                    uiMstRegion_OpenRow(cal)
                    Me.tbl_MstRegion.Rows.Remove(Me.tbl_MstRegion.DefaultView(rowIndex).Row)
                Else
                    Me.tbl_MstRegion.Rows.Remove(Me.tbl_MstRegion.DefaultView(rowIndex).Row)
                    uiMstRegion_OpenRow(rowIndex)
                End If
            Else
                ' With a single row, no neighbour is left, so only the edit row is cleared.
                Me.tbl_MstRegion_Temp.Clear()
                Me.tbl_MstRegion.Rows.Remove(Me.tbl_MstRegion.DefaultView(rowIndex).Row)
            End If
        Catch ex As OleDb.OleDbException
            MessageBox.Show(ex.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            dbConn.Close()
        End Try
        Return r
    End Function
    ''' <summary>
    ''' Loads the grid row's master, property lines and branch list over one open connection. The
    ''' first load that throws stops the later ones, and its message is shown. FormAfterOpenRow
    ''' still runs and locks the ID box.
    ''' </summary>
    Private Function uiMstRegion_OpenRow(ByVal rowIndex As Integer) As Boolean
        Dim dbConn As New OleDb.OleDbConnection(Me.DSN)
        Dim region_id As String = Me.DgvMstRegion.Rows(rowIndex).Cells("region_id").Value()

        Me.Cursor = Cursors.WaitCursor
        ' The before-open handler refills the parent combo, including id '0', so the SelectedValue
        ' binding can find the loaded parent.
        RaiseEvent FormBeforeOpenRow(region_id)
        Try
            dbConn.Open()
            Me.uiMstRegion_OpenRowMaster(_CHANNEL, region_id, dbConn)
            Me.uiMstRegion_OpenRowDetil(_CHANNEL, region_id, dbConn)
            Me.uiMstRegion_OpenRowRegionBranch(region_id, dbConn, "")

        Catch ex As Exception
            MessageBox.Show(ex.Message, "MstRegion: uiMstRegion_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            dbConn.Close()
        End Try
        RaiseEvent FormAfterOpenRow(region_id)
        Me.Cursor = Cursors.Arrow
        Return True
    End Function

    ''' <summary>
    ''' Replaces Temp's contents with the selected master row. Bindings are stopped during Fill and
    ''' started again afterwards, so the controls bind to the refilled row.
    ''' </summary>
    Private Function uiMstRegion_OpenRowMaster(ByVal channel_id As String, ByVal region_id As String, ByVal dbConn As OleDb.OleDbConnection) As Boolean
        Dim r As Boolean
        Dim dbCommand As New OleDb.OleDbCommand("adm03_MstRegion_Select", dbConn)

        dbCommand.Parameters.Add("@channel_id", OleDb.OleDbType.VarChar)
        dbCommand.Parameters("@channel_id").Value = channel_id
        dbCommand.Parameters.Add("@Criteria", OleDb.OleDbType.VarChar)
        ' Single quotes are doubled inside the criteria text. An id O'B becomes region_id='O''B'.
        dbCommand.Parameters("@Criteria").Value = String.Format("region_id='{0}'", Replace(region_id, "'", "''"))

        dbCommand.CommandType = CommandType.StoredProcedure

        Dim dbAdapter As New OleDb.OleDbDataAdapter(dbCommand)
        Me.tbl_MstRegion_Temp.Clear()
        Try
            Me.BindingStop()
            dbAdapter.Fill(Me.tbl_MstRegion_Temp)
            Me.BindingStart()
        Catch ex As Exception
            Throw New System.Exception("MstRegion: uiMstRegion_OpenRowMaster()" & Chr(13) & Chr(10) & ex.Message)
        End Try
        Return r
    End Function

    ''' <summary>
    ''' Loads the property lines into a freshly created table so the grid rebinds to it. Lines added
    ''' later default to this region's id.
    ''' </summary>
    Private Function uiMstRegion_OpenRowDetil(ByVal channel_id As String, ByVal region_id As String, ByVal dbConn As OleDb.OleDbConnection) As Boolean
        Dim dbCommand As New OleDb.OleDbCommand("adm03_MstRegionprop_Select", dbConn)
        dbCommand.Parameters.Add("@channel_id", OleDb.OleDbType.VarChar)
        dbCommand.Parameters("@channel_id").Value = channel_id
        dbCommand.Parameters.Add("@Criteria", OleDb.OleDbType.VarChar)
        dbCommand.Parameters("@Criteria").Value = String.Format("region_id='{0}'", Replace(region_id, "'", "''"))
        dbCommand.CommandType = CommandType.StoredProcedure

        Dim dbAdapter As New OleDb.OleDbDataAdapter(dbCommand)
        Me.tbl_MstRegionprop.Clear()
        Me.tbl_MstRegionprop = clsDataset.CreateTblMstRegionprop()
        Me.tbl_MstRegionprop.Columns("region_id").DefaultValue = region_id
        Me.tbl_MstRegionprop.Columns("regionprop_line").DefaultValue = DBNull.Value
        ' Lines added on this table get automatic numbers starting at 10 and rising by 10, while
        ' lines filled from the database keep their stored numbers.
        Me.tbl_MstRegionprop.Columns("regionprop_line").AutoIncrement = True
        Me.tbl_MstRegionprop.Columns("regionprop_line").AutoIncrementSeed = 10
        Me.tbl_MstRegionprop.Columns("regionprop_line").AutoIncrementStep = 10

        Try
            dbAdapter.Fill(Me.tbl_MstRegionprop)
            Me.DgvMstRegionprop.DataSource = Me.tbl_MstRegionprop
        Catch ex As Exception
            Throw New System.Exception("MstRegion: uiMstRegion_OpenRowDetil()" & Chr(13) & Chr(10) & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Refills the same branch table instance, cleared first, with the branches returned for
    ''' region_id. An empty id is what uiMstRegion_NewData passes for a new record.
    ''' </summary>
    Private Function uiMstRegion_OpenRowRegionBranch(ByVal region_id As String, ByVal dbConn As OleDb.OleDbConnection, ByVal criteria As String) As Boolean
        Dim r As Boolean
        Dim dbCommand As New OleDb.OleDbCommand("adm03_MstRegion_SelectBranch", dbConn)

        dbCommand.Parameters.Add("@region_id", OleDb.OleDbType.VarWChar)
        dbCommand.Parameters("@region_id").Value = region_id
        dbCommand.CommandType = CommandType.StoredProcedure

        Dim dbAdapter As New OleDb.OleDbDataAdapter(dbCommand)
        Me.tbl_MstRegionbranch.Clear()

        Try
            dbAdapter.Fill(Me.tbl_MstRegionbranch)
            Me.DgvMstRegionbranch.DataSource = Me.tbl_MstRegionbranch
        Catch ex As Exception
            Throw New System.Exception("MstRegion: uiMstRegion_OpenRowRegionBranch()" & Chr(13) & Chr(10) & ex.Message)
        End Try
        Return r
    End Function
    ''' <summary>
    ''' Acts only when the properties tab is selected. AddNew on the property binding manager adds a
    ''' grid row that takes the column defaults, including the next line number.
    ''' </summary>
    Private Function uiMstRegion_RowDetilAdd() As Boolean
        Dim r As Boolean
        Select Case Me.ftabDataDetil.SelectedTab.Name
            Case "ftabDataDetil_Properties"
                Me.BindingContext(Me.tbl_MstRegionprop).AddNew()
        End Select
        Return r
    End Function
    ''' <summary>
    ''' Removes the current property grid row. Doing so deletes the bound DataRow: an unsaved line
    ''' disappears, and a loaded line becomes Deleted and is sent to the delete procedure on the
    ''' next save.
    ''' </summary>
    Private Function uiMstRegion_RowDetilDelete() As Boolean
        Dim r As Boolean
        Try
            ' Reading item 0 of an empty SelectedCells collection throws, and the catch uses that
            ' to leave when nothing is selected.
            Dim curcell As DataGridViewCell = DgvMstRegionprop.SelectedCells.Item(0)

        Catch ex As Exception
            Exit Function
        End Try
        If Me.DgvMstRegionprop.CurrentRow Is Nothing = False Then
            If Me.DgvMstRegionprop.CurrentRow.IsNewRow = False Then
                Me.DgvMstRegionprop.Rows.Remove(Me.DgvMstRegionprop.CurrentRow)
            End If
        End If
        Return r
    End Function
    ''' <summary>
    ''' The save prompt appears only on the edit tab and only when DATA_ISLOCKED is False. A False
    ''' answer keeps the current record.
    ''' </summary>
    Private Function uiMstRegion_First() As Boolean
        Dim r As Boolean
        Dim Message As String
        Dim DataPosition As Integer
        Dim ConfirmChangeResult As Boolean

        Message = "Data has been changed. " & Chr(13) & Chr(10) & _
        "Save data changes before move to first record ?"
        DataPosition = Me.ftabMain.SelectedIndex
        If Me.DgvMstRegion.Rows.Count > 0 Then
            If DataPosition = 1 Then
                If Me.DATA_ISLOCKED = True Then
                    ConfirmChangeResult = True
                Else
                    ConfirmChangeResult = Me.uiMstRegion_ConfirmSaveBeforeMove(Message)
                End If
            Else
                ConfirmChangeResult = True
            End If
            If ConfirmChangeResult = True Then
                ' Setting CurrentCell at column 1 moves the grid's current row.
                ' uiMstRegion_RefreshPosition then reloads the edit fields when the edit tab is
                ' showing.
                Me.DgvMstRegion.CurrentCell = Me.DgvMstRegion(1, 0)
                Me.uiMstRegion_RefreshPosition()
            End If
        End If
        Return r
    End Function

    Private Function uiMstRegion_Prev() As Boolean
        Dim r As Boolean
        Dim Message As String
        Dim DataPosition As Integer
        Dim ConfirmChangeResult As Boolean

        Message = "Data has been changed. " & Chr(13) & Chr(10) & _
        "Save data changes before move to previous record ?"
        DataPosition = Me.ftabMain.SelectedIndex
        If Me.DgvMstRegion.Rows.Count > 0 Then
            If DataPosition = 1 Then
                If Me.DATA_ISLOCKED = True Then
                    ConfirmChangeResult = True
                Else
                    ConfirmChangeResult = Me.uiMstRegion_ConfirmSaveBeforeMove(Message)
                End If
            Else
                ConfirmChangeResult = True
            End If
            If ConfirmChangeResult = True Then
                ' At row 0 there is nothing before it, so nothing moves or reloads.
                If Me.DgvMstRegion.CurrentCell.RowIndex > 0 Then
                    Me.DgvMstRegion.CurrentCell = Me.DgvMstRegion(1, Me.DgvMstRegion.CurrentCell.RowIndex - 1)
                    Me.uiMstRegion_RefreshPosition()
                End If
            End If
        End If
        Return r
    End Function

    Private Function uiMstRegion_Next() As Boolean
        Dim r As Boolean
        Dim Message As String
        Dim DataPosition As Integer
        Dim ConfirmChangeResult As Boolean

        Message = "Data has been changed. " & Chr(13) & Chr(10) & _
        "Save data changes before move to next record ?"
        DataPosition = Me.ftabMain.SelectedIndex
        If Me.DgvMstRegion.Rows.Count > 0 Then
            If DataPosition = 1 Then
                If Me.DATA_ISLOCKED = True Then
                    ConfirmChangeResult = True
                Else
                    ConfirmChangeResult = Me.uiMstRegion_ConfirmSaveBeforeMove(Message)
                End If
            Else
                ConfirmChangeResult = True
            End If
            If ConfirmChangeResult = True Then
                ' On the last row there is nothing after it, so nothing moves.
                If Me.DgvMstRegion.CurrentCell.RowIndex < Me.DgvMstRegion.Rows.Count - 1 Then
                    Me.DgvMstRegion.CurrentCell = Me.DgvMstRegion(1, Me.DgvMstRegion.CurrentCell.RowIndex + 1)
                    Me.uiMstRegion_RefreshPosition()
                End If
            End If
        End If
        Return r
    End Function

    Private Function uiMstRegion_Last() As Boolean
        Dim r As Boolean
        Dim Message As String
        Dim DataPosition As Integer
        Dim ConfirmChangeResult As Boolean

        Message = "Data has been changed. " & Chr(13) & Chr(10) & _
        "Save data changes before move to next record ?"
        DataPosition = Me.ftabMain.SelectedIndex
        If Me.DgvMstRegion.Rows.Count > 0 Then
            If DataPosition = 1 Then
                If Me.DATA_ISLOCKED = True Then
                    ConfirmChangeResult = True
                Else
                    ConfirmChangeResult = Me.uiMstRegion_ConfirmSaveBeforeMove(Message)
                End If
            Else
                ConfirmChangeResult = True
            End If
            If ConfirmChangeResult = True Then
                ' Jumps to the grid's last row, which is also its last row in display order.
                Me.DgvMstRegion.CurrentCell = Me.DgvMstRegion(1, Me.DgvMstRegion.Rows.Count - 1)
                Me.uiMstRegion_RefreshPosition()
            End If
        End If
        Return r
    End Function

    Private Function uiMstRegion_RefreshPosition() As Boolean
        'Refresh Position of current display on ftabMain_Data
        Dim r As Boolean
        Dim DataPosition As Integer
        DataPosition = Me.ftabMain.SelectedIndex

        ' On the list tab, moving the grid selection is enough. The row is opened later when
        ' SelectedIndexChanged switches to tab 1.
        If DataPosition = 1 Then
            Me.uiMstRegion_OpenRow(Me.DgvMstRegion.CurrentRow.Index)
        End If
        Return r
    End Function

    ''' <summary>
    ''' Returns True when the caller may go ahead: no changes, a No answer, or a successful Yes
    ''' save. Returns False on Cancel, because Exit Function leaves the default False, or when the
    ''' save fails. The Yes path mirrors uiMstRegion_Save and also checks each sub-save's result.
    ''' </summary>
    Private Function uiMstRegion_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean
        Dim dbConn As New OleDb.OleDbConnection(Me.DSN)
        Dim dbTrans As OleDb.OleDbTransaction
        Dim RecordCount As Integer = 0
        Dim MasterDataState As DataRowState
        Dim ReturnStatus As Boolean
        Dim r As uiBase.FormSaveResult
        Dim j As Integer
        Dim objStatus As New Object
        Dim Batal As Boolean = True

        Dim SaveConfirmation As Boolean = False
        Dim ErrorCode As DialogResult

        ReturnStatus = True
        SaveConfirmation = False

        ' Pending control edits are committed first, so the size and GetChanges checks below see
        ' them.
        Me.BindingContext(Me.tbl_MstRegion_Temp).EndCurrentEdit()
        Me.BindingContext(Me.tbl_MstRegionprop).EndCurrentEdit()
        Me.BindingContext(Me.tbl_MstRegionbranch).EndCurrentEdit()

        ' Sizes equal to the snapshots, with no row modified, count as no change, and the move goes
        ' ahead without a prompt. Otherwise the GetChanges checks below still decide whether to ask.
        If clsUtil.GetDataTableSize(Me.tbl_MstRegion_Temp) = Me.tbl_MstRegion_Temp_Size And Me.tbl_MstRegion_Temp.GetChanges(DataRowState.Modified) Is Nothing And _
            clsUtil.GetDataTableSize(Me.tbl_MstRegionprop) = Me.tbl_MstRegionprop_Size And Me.tbl_MstRegionprop.GetChanges(DataRowState.Modified) Is Nothing And _
            clsUtil.GetDataTableSize(Me.tbl_MstRegionbranch) = Me.tbl_MstRegionbranch_Size And Me.tbl_MstRegionbranch.GetChanges(DataRowState.Modified) Is Nothing Then
            SaveConfirmation = False
            Return True
        Else
            SaveConfirmation = True
        End If

        ' Reaching this point means SaveConfirmation is True, so this block always runs.
        If Me.DgvMstRegion.CurrentCell Is Nothing = False Or SaveConfirmation = True Then
            Me.BindingContext(Me.tbl_MstRegion_Temp).EndCurrentEdit()
            Dim tbl_MstRegion_Temp_Changes As DataTable = Me.tbl_MstRegion_Temp.GetChanges

            Me.DgvMstRegionprop.EndEdit()
            Me.BindingContext(Me.tbl_MstRegionprop).EndCurrentEdit()
            Dim tbl_MstRegionprop_Changes As DataTable = Me.tbl_MstRegionprop.GetChanges

            Me.DgvMstRegionbranch.EndEdit()
            Me.BindingContext(Me.tbl_MstRegionbranch).EndCurrentEdit()
            Dim tbl_MstRegionbranch_Changes As DataTable = Me.tbl_MstRegionbranch.GetChanges


            ' When sizes differ but no table reports changes, no prompt appears and Batal stays
            ' True.
            If Not tbl_MstRegion_Temp_Changes Is Nothing Or Not tbl_MstRegionprop_Changes Is Nothing Or Not tbl_MstRegionbranch_Changes Is Nothing Then
                ErrorCode = MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Select Case ErrorCode
                    Case DialogResult.Yes
                        RaiseEvent FormBeforeSave(objStatus)
                        dbConn.Open()
                        dbTrans = dbConn.BeginTransaction
                        Try
                            ' As in uiMstRegion_Save, the state is read before the sub-saves and
                            ' the AcceptChanges calls.
                            MasterDataState = Me.tbl_MstRegion_Temp.Rows(0).RowState

                            objStatus = Me.tbl_MstRegion_Temp.Rows(0).Item("region_id")
                            If Not tbl_MstRegion_Temp_Changes Is Nothing Then
                                ReturnStatus = Me.uiMstRegion_SaveMaster(dbConn, dbTrans, objStatus, tbl_MstRegion_Temp_Changes, MasterDataState)
                                If ReturnStatus = False Then
                                    Throw New System.Exception("Cannot Save Master Data")
                                End If
                            End If
                            If Not tbl_MstRegionprop_Changes Is Nothing Then
                                ' Assigns the saved master id to added lines in the bound table
                                ' before the lines are saved.
                                For j = 0 To Me.tbl_MstRegionprop.Rows.Count - 1
                                    If Me.tbl_MstRegionprop.Rows(j).RowState = DataRowState.Added Then
                                        Me.tbl_MstRegionprop.Rows(j)("region_id") = objStatus
                                    End If
                                Next
                                ReturnStatus = Me.uiMstRegion_SaveDetil(dbConn, dbTrans, objStatus, tbl_MstRegionprop_Changes, MasterDataState)
                                If ReturnStatus = False Then
                                    Throw New System.Exception("Cannot Save Detil Data")
                                End If
                            End If

                            If Not tbl_MstRegionbranch_Changes Is Nothing Then
                                For j = 0 To Me.tbl_MstRegionbranch.Rows.Count - 1
                                    If Me.tbl_MstRegionbranch.Rows(j).RowState = DataRowState.Added Then
                                        Me.tbl_MstRegionbranch.Rows(j)("region_id") = objStatus
                                    End If
                                Next
                                ReturnStatus = Me.uiMstRegion_SaveRegionBranch(dbConn, dbTrans, objStatus, tbl_MstRegionbranch_Changes, MasterDataState)
                                If ReturnStatus = False Then
                                    Throw New System.Exception("Cannot Save Detil Data")
                                End If
                            End If


                            dbTrans.Commit()
                            Me.tbl_MstRegion_Temp.AcceptChanges()
                            Me.tbl_MstRegionprop.AcceptChanges()
                            Me.tbl_MstRegionbranch.AcceptChanges()
                            ' A new record is merged into the list and becomes the last binding
                            ' position. An edited record updates the list row at the current
                            ' position.
                            If MasterDataState = DataRowState.Added Then
                                Me.tbl_MstRegion.Merge(Me.tbl_MstRegion_Temp)
                                Me.BindingContext(Me.tbl_MstRegion).Position = Me.BindingContext(Me.tbl_MstRegion).Count
                            ElseIf MasterDataState = DataRowState.Modified Then
                                Dim CurPo As Integer = Me.BindingContext(Me.tbl_MstRegion).Position
                                clsUtil.UpdateDataRow(Me.tbl_MstRegion, CurPo, Me.tbl_MstRegion_Temp.Rows(0))
                            End If

                            r = uiBase.FormSaveResult.SaveSuccess
                            MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Batal = True
                        Catch ex As Exception
                            dbTrans.Rollback()
                            r = uiBase.FormSaveResult.SaveError
                            MessageBox.Show("Data Cannot Be Saved" & Chr(13) & Chr(10) & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            ' A failed save returns False, so the caller stays on the current
                            ' record with the edits still pending.
                            Batal = False
                        Finally
                            dbConn.Close()
                        End Try
                        RaiseEvent FormAfterSave(objStatus, r)

                    Case DialogResult.No
                        Batal = True
                    ' Cancel skips the save and returns False, which stops the move.
                    Case DialogResult.Cancel
                        Batal = False

                        Exit Function
                End Select
            End If
        End If
        Return Batal
    End Function

    Private Function uiMstRegion_FormError() As Boolean
        Dim r As Boolean

        Try
        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return True
        End Try
        Return r
    End Function

    ''' <summary>
    ''' Puts the manual-ID placeholder in the ID box, makes it editable and colours it red to show
    ''' the id is still to be entered.
    ''' </summary>
    Private Sub uiMstRegion_FormAfterNew(ByVal result As Object) Handles Me.FormAfterNew
        Me.obj_Region_id.Text = Me.InitID_Manual
        Me.obj_Region_id.ReadOnly = False
        obj_Region_id_Changecolor(Me.obj_Region_id, Color.LightCoral, Color.DarkRed, True)

    End Sub
    ''' <summary>
    ''' An opened record's id is fixed, so the box is locked and shown green.
    ''' </summary>
    Private Sub uiMstRegion_FormAfterOpenRow(ByRef id As Object) Handles Me.FormAfterOpenRow
        Me.obj_Region_id.ReadOnly = True
        obj_Region_id_Changecolor(Me.obj_Region_id, Color.PaleGreen, Color.DarkGreen, True)

    End Sub
    ''' <summary>
    ''' After any save attempt, the ID box is locked and set to grey.
    ''' </summary>
    Private Sub uiMstRegion_FormAfterSave(ByRef id As Object, ByVal result As FormSaveResult) Handles Me.FormAfterSave
        Me.obj_Region_id.ReadOnly = True
        Me.obj_Region_id.BackColor = Color.Gainsboro
    End Sub

    ''' <summary>
    ''' A new record may only pick a group region as its parent, so the combo source is refilled
    ''' with groups before the blank row is bound.
    ''' </summary>
    Private Sub uiMstRegion_FormBeforeNew(ByRef result As Object) Handles Me.FormBeforeNew
        Me.obj_Region_id.ReadOnly = False
        Me.obj_Region_id.BackColor = Color.White
        Me.DataFillFromCache(Me.tbl_MstRegion_parent, "adm03_MstRegion_SelectComboDefault", "region_isgroup=1")
        Me.ComboLink(Me.obj_Region_parent, "region_id", "region_name", Me.tbl_MstRegion_parent, True)
    End Sub
    ''' <summary>
    ''' When opening an existing record, the parent list holds group regions plus the region with id
    ''' '0'.
    ''' </summary>
    Private Sub uiMstRegion_FormBeforeOpenRow(ByRef id As Object) Handles Me.FormBeforeOpenRow
        Me.DataFillFromCache(Me.tbl_MstRegion_parent, "adm03_MstRegion_SelectComboDefault", "region_id='0' OR region_isgroup=1")
        Me.ComboLink(Me.obj_Region_parent, "region_id", "region_name", Me.tbl_MstRegion_parent, True)
    End Sub
    ''' <summary>
    ''' Reads browser parameters, lays out the grids, binds the list, fills the combo sources, binds
    ''' the edit fields to the empty Temp table and sets the toolbar for the list tab.
    ''' </summary>
    Private Sub uiMstRegion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim Param As New Collection
        If Not Me.Browser Is Nothing Then
            Param = Me.GetParameterCollection(Me.Parameter)
            _PROGID = GetValueFromParameter(Param, "PROGID")
            _SESSIONID = GetValueFromParameter(Param, "SESSIONID")
            _CHANNEL = GetValueFromParameter(Param, "CHANNEL")
            _CHANNEL_CANBE_CHANGED = GetBolValueFromParameter(Param, "CHANNEL_CANBE_CHANGED")
            _CHANNEL_CANBE_BROWSED = GetBolValueFromParameter(Param, "CHANNEL_CANBE_BROWSED")
        End If

        InitLayoutUI()
        Me.DgvMstRegion.DataSource = Me.tbl_MstRegion
        ' And binds tighter than Or here. Combos are filled when a browser is present and the
        ' control is named MainControl, or when there is no browser and the application's product
        ' name differs from the one tested.
        If Not Me.Browser Is Nothing And Me.Name = "MainControl" Or Me.Browser Is Nothing And Not Application.ProductName = "TransBrowser" Then
            Me.MergeProgramSetting(_PROGID)

            Me.DataFillFromCache(Me.tbl_MstRegion_parent, "adm03_MstRegion_SelectComboDefault", "")
            Me.DataFillFromCache(Me.tbl_MstStrukturunit_parent, "adm03_MstStrukturunit_SelectComboDefault", "")

            Me.ComboLink(Me.obj_Region_parent, "region_id", "region_name", Me.tbl_MstRegion_parent, True)
            Me.ComboLink(Me.obj_Strukturunit_id, "strukturunit_id", "strukturunit_name", Me.tbl_MstStrukturunit_parent, True)


        End If

        ' Stop then Start leaves exactly one binding per field control, bound to the still empty
        ' tbl_MstRegion_Temp.
        Me.BindingStop()
        Me.BindingStart()

        ' Matches the list tab's toolbar state in ftabMain_SelectedIndexChanged, since the form
        ' opens on tab 0.
        Me.tbtnSave.Enabled = False
        Me.tbtnDel.Enabled = False
        Me.tbtnLoad.Enabled = True
        Me.tbtnRowAdd.Enabled = False
        Me.tbtnRowDel.Enabled = False
        Me.tbtnQuery.Enabled = True

        Me.chkSearchChannel.Enabled = Me._CHANNEL_CANBE_CHANGED
        Me.cboSearchChannel.Enabled = Me._CHANNEL_CANBE_BROWSED

    End Sub

    ''' <summary>
    ''' Switches toolbar buttons and tab colours. Entering tab 1 opens the list's current row, or
    ''' starts a new record when the list has none.
    ''' </summary>
    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged
        Select Case Me.ftabMain.SelectedIndex
            Case 0  'Table Tampil Data
                Me.tbtnSave.Enabled = False
                Me.tbtnDel.Enabled = False
                Me.tbtnLoad.Enabled = True
                Me.tbtnQuery.Enabled = True
                Me.tbtnRowAdd.Enabled = False
                Me.tbtnRowDel.Enabled = False
                Me.ftabMain.TabPages(0).BackColor = Color.WhiteSmoke
                Me.ftabMain.TabPages(1).BackColor = Color.Gainsboro
            Case 1  'Table Data
                Me.tbtnSave.Enabled = True
                Me.tbtnDel.Enabled = True
                Me.tbtnLoad.Enabled = False
                Me.tbtnQuery.Enabled = False
                Me.tbtnRowAdd.Enabled = True
                Me.tbtnRowDel.Enabled = True
                Me.ftabMain.TabPages(0).BackColor = Color.Gainsboro
                Me.ftabMain.TabPages(1).BackColor = Color.WhiteSmoke
                If DgvMstRegion.CurrentRow Is Nothing = False Then
                    Me.uiMstRegion_OpenRow(Me.DgvMstRegion.CurrentRow.Index)
                Else
                    Me.uiMstRegion_NewData()
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Asks about pending edits before the list tab is shown. Setting e.Cancel keeps the edit tab
    ''' open after a Cancel answer or a failed save.
    ''' </summary>
    Private Sub ftabMain_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles ftabMain.Selecting
        Select Case Me.ftabMain.SelectedIndex
            Case 0 'Table Tampil Data
                Dim Message As String
                Dim ConfirmChangeResult As Boolean
                Message = "Data has been changed. " & Chr(13) & Chr(10) & _
                    "Save data changes ?"
                ConfirmChangeResult = Me.uiMstRegion_ConfirmSaveBeforeMove(Message)
                If ConfirmChangeResult = False Then
                    e.Cancel = True
                End If
            Case 1 'Table Data
        End Select

    End Sub

    ''' <summary>
    ''' Clicks on header cells have a negative index and are ignored. Switching to tab 1 lets
    ''' SelectedIndexChanged open the row.
    ''' </summary>
    Private Sub DgvMstRegion_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstRegion.CellDoubleClick
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then Exit Sub
        If Me.DgvMstRegion.CurrentRow Is Nothing = False Then
            Me.ftabMain.SelectedIndex = 1
        End If
    End Sub

    ''' <summary>
    ''' Ticked branches are shown light blue and the rest white. A value that CBool cannot convert
    ''' throws, and the empty catch leaves that row's colour unchanged.
    ''' </summary>
    Private Sub DgvMstRegionbranch_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DgvMstRegionbranch.CellFormatting
        Dim dgvBr As DataGridView = DirectCast(sender, DataGridView)
        Dim row As DataGridViewRow = dgvBr.Rows(e.RowIndex)
        Dim ch As Boolean

        Try
            ch = CBool(row.Cells("selected").Value)
            If ch = True Then
                row.DefaultCellStyle.BackColor = Color.LightBlue
            Else
                row.DefaultCellStyle.BackColor = Color.White
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs once for each cell painted. Group regions use a bold font, and the region_name cell
    ''' also sets the whole row's colours and an indent taken from the length of region_path.
    ''' </summary>
    Private Sub DgvMstRegion_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DgvMstRegion.CellFormatting
        Dim i, j, r As Integer
        Dim ColName As String
        Dim row As DataGridViewRow
        Dim DesignTypeChar As Integer

        Dim dgvMstRg As DataGridView = DirectCast(sender, DataGridView)
        r = e.RowIndex
        j = e.ColumnIndex

        ColName = dgvMstRg.Columns(j).Name
        Dim naFont As New Font("Microsoft Sans Serif", 8.0!)
        Dim DataGroup As Boolean

        DataGroup = CBool(dgvMstRg("region_isgroup", r).Value)
        If DataGroup = True Then
            naFont = New Font("Microsoft Sans Serif", 8.0!, FontStyle.Bold)
        End If

        If ColName = "region_name" Then
            Dim DgvCellName As DataGridViewCell = dgvMstRg("region_name", r)
            Dim RowPath As String = clsUtil.IsDbNull(dgvMstRg("region_path", r).Value, 0)
            ' The depth is the path length divided by the ID box's MaxLength, rounded. For a path
            ' three times MaxLength long, i is 3 and the left padding is 2 + 2 × 15 = 32. Depths 0
            ' and 1 both get padding 2.
            DesignTypeChar = Math.Round(RowPath.Length / Me.obj_Region_id.MaxLength)
            i = DesignTypeChar
            Dim naPadLeft As Object = 2 + (IIf(i > 0, i - 1, i) * 15)
            DgvCellName.Style.Font = naFont
            DgvCellName.Style.Padding = New Padding(naPadLeft, 2, 2, 2)


            row = dgvMstRg.Rows(r)
            ' Non-group rows are shown mint. Group rows are coloured by depth: 1 light sea green,
            ' 2 turquoise, anything else pale turquoise.
            If dgvMstRg("region_isgroup", r).Value = 0 Then
                row.DefaultCellStyle.BackColor = Color.MintCream
            Else
                Select Case i
                    Case 1
                        row.DefaultCellStyle.BackColor = Color.LightSeaGreen
                    Case 2
                        row.DefaultCellStyle.BackColor = Color.Turquoise
                    Case Else
                        row.DefaultCellStyle.BackColor = Color.PaleTurquoise
                End Select
            End If

            ' Disabled regions are drawn in light grey text.
            If dgvMstRg("region_isdisabled", r).Value = 0 Then
                row.DefaultCellStyle.ForeColor = Color.Black
            Else
                row.DefaultCellStyle.ForeColor = Color.LightGray
            End If
        End If
        ' Only the bold or normal font is applied to the id cell. Its colours come from the row
        ' style set by the region_name cell.
        If ColName = "region_id" Then
            Dim DgvCellName As DataGridViewCell = dgvMstRg("region_id", r)
            DgvCellName.Style.Font = naFont

        End If

    End Sub
    'TextBox KeyUp

    Private Sub obj_Region_id_Changecolor(ByVal sender As Object, ByVal DefaultBackColor As Color, ByVal DefaultForeColor As Color, Optional ByVal AutoSetDefault As Boolean = False)
        ' With AutoSetDefault set, the given colours are applied as they are. Otherwise the box
        ' turns green once its text length reaches MaxLength, and red while shorter.
        Dim _txt As TextBox = CType(sender, TextBox)
        Dim _bKeys As Integer = _txt.Text.Length
        If AutoSetDefault = True Then
            _txt.BackColor = DefaultBackColor
            _txt.ForeColor = DefaultForeColor
        Else
            If _bKeys >= _txt.MaxLength Then
                _txt.BackColor = Color.PaleGreen
                _txt.ForeColor = Color.DarkGreen
            Else
                _txt.BackColor = Color.LightCoral
                _txt.ForeColor = Color.DarkRed
            End If
        End If
    End Sub

    ''' <summary>
    ''' Recolours the ID box on each key release unless it still shows the manual-ID placeholder.
    ''' </summary>
    Private Sub obj_Region_id_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles obj_Region_id.KeyUp
        Dim _txt As TextBox = CType(sender, TextBox)
        If _txt.Text = Me.InitID_Manual Then Exit Sub
        Me.obj_Region_id_Changecolor(sender, Color.White, Color.Black, False)
    End Sub

#End Region

#Region "Create Table First"

#End Region

#Region "Get Parameter"

#End Region

    
End Class
