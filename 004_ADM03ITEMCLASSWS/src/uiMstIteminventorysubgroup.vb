' Maintains item inventory subgroup records through a web service on a two-tab form: tab 0 holds a
' read-only list grid, and tab 1 holds detail controls bound to a one-row working table. Load
' reads launch parameters, sets up the service proxy, fills the lookup tables and combos, then
' binds the detail controls. The toolbar overrides lead to Retrieve, NewData, Save, Delete and the
' First/Prev/Next/Last navigators. Opening a row fetches it from the service into
' tbl_MstIteminventorysubgroup_Temp and rebinds the controls. Leaving the detail tab or moving
' between records first goes through ConfirmSaveBeforeMove, which may save. New records pass
' through the FormBeforeNew and FormAfterNew handlers, which run a dialog and seed the working
' row.
Imports ADM03ITEMCLASSWS.clsUtil
Imports FlatTabControl


''' <summary>
''' Inherits toolbar handling from uiBase. Each btn*_Click override does its own work first and then
''' returns the base handler's result.
''' </summary>
Public Class uiMstIteminventorysubgroup
    Inherits uiBase
    ''' <summary>
    ''' Used as the caption of every message box this form shows.
    ''' </summary>
    Const mUiName As String = "MstIteminventorysubgroup"

    Const SHOW_SAVE_CONFIRMATION As Boolean = True

    ''' <summary>
    ''' These shadowed events are raised by this class's own methods and handled by the Handles Me.*
    ''' subs near the end of the class. ByRef lets a handler pass a value back: FormBeforeNew puts
    ''' the new-record dialog's result there, and NewData then forwards it to FormAfterNew.
    ''' </summary>
    Private Shadows Event FormBeforeOpenRow(ByRef id As Object)
    Private Shadows Event FormAfterOpenRow(ByRef id As Object)
    Private Shadows Event FormBeforeSave(ByRef id As Object)
    Private Shadows Event FormAfterSave(ByRef id As Object, ByVal result As FormSaveResult)
    Friend Shadows Event FormBeforeNew(ByRef result As Object)
    Friend Shadows Event FormAfterNew(ByVal result As Object)
    Private Shadows Event FormBeforeDelete(ByRef id As Object)
    Private Shadows Event FormAfterDelete(ByRef id As Object)

    ''' <summary>
    ''' When False, ConfirmSaveBeforeMove returns True at once without checking for changes.
    ''' btnNew_Click clears it briefly so it can switch back to the list tab without a prompt.
    ''' </summary>
    Friend bolConfirmSaveBeforeMove As Boolean = True
    ''' <summary>
    ''' FormBeforeNew resets this flag to False. FormAfterNew sets it to True when the dialog
    ''' returns Nothing, and btnNew_Click then switches back to the list tab.
    ''' </summary>
    Friend bolCancelNewDialog As Boolean = False
    ''' <summary>
    ''' Placeholder text put in the ID box of a new record. The KeyUp handler leaves the box's
    ''' colours alone while its text still equals this value.
    ''' </summary>
    Private InitID_Manual As String = "#Manual"
    ''' <summary>
    ''' Follows the visibility of the search panel. While True, Retrieve restricts the list to the
    ''' configured type and subtype.
    ''' </summary>
    Private FILTER_QUERY_MODE As Boolean
    ''' <summary>
    ''' While True, moving between records on the detail tab skips the save prompt.
    ''' </summary>
    Private DATA_ISLOCKED As Boolean

    Private objFormError As ErrorProvider = New ErrorProvider

    Friend tbl_MstChannelSearch As DataTable = New DataTable
    ''' <summary>
    ''' Snapshot of GetDataTableSize for the working table. NewData takes it after adding the blank
    ''' row, and FormAfterNew takes it again after seeding that row. ConfirmSaveBeforeMove compares
    ''' against it to detect user edits.
    ''' </summary>
    Friend tbl_MstIteminventorysubgroup_Temp_Size As Long
    ''' <summary>
    ''' List table shown by the grid and filled by Retrieve. Rows saved as new are merged into it,
    ''' and deletes remove rows from it.
    ''' </summary>
    Friend tbl_MstIteminventorysubgroup As DataTable = CreateTblMstIteminventorysubgroup()
    ''' <summary>
    ''' Working table for the detail tab, holding either one new row or the row loaded by
    ''' OpenRowMaster. OpenRowMaster replaces this reference with the table returned by the service,
    ''' so the control bindings have to be rebuilt after every open.
    ''' </summary>
    Friend tbl_MstIteminventorysubgroup_Temp As DataTable = CreateTblMstIteminventorysubgroup()
    ''' <summary>
    ''' Type, subtype and region lookup tables. Load fills them, and they are passed to the
    ''' new-record dialog and linked to the form combos.
    ''' </summary>
    Friend tbl_MstIteminventoryType_FormHeader As DataTable = New DataTable
    Friend tbl_MstIteminventorySubType_FormHeader As DataTable = New DataTable
    Friend tbl_MstRegion_FormHeader As DataTable = New DataTable
    ''' <summary>
    ''' A separate copy of the region lookup, made in Load, so the grid's region column and the
    ''' form's region combo each get their own data source.
    ''' </summary>
    Friend tbl_MstRegion_GridHeader As DataTable = New DataTable
    ''' <summary>
    ''' Parent-subgroup combo source. It is refilled from cache with one filter before a new record
    ''' and a different filter before a row is opened.
    ''' </summary>
    Private tbl_MstIteminventorysubgroup_parent As DataTable = New DataTable
    ''' <summary>
    ''' Web service proxy. Load sets its Url and, unless the proxy setting is "noproxy", a WebProxy.
    ''' </summary>
    Friend wsDataset As New adm03itemclass.wsADM03ITEMCLASS

    Friend proxyObject As Net.WebProxy

    ''' <summary>
    ''' Shown around OpenRow. OpenRowMaster writes a status message to it while loading.
    ''' </summary>
    Public WithEvents fLoadingIndicator As frmLoading = New frmLoading

    ''' <summary>
    ''' These defaults stay in effect unless Load finds a Browser host and overwrites them from the
    ''' launch parameters.
    ''' </summary>
    Public _PROGID As String = ""
    Public _SESSIONID As String = ""
    Public _CHANNEL As String = "KSN"
    Public _CHANNEL_CANBE_CHANGED As Boolean = False
    Public _CHANNEL_CANBE_BROWSED As Boolean = False
    Public _ITEMINVENTORYTYPE As String = "INV"
    Public _ITEMINVENTORYSUBTYPE As String = "INVFBFG"

    ''' <summary>
    ''' Builds the schema shared by the list table and the working table. Its column names must
    ''' match the grid columns, the detail bindings and the names the service uses. The defaults
    ''' give AddNew a row with "0" ids and account codes, empty text fields and False flags. The
    ''' integer 0 set on the Boolean columns is converted to False.
    ''' </summary>
    Private Function CreateTblMstIteminventorysubgroup() As DataTable
        Dim tbl As DataTable
        tbl = New DataTable
        tbl.Columns.Clear()
        tbl.Columns.Add(New DataColumn("region_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventorytype_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventorysubtype_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventorygroup_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventorysubgroup_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventorysubgroup_line", GetType(Long)))
        tbl.Columns.Add(New DataColumn("iteminventorysubgroup_name", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventorysubgroup_nameshort", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventorysubgroup_descr", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventorysubgroup_isgroup", GetType(Boolean)))
        tbl.Columns.Add(New DataColumn("iteminventorysubgroup_parent", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventorysubgroup_path", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventorysubgroup_isdisabled", GetType(Boolean)))
        tbl.Columns.Add(New DataColumn("iteminventorysubgroup_createby", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventorysubgroup_createdate", GetType(DateTime)))
        tbl.Columns.Add(New DataColumn("iteminventorysubgroup_modifyby", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventorysubgroup_modifydate", GetType(DateTime)))
        tbl.Columns.Add(New DataColumn("budgetacc_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("acc_id_buy", GetType(String)))
        tbl.Columns.Add(New DataColumn("acc_id_sale", GetType(String)))
        tbl.Columns.Add(New DataColumn("acc_id_saledisc", GetType(String)))
        tbl.Columns.Add(New DataColumn("rowid", GetType(String)))
        tbl.Columns("region_id").DefaultValue = "0"
        tbl.Columns("iteminventorytype_id").DefaultValue = "0"
        tbl.Columns("iteminventorysubtype_id").DefaultValue = "0"
        tbl.Columns("iteminventorygroup_id").DefaultValue = ""
        tbl.Columns("iteminventorysubgroup_id").DefaultValue = ""
        tbl.Columns("iteminventorysubgroup_line").DefaultValue = 0
        tbl.Columns("iteminventorysubgroup_name").DefaultValue = ""
        tbl.Columns("iteminventorysubgroup_nameshort").DefaultValue = ""
        tbl.Columns("iteminventorysubgroup_descr").DefaultValue = ""
        tbl.Columns("iteminventorysubgroup_isgroup").DefaultValue = 0
        tbl.Columns("iteminventorysubgroup_parent").DefaultValue = "0"
        tbl.Columns("iteminventorysubgroup_path").DefaultValue = ""
        tbl.Columns("iteminventorysubgroup_isdisabled").DefaultValue = 0
        tbl.Columns("iteminventorysubgroup_createby").DefaultValue = ""
        ' Now is evaluated once, when the table is built, so every row added to this table later
        ' gets that same moment as its default create and modify date.
        tbl.Columns("iteminventorysubgroup_createdate").DefaultValue = Now
        tbl.Columns("iteminventorysubgroup_modifyby").DefaultValue = ""
        tbl.Columns("iteminventorysubgroup_modifydate").DefaultValue = Now
        tbl.Columns("budgetacc_id").DefaultValue = "0"
        tbl.Columns("acc_id_buy").DefaultValue = "0"
        tbl.Columns("acc_id_sale").DefaultValue = "0"
        tbl.Columns("acc_id_saledisc").DefaultValue = "0"
        tbl.Columns("rowid").DefaultValue = ""
        CreateTblMstIteminventorysubgroup = tbl
    End Function

    ''' <summary>
    ''' Toggles the search panel. The filter flag and the button's check state follow the new
    ''' visibility, so the next Load either applies the type/subtype filter or drops it.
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
        btnQuery_Click = MyBase.btnQuery_Click
    End Function

    ''' <summary>
    ''' From the list tab, this switches to the detail tab. That switch fires SelectedIndexChanged,
    ''' which opens the current grid row, or starts a new record itself when there is no current
    ''' row. From the detail tab, it first asks whether to save, and a Cancel or a failed save
    ''' aborts.
    ''' </summary>
    Public Overrides Function btnNew_Click() As Boolean
        Dim iAnswer As Boolean
        Dim strMessage As String
        Dim bolIsGridActive As Boolean
        Me.Cursor = Cursors.WaitCursor
        bolIsGridActive = False
        If ftabMain.SelectedIndex = 0 Then
            ftabMain.SelectedIndex = 1
            ' With no current row, SelectedIndexChanged has already run NewData, so this flag
            ' stops a second dialog. With a current row, that row was opened first, and NewData
            ' below replaces it.
            If DgvMstIteminventorysubgroup.CurrentRow Is Nothing Then
                bolIsGridActive = True
            End If
        Else
            strMessage = "Data has been changed. " & vbCrLf & "Save data changes ?"
            iAnswer = uiMstIteminventorysubgroup_ConfirmSaveBeforeMove(strMessage)

            If iAnswer = False Then
                Me.Cursor = Cursors.Arrow
                Exit Function
            End If
        End If
        If bolIsGridActive = False Then
            uiMstIteminventorysubgroup_NewData()
        End If

        ' When the dialog was cancelled, the save check is switched off just long enough to return
        ' to the list tab without a prompt, then switched back on.
        If bolCancelNewDialog = True Then
            bolConfirmSaveBeforeMove = False
            ftabMain.SelectedIndex = 0
            bolConfirmSaveBeforeMove = True
        End If

        Me.Cursor = Cursors.Arrow
        btnNew_Click = MyBase.btnNew_Click
    End Function

    ''' <summary>
    ''' Reloads the list from the service using the current filter and the channel chosen in the
    ''' search combo.
    ''' </summary>
    Public Overrides Function btnLoad_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstIteminventorysubgroup_Retrieve()
        Me.Cursor = Cursors.Arrow
        btnLoad_Click = MyBase.btnLoad_Click
    End Function

    ''' <summary>
    ''' If FormError returns True, the save is skipped and True is returned straight away.
    ''' </summary>
    Public Overrides Function btnSave_Click() As Boolean
        If uiMstIteminventorysubgroup_FormError() Then
            Return True
        End If
        Me.Cursor = Cursors.WaitCursor
        uiMstIteminventorysubgroup_Save()
        Me.Cursor = Cursors.Arrow
        btnSave_Click = MyBase.btnSave_Click
    End Function

    Public Overrides Function btnPrint_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstIteminventorysubgroup_Print()
        Me.Cursor = Cursors.Arrow
        btnPrint_Click = MyBase.btnPrint_Click
    End Function

    Public Overrides Function btnDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstIteminventorysubgroup_Delete()
        Me.Cursor = Cursors.Arrow
        btnDel_Click = MyBase.btnDel_Click
    End Function

    ''' <summary>
    ''' The row add and row delete buttons are hidden by InitLayoutUI. These two overrides do no row
    ''' work of their own.
    ''' </summary>
    Public Overrides Function btnRowAdd_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Me.Cursor = Cursors.Arrow
        btnRowAdd_Click = MyBase.btnFirst_Click
    End Function

    Public Overrides Function btnRowDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Me.Cursor = Cursors.Arrow
        btnRowDel_Click = MyBase.btnFirst_Click
    End Function

    ''' <summary>
    ''' The four navigation overrides only wrap the matching navigator in a wait cursor. Each
    ''' navigator does its own save check and row reload.
    ''' </summary>
    Public Overrides Function btnFirst_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstIteminventorysubgroup_First()
        Me.Cursor = Cursors.Arrow
        btnFirst_Click = MyBase.btnFirst_Click
    End Function

    Public Overrides Function btnPrev_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstIteminventorysubgroup_Prev()
        Me.Cursor = Cursors.Arrow
        btnPrev_Click = MyBase.btnPrev_Click
    End Function

    Public Overrides Function btnNext_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstIteminventorysubgroup_Next()
        Me.Cursor = Cursors.Arrow
        btnNext_Click = MyBase.btnNext_Click
    End Function

    Public Overrides Function btnLast_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstIteminventorysubgroup_Last()
        Me.Cursor = Cursors.Arrow
        btnLast_Click = MyBase.btnLast_Click
    End Function

    ''' <summary>
    ''' The column names set here are the names DeleteRow, OpenRow and Load use to find cells and
    ''' columns, so renaming one breaks those lookups. The region column is a combo column whose
    ''' item list Load attaches later.
    ''' </summary>
    Private Function FormatDgvMstIteminventorysubgroup(ByRef objDgv As DataGridView) As Boolean
        objDgv.Columns.Clear()
        objDgv.Columns.AddRange(CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "iteminventorysubgroup_id", "ID", "iteminventorysubgroup_id", 100), _
                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "iteminventorysubgroup_line", "Line", "iteminventorysubgroup_line", 30), _
                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "iteminventorysubgroup_name", "Name", "iteminventorysubgroup_name", 100), _
                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "iteminventorysubgroup_descr", "Descr", "iteminventorysubgroup_descr", 100), _
                                CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "iteminventorysubgroup_isdisabled", "Dis", "iteminventorysubgroup_isdisabled", 30), _
                                CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "iteminventorysubgroup_isgroup", "Group", "iteminventorysubgroup_isgroup", 40), _
                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "iteminventorysubgroup_parent", "Parent", "iteminventorysubgroup_parent", 50), _
                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "iteminventorysubgroup_path", "Path", "iteminventorysubgroup_path", 100), _
                                CreateDataGridViewColumn(New DataGridViewComboBoxColumn, "region_id", "Region", "region_id", 100), _
                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "iteminventorytype_id", "Type", "iteminventorytype_id", 100), _
                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "iteminventorysubtype_id", "SubType", "iteminventorysubtype_id", 100), _
                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "iteminventorygroup_id", "Group", "iteminventorygroup_id", 100), _
                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "iteminventorysubgroup_createby", "Create By", "iteminventorysubgroup_createby", 100), _
                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "iteminventorysubgroup_createdate", "Create Date", "iteminventorysubgroup_createdate", 100), _
                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "budgetacc_id", "Budget Acc", "budgetacc_id", 100), _
                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "acc_id_buy", "Acc Buy", "acc_id_buy", 100), _
                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "acc_id_sale", "Acc Sale", "acc_id_sale", 100), _
                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "acc_id_saledisc", "Acc Saledisc", "acc_id_saledisc", 100))
        ' Turning off auto-generation keeps unlisted table columns such as nameshort, the modify
        ' fields and rowid out of the grid. InitLayoutUI runs this before Load assigns the
        ' DataSource.
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False
        objDgv.AutoGenerateColumns = False
        ' The grid is used only to pick a row, and all editing happens on the detail tab. Full-row
        ' selection lets navigation target a row through any cell.
        objDgv.ReadOnly = True
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
    End Function

    Private Function InitLayoutUI() As Boolean
        ' The anchor flags are separate bits, so adding each one once gives Top, Bottom, Left and
        ' Right together. Adding the same flag twice would carry into another bit.
        ftabMain.Anchor = AnchorStyles.Bottom
        ftabMain.Anchor += AnchorStyles.Top
        ftabMain.Anchor += AnchorStyles.Right
        ftabMain.Anchor += AnchorStyles.Left
        ftabMain.TabPages(1).BackColor = Color.Gainsboro

        ' The search panel docks above the list and starts hidden here. Load shows it again when
        ' it turns query mode on.
        PnlDfSearch.Dock = DockStyle.Top
        PnlDfSearch.Visible = False
        PnlDfMain.Dock = DockStyle.Fill
        DgvMstIteminventorysubgroup.Dock = DockStyle.Fill
        FormatDgvMstIteminventorysubgroup(DgvMstIteminventorysubgroup)
        tbtnRowAdd.Visible = False
        tbtnRowDel.Visible = False
        ToolStripSeparator4.Visible = False
    End Function

    ''' <summary>
    ''' Clears every detail binding. It must run before BindingStart, because WinForms rejects a
    ''' second binding to the same control property.
    ''' </summary>
    Private Function BindingStop() As Boolean
        obj_Region_id.DataBindings.Clear()
        obj_Iteminventorytype_id.DataBindings.Clear()
        obj_Iteminventorysubtype_id.DataBindings.Clear()
        obj_Iteminventorygroup_id.DataBindings.Clear()
        obj_Iteminventorysubgroup_id.DataBindings.Clear()
        obj_Iteminventorysubgroup_line.DataBindings.Clear()
        obj_Iteminventorysubgroup_name.DataBindings.Clear()
        obj_Iteminventorysubgroup_nameshort.DataBindings.Clear()
        obj_Iteminventorysubgroup_descr.DataBindings.Clear()
        obj_Iteminventorysubgroup_isdisabled.DataBindings.Clear()
        obj_Iteminventorysubgroup_isgroup.DataBindings.Clear()
        obj_Iteminventorysubgroup_parent.DataBindings.Clear()
        obj_Iteminventorysubgroup_path.DataBindings.Clear()
        obj_Iteminventorysubgroup_createby.DataBindings.Clear()
        obj_Iteminventorysubgroup_createdate.DataBindings.Clear()
        obj_Iteminventorysubgroup_modifyby.DataBindings.Clear()
        obj_Iteminventorysubgroup_modifydate.DataBindings.Clear()
        obj_Budgetacc_id.DataBindings.Clear()
        obj_Acc_id_buy.DataBindings.Clear()
        obj_Acc_id_sale.DataBindings.Clear()
        obj_Acc_id_saledisc.DataBindings.Clear()
        obj_Rowid.DataBindings.Clear()
        Return True
    End Function

    ''' <summary>
    ''' Binds the detail controls to whatever table tbl_MstIteminventorysubgroup_Temp refers to at
    ''' this moment. Combos bind SelectedValue, check boxes bind Checked, and the rest bind Text.
    ''' Since OpenRowMaster swaps the table reference, calling this again is how the controls follow
    ''' the new table.
    ''' </summary>
    Private Function BindingStart() As Boolean
        obj_Region_id.DataBindings.Add(New Binding("SelectedValue", tbl_MstIteminventorysubgroup_Temp, "region_id"))
        obj_Iteminventorytype_id.DataBindings.Add(New Binding("Text", tbl_MstIteminventorysubgroup_Temp, "iteminventorytype_id"))
        obj_Iteminventorysubtype_id.DataBindings.Add(New Binding("Text", tbl_MstIteminventorysubgroup_Temp, "iteminventorysubtype_id"))
        obj_Iteminventorygroup_id.DataBindings.Add(New Binding("Text", tbl_MstIteminventorysubgroup_Temp, "iteminventorygroup_id"))
        obj_Iteminventorysubgroup_id.DataBindings.Add(New Binding("Text", tbl_MstIteminventorysubgroup_Temp, "iteminventorysubgroup_id"))
        obj_Iteminventorysubgroup_line.DataBindings.Add(New Binding("Text", tbl_MstIteminventorysubgroup_Temp, "iteminventorysubgroup_line"))
        obj_Iteminventorysubgroup_name.DataBindings.Add(New Binding("Text", tbl_MstIteminventorysubgroup_Temp, "iteminventorysubgroup_name"))
        obj_Iteminventorysubgroup_nameshort.DataBindings.Add(New Binding("Text", tbl_MstIteminventorysubgroup_Temp, "iteminventorysubgroup_nameshort"))
        obj_Iteminventorysubgroup_descr.DataBindings.Add(New Binding("Text", tbl_MstIteminventorysubgroup_Temp, "iteminventorysubgroup_descr"))
        obj_Iteminventorysubgroup_isdisabled.DataBindings.Add(New Binding("Checked", tbl_MstIteminventorysubgroup_Temp, "iteminventorysubgroup_isdisabled"))
        obj_Iteminventorysubgroup_isgroup.DataBindings.Add(New Binding("Checked", tbl_MstIteminventorysubgroup_Temp, "iteminventorysubgroup_isgroup"))
        obj_Iteminventorysubgroup_parent.DataBindings.Add(New Binding("SelectedValue", tbl_MstIteminventorysubgroup_Temp, "iteminventorysubgroup_parent"))
        obj_Iteminventorysubgroup_path.DataBindings.Add(New Binding("Text", tbl_MstIteminventorysubgroup_Temp, "iteminventorysubgroup_path"))
        obj_Iteminventorysubgroup_createby.DataBindings.Add(New Binding("Text", tbl_MstIteminventorysubgroup_Temp, "iteminventorysubgroup_createby"))
        obj_Iteminventorysubgroup_createdate.DataBindings.Add(New Binding("Text", tbl_MstIteminventorysubgroup_Temp, "iteminventorysubgroup_createdate"))
        obj_Iteminventorysubgroup_modifyby.DataBindings.Add(New Binding("Text", tbl_MstIteminventorysubgroup_Temp, "iteminventorysubgroup_modifyby"))
        obj_Iteminventorysubgroup_modifydate.DataBindings.Add(New Binding("Text", tbl_MstIteminventorysubgroup_Temp, "iteminventorysubgroup_modifydate"))
        obj_Budgetacc_id.DataBindings.Add(New Binding("Text", tbl_MstIteminventorysubgroup_Temp, "budgetacc_id"))
        obj_Acc_id_buy.DataBindings.Add(New Binding("Text", tbl_MstIteminventorysubgroup_Temp, "acc_id_buy"))
        obj_Acc_id_sale.DataBindings.Add(New Binding("Text", tbl_MstIteminventorysubgroup_Temp, "acc_id_sale"))
        obj_Acc_id_saledisc.DataBindings.Add(New Binding("Text", tbl_MstIteminventorysubgroup_Temp, "acc_id_saledisc"))
        obj_Rowid.DataBindings.Add(New Binding("Text", tbl_MstIteminventorysubgroup_Temp, "rowid"))
        Return True
    End Function

    ''' <summary>
    ''' Shows the new-record dialog with the channel, the type and subtype, and the three lookup
    ''' tables. It returns whatever the dialog's OpenDialog returns. FormAfterNew reads that value
    ''' as a Collection holding an "ITEM_NEW" table, and treats Nothing as a cancel.
    ''' </summary>
    Friend Function OpenIteminventorysubgroupNew(ByVal ItemType As Object, ByVal ItemSubType As Object) As Object
        Dim objDialogNew As dlgMstIteminventorysubgroupNew = New dlgMstIteminventorysubgroupNew
        objDialogNew.StartPosition = FormStartPosition.CenterScreen
        objDialogNew.ShowInTaskbar = False
        objDialogNew.InitData(_CHANNEL, ItemType, ItemSubType, Me.tbl_MstIteminventoryType_FormHeader, Me.tbl_MstIteminventorySubType_FormHeader, Me.tbl_MstRegion_FormHeader)
        OpenIteminventorysubgroupNew = objDialogNew.OpenDialog(Me, Me, _CHANNEL)
    End Function

    ''' <summary>
    ''' Order matters here. FormBeforeNew runs the dialog and stores its result in idbaru. The
    ''' working table is then emptied so the new row is Rows(0), which FormAfterNew and both save
    ''' paths index. After the row is added, the snapshot is taken, and FormAfterNew seeds the row
    ''' and takes the snapshot again.
    ''' </summary>
    Private Function uiMstIteminventorysubgroup_NewData() As Boolean
        Dim idbaru As New Object
        RaiseEvent FormBeforeNew(idbaru)
        Me.tbl_MstIteminventorysubgroup_Temp.Clear()
        ' Commits any pending edit held by the currency manager before the new row is added.
        Me.BindingContext(Me.tbl_MstIteminventorysubgroup_Temp).EndCurrentEdit()
        Try
            ' AddNew fills the row from the column defaults set in
            ' CreateTblMstIteminventorysubgroup. EndCurrentEdit adds it to the table as an Added
            ' row.
            Me.BindingContext(Me.tbl_MstIteminventorysubgroup_Temp).AddNew()
            Me.BindingContext(Me.tbl_MstIteminventorysubgroup_Temp).EndCurrentEdit()
            tbl_MstIteminventorysubgroup_Temp_Size = GetDataTableSize(tbl_MstIteminventorysubgroup_Temp)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        RaiseEvent FormAfterNew(idbaru)
    End Function

    ''' <summary>
    ''' Builds a DataTable-style filter string and hands it to DataFill. With query mode on and the
    ''' default settings, the filter becomes iteminventorytype_id = 'INV' AND
    ''' iteminventorysubtype_id = 'INVFBFG'. With query mode off, it is empty. A single quote in a
    ''' value is doubled, so O'X becomes 'O''X'.
    ''' </summary>
    Private Function uiMstIteminventorysubgroup_Retrieve() As Boolean
        Dim iFilter, sFilter As String

        iFilter = ""
        sFilter = ""

        If Me.FILTER_QUERY_MODE Then
            ' The first clause always meets an empty string and gets no AND. The second clause
            ' always follows the first and is joined with AND.
            If sFilter = "" Then
                sFilter = sFilter & String.Format("iteminventorytype_id = '{0}'", Replace(Me._ITEMINVENTORYTYPE, "'", "''"))
            Else
                sFilter = sFilter & " AND " & String.Format("iteminventorytype_id = '{0}'", Replace(Me._ITEMINVENTORYTYPE, "'", "''"))
            End If
            If sFilter = "" Then
                sFilter = sFilter & String.Format("iteminventorysubtype_id = '{0}'", Replace(Me._ITEMINVENTORYSUBTYPE, "'", "''"))
            Else
                sFilter = sFilter & " AND " & String.Format("iteminventorysubtype_id = '{0}'", Replace(Me._ITEMINVENTORYSUBTYPE, "'", "''"))
            End If
        End If


        iFilter = sFilter
        ' The list is emptied before the fill, so a failed call leaves the grid empty and not
        ' stale. The grid is bound to this same table from Load onward.
        Me.tbl_MstIteminventorysubgroup.Clear()
        Try
            ' The channel comes from the search combo's SelectedValue, not from _CHANNEL, so a
            ' user allowed to browse channels can list another channel's records.
            Me.DataFill(tbl_MstIteminventorysubgroup, "adm03_MstIteminventorysubgroup_Select", iFilter, Me.cboSearchChannel.SelectedValue, "")
            Me.DgvMstIteminventorysubgroup.DataSource = tbl_MstIteminventorysubgroup
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Function
        End Try

    End Function

    ''' <summary>
    ''' Saves the working row through the service. EndCurrentEdit pushes pending control edits into
    ''' the row before GetChanges. When GetChanges returns Nothing, only the Nochanges message is
    ''' shown. FormAfterSave is raised on every path with Nochanges, SaveSuccess or SaveError.
    ''' </summary>
    Private Function uiMstIteminventorysubgroup_Save() As Boolean

        Dim tblChanges As DataTable
        Dim newId As New Object()
        Dim intCntr As Integer = 0
        Dim dsChanges As New DataSet
        Dim bolResult As Boolean
        Dim FormSaveResult As uiBase.FormSaveResult

        Me.Cursor = Cursors.WaitCursor

        RaiseEvent FormBeforeSave(newId)

        BindingContext(tbl_MstIteminventorysubgroup_Temp).EndCurrentEdit()
        tblChanges = tbl_MstIteminventorysubgroup_Temp.GetChanges

        If Not tblChanges Is Nothing Then
            Try

                ' The row state is read before AcceptChanges runs below, because after that the
                ' row reads Unchanged and a new record could no longer be told apart.
                Dim RowState As DataRowState = tbl_MstIteminventorysubgroup_Temp.Rows(0).RowState
                newId = tbl_MstIteminventorysubgroup_Temp.Rows(0).Item("iteminventorysubgroup_id")

                If Not tblChanges Is Nothing Then
                    dsChanges.Tables.Add(tblChanges)
                    dsChanges.Tables(dsChanges.Tables.Count - 1).TableName = "tbl_MstIteminventorysubgroup_Temp"
                End If

                'SAVE DATA HEADER
                bolResult = wsDataset.uiMstIteminventorysubgroup_Save(newId, dsChanges, _CHANNEL, UserName)

                ' A False result from the service is turned into an exception, so it reaches the
                ' same error message and SaveError result as a failed call.
                If bolResult = False Then
                    Throw New Exception("Cannot Save Data")
                End If

                ' The working table is refilled from the change table that went with the call.
                ' AcceptChanges then marks it Unchanged, so an immediate second save finds nothing
                ' to send.
                If Not tblChanges Is Nothing Then
                    tbl_MstIteminventorysubgroup_Temp.Clear()
                    tbl_MstIteminventorysubgroup_Temp.Merge(dsChanges.Tables("tbl_MstIteminventorysubgroup_Temp"))
                    tbl_MstIteminventorysubgroup_Temp.AcceptChanges()
                End If
                ' Only a newly added row is merged into the list. Merge appends it because the
                ' table has no primary key. An edited existing row reaches the list here only
                ' through a reload.
                If RowState = DataRowState.Added Then
                    tbl_MstIteminventorysubgroup.Merge(tbl_MstIteminventorysubgroup_Temp)
                    ' Count is one past the last index. The currency manager clamps it, so the
                    ' list moves to its last row, which is the one just appended.
                    BindingContext(tbl_MstIteminventorysubgroup).Position = BindingContext(tbl_MstIteminventorysubgroup).Count
                End If
                FormSaveResult = FormSaveResult.SaveSuccess
                MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                FormSaveResult = FormSaveResult.SaveError
                MessageBox.Show("Data Cannot Be Saved" & vbCrLf & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            FormSaveResult = FormSaveResult.Nochanges
            MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        RaiseEvent FormAfterSave(newId, FormSaveResult)
        Me.Cursor = Cursors.Arrow
    End Function


    Private Function uiMstIteminventorysubgroup_Print() As Boolean
    End Function

    ''' <summary>
    ''' The delete runs only when the grid has a current row and the user answers Yes. The before
    ''' and after delete events fire either way.
    ''' </summary>
    Private Function uiMstIteminventorysubgroup_Delete() As Boolean
        Dim strAnswer As String = ""
        Dim id As New Object()
        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeDelete(id)

        Me.Cursor = Cursors.WaitCursor

        If Not (Me.DgvMstIteminventorysubgroup.CurrentRow Is Nothing) Then

            strAnswer = MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            ' The DialogResult is stored in a String and compared with vbYes. The numeric value of
            ' vbYes equals DialogResult.Yes, so the comparison matches a Yes answer.
            If strAnswer = vbYes Then
                uiMstIteminventorysubgroup_DeleteRow(Me.DgvMstIteminventorysubgroup.CurrentRow.Index)
            End If
        End If

        RaiseEvent FormAfterDelete(id)
        Me.Cursor = Cursors.Arrow
    End Function

    Private Function uiMstIteminventorysubgroup_DeleteRow(ByVal rowIndex As Integer) As Boolean
        Dim region_id As String
        Dim iteminventorytype_id As String
        Dim iteminventorysubtype_id As String
        Dim iteminventorygroup_id As String
        Dim iteminventorysubgroup_id As String
        Dim iteminventorysubgroup_line As String
        Dim iMoveRow As Integer

        ' Key values are read from the grid before the service call, because the row is removed
        ' from tbl_MstIteminventorysubgroup afterwards. The grid index is also used on the table's
        ' view, which the grid shows in its own order, so a sorted grid removes the right row.
        region_id = Me.DgvMstIteminventorysubgroup.Rows(rowIndex).Cells("region_id").Value
        iteminventorytype_id = Me.DgvMstIteminventorysubgroup.Rows(rowIndex).Cells("iteminventorytype_id").Value
        iteminventorysubtype_id = Me.DgvMstIteminventorysubgroup.Rows(rowIndex).Cells("iteminventorysubtype_id").Value
        iteminventorygroup_id = Me.DgvMstIteminventorysubgroup.Rows(rowIndex).Cells("iteminventorygroup_id").Value
        iteminventorysubgroup_id = Me.DgvMstIteminventorysubgroup.Rows(rowIndex).Cells("iteminventorysubgroup_id").Value
        iteminventorysubgroup_line = Me.DgvMstIteminventorysubgroup.Rows(rowIndex).Cells("iteminventorysubgroup_line").Value
        Try
            ' The service deletes by the full key. The local row is removed only if this call
            ' returns without an exception, so a failed delete leaves the grid unchanged.
            wsDataset.uiMstIteminventorysubgroup_DeleteRow(iteminventorysubgroup_id, iteminventorysubgroup_line, region_id, iteminventorytype_id, iteminventorysubtype_id, iteminventorygroup_id)
            ' Opens a neighbouring record as the detail record. With 5 rows, deleting index 0
            ' opens index 1 and then removes index 0. Deleting index 4 opens index 3 and then
            ' removes index 4. Deleting index 2 removes it first, so the row that was at index 3
            ' slides to index 2 and is the one opened.
            If Me.DgvMstIteminventorysubgroup.Rows.Count > 1 Then
                If rowIndex = 0 Then
                    iMoveRow = rowIndex + 1
                    uiMstIteminventorysubgroup_OpenRow(iMoveRow)
                    Me.tbl_MstIteminventorysubgroup.Rows.Remove(Me.tbl_MstIteminventorysubgroup.DefaultView(rowIndex).Row)
                ElseIf rowIndex = Me.DgvMstIteminventorysubgroup.Rows.Count - 1 Then
                    iMoveRow = rowIndex - 1
                    uiMstIteminventorysubgroup_OpenRow(iMoveRow)
                    Me.tbl_MstIteminventorysubgroup.Rows.Remove(Me.tbl_MstIteminventorysubgroup.DefaultView(rowIndex).Row)
                Else
                    Me.tbl_MstIteminventorysubgroup.Rows.Remove(Me.tbl_MstIteminventorysubgroup.DefaultView(rowIndex).Row)
                    uiMstIteminventorysubgroup_OpenRow(rowIndex)
                End If
            Else
                ' When the last remaining row is deleted, no record is opened, and the working
                ' table is just emptied.
                Me.tbl_MstIteminventorysubgroup_Temp.Clear()
                Me.tbl_MstIteminventorysubgroup.Rows.Remove(Me.tbl_MstIteminventorysubgroup.DefaultView(rowIndex).Row)
            End If

        Catch ex As OleDb.OleDbException
            MessageBox.Show(ex.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
        End Try
    End Function


    ''' <summary>
    ''' Reads the subgroup id from the grid row and refreshes the parent combo through
    ''' FormBeforeOpenRow. It then loads the record with the indicator visible and locks the ID box
    ''' through FormAfterOpenRow. Load errors are shown here, the indicator is hidden in Finally,
    ''' and the method always returns True.
    ''' </summary>
    Private Function uiMstIteminventorysubgroup_OpenRow(ByVal rowIndex As Integer) As Boolean
        Dim id As String
        id = Me.DgvMstIteminventorysubgroup.Rows(rowIndex).Cells("iteminventorysubgroup_id").Value
        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeOpenRow(id)
        fLoadingIndicator.Show()
        Try
            uiMstIteminventorysubgroup_OpenRowMaster(_CHANNEL, id)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "MstIteminventorysubgroup: uiTrnInvoc_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            fLoadingIndicator.Hide()
        End Try
        RaiseEvent FormAfterOpenRow(id)
        Me.Cursor = Cursors.Arrow
        Return True
    End Function

    ''' <summary>
    ''' The bindings are dropped before the table reference is swapped and rebuilt afterwards, so
    ''' the controls end up pointing at the new table and not the discarded one. The service fills
    ''' dsRetrieve, and its table named "tbl_MstIteminventorysubgroup_Temp" becomes the working
    ''' table. Failures are rethrown with this method's name so OpenRow can display them.
    ''' </summary>
    Private Function uiMstIteminventorysubgroup_OpenRowMaster(ByVal channel_id As String, ByVal iteminventorysubgroup_id As String) As Boolean
        Dim dsRetrieve As New DataSet
        Me.tbl_MstIteminventorysubgroup_Temp.Clear()

        Me.fLoadingIndicator.SetMessage("Loading Open Data Master")
        Me.fLoadingIndicator.Refresh()

        Try
            BindingStop()
            wsDataset.uiMstIteminventorysubgroup_OpenRowMaster(dsRetrieve, _CHANNEL, iteminventorysubgroup_id)
            Me.tbl_MstIteminventorysubgroup_Temp = dsRetrieve.Tables("tbl_MstIteminventorysubgroup_Temp")
            BindingStart()
        Catch ex As Exception
            Throw New Exception("MstIteminventorysubgroup: uiMstIteminventorysubgroup_OpenRowMaster()" & vbNewLine & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Shared pattern of the four navigators. Nothing happens on an empty grid. On the detail tab
    ''' with the lock off, the user is asked to save, and a Cancel or a failed save stops the move.
    ''' Moving sets the grid's current cell in column 1 only to pick the row, and RefreshPosition
    ''' reloads the detail when needed.
    ''' </summary>
    Private Function uiMstIteminventorysubgroup_First() As Boolean
        Dim bolConfirmOpenRow As Boolean
        Dim strMessage As String
        Dim iCurrentTabIndex As Integer
        strMessage = "Data has been changed. " & vbCrLf & "Save data changes before move to first record ?"
        iCurrentTabIndex = ftabMain.SelectedIndex
        If Me.DgvMstIteminventorysubgroup.Rows.Count > 0 Then
            If iCurrentTabIndex = 1 Then
                If DATA_ISLOCKED Then
                    bolConfirmOpenRow = True
                Else
                    bolConfirmOpenRow = uiMstIteminventorysubgroup_ConfirmSaveBeforeMove(strMessage)
                End If
            Else
                bolConfirmOpenRow = True
            End If
            If bolConfirmOpenRow Then
                Me.DgvMstIteminventorysubgroup.CurrentCell = Me.DgvMstIteminventorysubgroup.Item(1, 0)
                uiMstIteminventorysubgroup_RefreshPosition()
            End If
        End If
    End Function

    Private Function uiMstIteminventorysubgroup_Prev() As Boolean
        Dim bolConfirmOpenRow As Boolean
        Dim strMessage As String
        Dim iCurrentTabIndex As Integer
        strMessage = "Data has been changed. " & vbCrLf & "Save data changes before move to previous record ?"
        iCurrentTabIndex = ftabMain.SelectedIndex
        If Me.DgvMstIteminventorysubgroup.Rows.Count > 0 Then
            If iCurrentTabIndex = 1 Then
                If DATA_ISLOCKED Then
                    bolConfirmOpenRow = True
                Else
                    bolConfirmOpenRow = uiMstIteminventorysubgroup_ConfirmSaveBeforeMove(strMessage)
                End If
            Else
                bolConfirmOpenRow = True
            End If
            If bolConfirmOpenRow Then
                ' Moving back happens only from an index above 0, for example from index 3 to
                ' index 2. On the first row the save prompt still runs, but nothing moves.
                If Me.DgvMstIteminventorysubgroup.CurrentCell.RowIndex > 0 Then
                    Me.DgvMstIteminventorysubgroup.CurrentCell = Me.DgvMstIteminventorysubgroup.Item(1, Me.DgvMstIteminventorysubgroup.CurrentCell.RowIndex - 1)
                    uiMstIteminventorysubgroup_RefreshPosition()
                End If
            End If
        End If
    End Function

    Private Function uiMstIteminventorysubgroup_Next() As Boolean
        Dim bolConfirmOpenRow As Boolean
        Dim strMessage As String
        Dim iCurrentTabIndex As Integer
        strMessage = "Data has been changed. " & vbCrLf & "Save data changes before move to next record ?"
        iCurrentTabIndex = ftabMain.SelectedIndex
        If Me.DgvMstIteminventorysubgroup.Rows.Count > 0 Then
            If iCurrentTabIndex = 1 Then
                If DATA_ISLOCKED Then
                    bolConfirmOpenRow = True
                Else
                    bolConfirmOpenRow = uiMstIteminventorysubgroup_ConfirmSaveBeforeMove(strMessage)
                End If
            Else
                bolConfirmOpenRow = True
            End If
            If bolConfirmOpenRow Then
                ' With 5 rows, a move happens only from index 0 to 3. At index 4 the prompt may
                ' still run, but the position stays.
                If Me.DgvMstIteminventorysubgroup.CurrentCell.RowIndex < Me.DgvMstIteminventorysubgroup.Rows.Count - 1 Then
                    Me.DgvMstIteminventorysubgroup.CurrentCell = Me.DgvMstIteminventorysubgroup.Item(1, Me.DgvMstIteminventorysubgroup.CurrentCell.RowIndex + 1)
                    uiMstIteminventorysubgroup_RefreshPosition()
                End If
            End If
        End If
    End Function

    Private Function uiMstIteminventorysubgroup_Last() As Boolean
        Dim bolConfirmOpenRow As Boolean
        Dim strMessage As String
        Dim iCurrentTabIndex As Integer
        strMessage = "Data has been changed. " & vbCrLf & "Save data changes before move to next record ?"
        iCurrentTabIndex = ftabMain.SelectedIndex
        If Me.DgvMstIteminventorysubgroup.Rows.Count > 0 Then
            If iCurrentTabIndex = 1 Then
                If DATA_ISLOCKED Then
                    bolConfirmOpenRow = True
                Else
                    bolConfirmOpenRow = uiMstIteminventorysubgroup_ConfirmSaveBeforeMove(strMessage)
                End If
            Else
                bolConfirmOpenRow = True
            End If
            If bolConfirmOpenRow Then
                ' The target is always Rows.Count - 1, so with 5 rows the grid moves to index 4
                ' whatever the current position is.
                Me.DgvMstIteminventorysubgroup.CurrentCell = Me.DgvMstIteminventorysubgroup.Item(1, Me.DgvMstIteminventorysubgroup.Rows.Count - 1)
                uiMstIteminventorysubgroup_RefreshPosition()
            End If
        End If
    End Function

    ''' <summary>
    ''' Reloads the detail record only while the detail tab is showing. On the list tab the grid
    ''' highlight is enough, and the record is opened when the tab changes.
    ''' </summary>
    Private Function uiMstIteminventorysubgroup_RefreshPosition() As Boolean
        Dim iCurrentTabIndex As Integer
        iCurrentTabIndex = ftabMain.SelectedIndex
        If iCurrentTabIndex = 1 Then
            uiMstIteminventorysubgroup_OpenRow(Me.DgvMstIteminventorysubgroup.CurrentRow.Index)
        End If
    End Function

    ''' <summary>
    ''' A return of True means the caller may go ahead, and False means it must stop. True comes
    ''' back when the check is off, when nothing changed, when the user answers No, or after a
    ''' successful save. False comes back on Cancel or on a failed save.
    ''' </summary>
    Private Function uiMstIteminventorysubgroup_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean
        If Not bolConfirmSaveBeforeMove Then
            Return True
        End If
        Dim intCntr As Integer = 0
        Dim newid As New Object()
        Dim TmpRowState As DataRowState
        Dim bolResult As Boolean = True
        Dim bolChange As Boolean = False
        Dim dsChanges As New DataSet
        BindingContext(tbl_MstIteminventorysubgroup_Temp).EndCurrentEdit()

        ' Change detection compares GetDataTableSize against the snapshot in
        ' tbl_MstIteminventorysubgroup_Temp_Size, which NewData and FormAfterNew take. An equal
        ' size with no modified row counts as unchanged and returns at once without any prompt.
        If (GetDataTableSize(tbl_MstIteminventorysubgroup_Temp) = tbl_MstIteminventorysubgroup_Temp_Size) And tbl_MstIteminventorysubgroup_Temp.GetChanges(DataRowState.Modified) Is Nothing Then
            bolChange = False
            ' DATA HEADER TIDAK DIUBAH
            Return True
        End If

        bolChange = True
        If Not (DgvMstIteminventorysubgroup.CurrentCell Is Nothing) Or bolChange = True Then
            BindingContext(tbl_MstIteminventorysubgroup_Temp).EndCurrentEdit()
            Dim Answer As DialogResult
            Dim tblChanges As DataTable
            Dim FormSaveResult As uiBase.FormSaveResult
            ' GetChanges also picks up Added rows. When the size differs but nothing is pending,
            ' True is returned without a prompt.
            tblChanges = tbl_MstIteminventorysubgroup_Temp.GetChanges

            If Not tblChanges Is Nothing Then
                ' Yes saves and lets the move go ahead only if the save succeeded. No lets the
                ' move go ahead and leaves the edits in the working table until the next open or
                ' new record replaces them. Cancel blocks the move.
                Answer = MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Select Case Answer

                    ' The Yes branch saves the Temp changes and copies the row into the list
                    ' table.
                    Case DialogResult.Yes
                        RaiseEvent FormBeforeSave(newid)
                        Try
                            ' The row state is captured before AcceptChanges, for the same reason
                            ' as in Save, so the branch below can tell a new row from an edited
                            ' one.
                            TmpRowState = tbl_MstIteminventorysubgroup_Temp.Rows(0).RowState
                            newid = tbl_MstIteminventorysubgroup_Temp.Rows(0).Item("iteminventorysubgroup_id")
                            If Not tblChanges Is Nothing Then
                                dsChanges.Tables.Add(tblChanges)
                                dsChanges.Tables(dsChanges.Tables.Count - 1).TableName = "tbl_MstIteminventorysubgroup_Temp"
                                If Not wsDataset.uiMstIteminventorysubgroup_Save(newid, dsChanges, _CHANNEL, UserName) Then Throw New Exception("Cannot Save Data")
                                ' Unlike Save, the working table here is not refilled from the
                                ' sent changes. AcceptChanges only marks the current row as
                                ' Unchanged.
                                tbl_MstIteminventorysubgroup_Temp.AcceptChanges()
                            End If

                            ' A new row is appended to the list and becomes its current position.
                            ' An edited row is written back over the list row at the currency
                            ' manager's position. That position follows the grid's current row,
                            ' because the grid is bound to the same table.
                            If TmpRowState = DataRowState.Added Then
                                tbl_MstIteminventorysubgroup.Merge(tbl_MstIteminventorysubgroup_Temp)
                                BindingContext(tbl_MstIteminventorysubgroup).Position = BindingContext(tbl_MstIteminventorysubgroup).Count
                            ElseIf TmpRowState = DataRowState.Modified Then
                                Dim iPosition As Integer
                                iPosition = BindingContext(tbl_MstIteminventorysubgroup).Position
                                UpdateDataRow(tbl_MstIteminventorysubgroup, iPosition, tbl_MstIteminventorysubgroup_Temp.Rows(0))
                            End If
                            FormSaveResult = FormSaveResult.SaveSuccess
                            MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            bolResult = True
                        Catch ex As Exception
                            FormSaveResult = FormSaveResult.SaveError
                            MessageBox.Show("Data Cannot Be Saved" & vbCrLf & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            bolResult = False
                        End Try
                        RaiseEvent FormAfterSave(newid, FormSaveResult)

                    Case DialogResult.No
                        bolResult = True
                    Case DialogResult.Cancel
                        bolResult = False
                End Select
            Else
                bolResult = True
            End If
        End If
        Return bolResult
    End Function

    ''' <summary>
    ''' btnSave_Click stops before saving whenever this returns True. The Catch shows a warning and
    ''' returns True.
    ''' </summary>
    Private Function uiMstIteminventorysubgroup_FormError() As Boolean
        Try

        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            uiMstIteminventorysubgroup_FormError = True
            Exit Function
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Runs after the blank row exists. It puts the placeholder in the ID box, makes the box
    ''' editable and colours it red. A Nothing result marks the dialog as cancelled. Otherwise the
    ''' first row of the "ITEM_NEW" table supplies the type, subtype, group and region written into
    ''' the working row.
    ''' </summary>
    Private Sub uiMstIteminventorysubgroup_FormAfterNew(ByVal result As Object) Handles Me.FormAfterNew
        obj_Iteminventorysubgroup_id.Text = InitID_Manual
        obj_Iteminventorysubgroup_id.ReadOnly = False
        obj_Iteminventorysubgroup_id_Changecolor(obj_Iteminventorysubgroup_id, Color.LightCoral, Color.DarkRed, True)
        Dim objBalance As Collection
        Dim drRow As DataRow
        Dim tbl As DataTable = New DataTable
        If Not result Is Nothing Then
            objBalance = result
            tbl = objBalance.Item("ITEM_NEW")
            drRow = tbl.Rows(0)
            tbl_MstIteminventorysubgroup_Temp.Rows(0).Item("iteminventorytype_id") = drRow.Item("iteminventorytype_id")
            tbl_MstIteminventorysubgroup_Temp.Rows(0).Item("iteminventorysubtype_id") = drRow.Item("iteminventorysubtype_id")
            tbl_MstIteminventorysubgroup_Temp.Rows(0).Item("iteminventorygroup_id") = drRow.Item("iteminventorygroup_id")
            tbl_MstIteminventorysubgroup_Temp.Rows(0).Item("region_id") = drRow.Item("region_id")
            ' Mono's bound boxes show a value written to the row by code only on a reset.
            CType(BindingContext(tbl_MstIteminventorysubgroup_Temp), CurrencyManager).Refresh()
            ' The snapshot is retaken after seeding, so the dialog's values do not count as a user
            ' change. A new record left untouched passes a move without a prompt, because its size
            ' matches and its row is Added, not Modified.
            tbl_MstIteminventorysubgroup_Temp_Size = GetDataTableSize(tbl_MstIteminventorysubgroup_Temp)
        Else
            bolCancelNewDialog = True
        End If
    End Sub

    ''' <summary>
    ''' An opened record keeps its key, so the ID box becomes read-only and turns green.
    ''' </summary>
    Private Sub uiMstIteminventorysubgroup_FormAfterOpenRow(ByRef id As Object) Handles Me.FormAfterOpenRow
        obj_Iteminventorysubgroup_id.ReadOnly = True
        obj_Iteminventorysubgroup_id_Changecolor(obj_Iteminventorysubgroup_id, Color.PaleGreen, Color.DarkGreen, True)
    End Sub

    ''' <summary>
    ''' Resets the cancel flag and derives the type to pass to the dialog from the subtype lookup,
    ''' based on _ITEMINVENTORYSUBTYPE. Through the ByRef parameter it hands the dialog's result
    ''' back to NewData. The parent combo is then limited to rows flagged as groups.
    ''' </summary>
    Private Sub uiMstIteminventorysubgroup_FormBeforeNew(ByRef result As Object) Handles Me.FormBeforeNew
        bolCancelNewDialog = False
        Dim tmpItemSubType As String
        tmpItemSubType = GetDataFromDatatable(tbl_MstIteminventorySubType_FormHeader, "iteminventorysubtype_id", "iteminventorytype_id", _ITEMINVENTORYSUBTYPE)
        result = OpenIteminventorysubgroupNew(tmpItemSubType, _ITEMINVENTORYSUBTYPE)

        Me.DataFillFromCache(tbl_MstIteminventorysubgroup_parent, "adm03_MstIteminventorysubgroup_SelectComboDefault", "iteminventorysubgroup_isgroup=1", "")
        ComboLink(Me.obj_Iteminventorysubgroup_parent, "iteminventorysubgroup_id", "iteminventorysubgroup_name", tbl_MstIteminventorysubgroup_parent, True)
    End Sub

    Private Sub uiMstIteminventorysubgroup_FormBeforeOpenRow(ByRef id As Object) Handles Me.FormBeforeOpenRow
        ' The filter also lets in id '0', the schema's default parent value, so a record whose
        ' parent is "0" still finds a matching combo item when it is opened.
        Me.DataFillFromCache(tbl_MstIteminventorysubgroup_parent, "adm03_MstIteminventorysubgroup_SelectComboDefault", "iteminventorysubgroup_id='0' OR iteminventorysubgroup_isgroup=1", "")
        ComboLink(Me.obj_Iteminventorysubgroup_parent, "iteminventorysubgroup_id", "iteminventorysubgroup_name", tbl_MstIteminventorysubgroup_parent, True)
    End Sub

    ''' <summary>
    ''' Launch parameters are read only when the form is hosted in a Browser. Otherwise the field
    ''' defaults apply. The lookup fills and combo links run only when the form is hosted under the
    ''' name "MainControl", or runs outside a Browser in an application whose product name is not
    ''' "TransBrowser".
    ''' </summary>
    Private Sub uiMstIteminventorysubgroup_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Dim cboItemType, cboItemSubType As ComboBox
        Dim Parm As New Collection

        cboItemType = New ComboBox
        cboItemSubType = New ComboBox

        If Not (Me.Browser Is Nothing) Then
            Parm = GetParameterCollection(Me.Parameter)
            _PROGID = GetValueFromParameter(Parm, "PROGID")
            _SESSIONID = GetValueFromParameter(Parm, "SESSIONID")
            _CHANNEL = GetValueFromParameter(Parm, "CHANNEL")
            _CHANNEL_CANBE_CHANGED = GetBolValueFromParameter(Parm, "CHANNEL_CANBE_CHANGED")
            _CHANNEL_CANBE_BROWSED = GetBolValueFromParameter(Parm, "CHANNEL_CANBE_BROWSED")
            _ITEMINVENTORYSUBTYPE = GetValueFromParameter(Parm, "ITEMINVENTORYSUBTYPE")
            _ITEMINVENTORYTYPE = GetValueFromParameter(Parm, "ITEMINVENTORYTYPE")
        End If


        wsDataset.Url = ServiceUrl
        If (proxy <> "noproxy") Then
            proxyObject = New Net.WebProxy(proxyip, proxyport)
            proxyObject.BypassProxyOnLocal = True
            wsDataset.Proxy = proxyObject
        End If

        ' InitLayoutUI has to come before the DataSource is assigned, so that column
        ' auto-generation is already off.
        InitLayoutUI()
        DgvMstIteminventorysubgroup.DataSource = tbl_MstIteminventorysubgroup

        If ((Not Me.Browser Is Nothing) And Me.Name = "MainControl") Or ((Me.Browser Is Nothing) And Application.ProductName <> "TransBrowser") Then
            MergeProgramSetting(Me._PROGID)

            Me.DataFill(tbl_MstChannelSearch, "ms_MstChannel_Select", "", "", "")
            Me.DataFillForCombo("iteminventorysubgroup_id", "iteminventorysubgroup_name", tbl_MstIteminventorysubgroup_parent, "adm03_MstIteminventorysubgroup_SelectComboDefault", "", "", "")
            Me.DataFillForCombo("region_id", "region_name", tbl_MstRegion_FormHeader, "adm03_MstRegion_SelectComboDefault", "", "", "")
            Me.DataFillForCombo("iteminventorytype_id", "iteminventorytype_name", tbl_MstIteminventoryType_FormHeader, "adm03_MstIteminventorytype_SelectComboDefault", "", "", "")
            Me.DataFillForCombo("iteminventorysubtype_id", "iteminventorysubtype_name", tbl_MstIteminventorySubType_FormHeader, "adm03_MstIteminventorysubtype_SelectComboDefault", "", "", "")

            Me.ComboLink(Me.cboSearchChannel, "channel_id", "channel_id", tbl_MstChannelSearch, False)
            Me.ComboLink(Me.obj_Region_id, "region_id", "region_name", tbl_MstRegion_FormHeader, False)
            Me.ComboLink(Me.obj_Iteminventorysubgroup_parent, "iteminventorysubgroup_id", "iteminventorysubgroup_name", tbl_MstIteminventorysubgroup_parent, False)
            Me.ComboLink(cboItemType, "iteminventorytype_id", "iteminventorytype_name", Me.tbl_MstIteminventoryType_FormHeader, False)
            Me.ComboLink(cboItemSubType, "iteminventorysubtype_id", "iteminventorysubtype_name", Me.tbl_MstIteminventorySubType_FormHeader, False)
            ' The grid's region combo column is bound to its own copy of the region lookup, not to
            ' the table behind the form's region combo.
            Me.tbl_MstRegion_GridHeader = Me.tbl_MstRegion_FormHeader.Copy
            CreateDataGridViewComboBinding(Me.DgvMstIteminventorysubgroup, "region_id", "region_id", "region_name", tbl_MstRegion_GridHeader)
        End If

        ' Stop is called first so that Start never adds a duplicate binding.
        BindingStop()
        BindingStart()

        ' The toolbar starts in list-tab mode, and query mode starts on, so the first Load applies
        ' the type/subtype filter.
        tbtnSave.Enabled = False
        tbtnDel.Enabled = False
        tbtnLoad.Enabled = True

        tbtnRowAdd.Enabled = False
        tbtnRowDel.Enabled = False

        tbtnQuery.Enabled = True
        tbtnQuery.CheckState = CheckState.Checked
        FILTER_QUERY_MODE = True
        PnlDfSearch.Visible = True

        ' When the channel cannot be changed, the channel check box is ticked and disabled. The
        ' search combo is set to _CHANNEL, and Retrieve reads the channel from this combo.
        chkSearchChannel.Checked = Not _CHANNEL_CANBE_CHANGED
        chkSearchChannel.Enabled = _CHANNEL_CANBE_CHANGED
        cboSearchChannel.Enabled = _CHANNEL_CANBE_BROWSED
        cboSearchChannel.SelectedValue = _CHANNEL
    End Sub

    ''' <summary>
    ''' Tab 0 enables Load and Query. Tab 1 enables Save and Delete. Entering tab 1 opens the grid's
    ''' current row, or starts a new record, with its dialog, when the grid has none.
    ''' </summary>
    Private Sub ftabMain_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles ftabMain.SelectedIndexChanged
        Select Case ftabMain.SelectedIndex
            Case 0
                Me.tbtnSave.Enabled = False
                Me.tbtnDel.Enabled = False
                Me.tbtnLoad.Enabled = True

                Me.tbtnQuery.Enabled = True

                Me.tbtnRowAdd.Enabled = False
                Me.tbtnRowDel.Enabled = False

                ftabMain.TabPages(0).BackColor = Color.WhiteSmoke
                ftabMain.TabPages(1).BackColor = Color.Gainsboro
            Case 1
                Me.tbtnSave.Enabled = True
                Me.tbtnDel.Enabled = True
                Me.tbtnLoad.Enabled = False

                Me.tbtnQuery.Enabled = False

                Me.tbtnRowAdd.Enabled = True
                Me.tbtnRowDel.Enabled = True

                ftabMain.TabPages(0).BackColor = Color.Gainsboro
                ftabMain.TabPages(1).BackColor = Color.WhiteSmoke
                If Not (Me.DgvMstIteminventorysubgroup.CurrentRow Is Nothing) Then
                    uiMstIteminventorysubgroup_OpenRow(Me.DgvMstIteminventorysubgroup.CurrentRow.Index)
                Else
                    uiMstIteminventorysubgroup_NewData()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Runs the save check while SelectedIndex still reads 0. A False answer cancels the tab
    ''' change.
    ''' </summary>
    Private Sub ftabMain_Selecting(sender As Object, e As System.Windows.Forms.TabControlCancelEventArgs) Handles ftabMain.Selecting
        Select Case ftabMain.SelectedIndex
            Case 0
                Dim Answer As Boolean
                Dim strMessage As String

                strMessage = "Data has been changed. " & vbCrLf & "Save data changes ?"
                Answer = uiMstIteminventorysubgroup_ConfirmSaveBeforeMove(strMessage)
                If Answer = False Then
                    e.Cancel = True
                End If
            Case 1
        End Select
    End Sub

    Private Sub DgvMstIteminventorysubgroup_CellDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstIteminventorysubgroup.CellDoubleClick
        ' Header clicks report index -1 and are ignored. Double-clicking a cell switches to the
        ' detail tab, and SelectedIndexChanged then opens that row.
        If (e.ColumnIndex < 0 Or e.RowIndex < 0) Then Exit Sub
        If Not (Me.DgvMstIteminventorysubgroup.CurrentRow Is Nothing) Then
            ftabMain.SelectedIndex = 1
        End If
    End Sub

    ''' <summary>
    ''' With AutoSetDefault True, the given colours are applied as they are. Otherwise the colour
    ''' depends on length: with a MaxLength of 10, "ABC" turns red and a 10-character id turns
    ''' green.
    ''' </summary>
    Private Sub obj_Iteminventorysubgroup_id_Changecolor(ByVal sender As System.Object, ByVal DefaultBackColor As Color, ByVal DefaultForeColor As Color, Optional ByVal AutoSetDefault As Boolean = False)
        Dim tb As TextBox
        Dim len As Integer
        tb = CType(sender, System.Windows.Forms.TextBox)
        len = tb.Text.Length
        If AutoSetDefault Then
            tb.BackColor = DefaultBackColor
            tb.ForeColor = DefaultForeColor
            Exit Sub
        End If
        If len >= tb.MaxLength Then
            tb.BackColor = Color.PaleGreen
            tb.ForeColor = Color.DarkGreen
        Else
            tb.BackColor = Color.LightCoral
            tb.ForeColor = Color.DarkRed
        End If
    End Sub

    Private Sub obj_Iteminventorysubgroup_id_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles obj_Iteminventorysubgroup_id.KeyUp
        Dim tb As TextBox
        tb = CType(sender, System.Windows.Forms.TextBox)
        ' While the text is still the placeholder, the colour set by FormAfterNew stays. After
        ' that, length-based colouring applies, and the White and Black passed here are not used,
        ' because AutoSetDefault is False.
        If tb.Text <> InitID_Manual Then
            obj_Iteminventorysubgroup_id_Changecolor(sender, Color.White, Color.Black, False)
        End If
    End Sub

    Private Sub obj_Iteminventorysubgroup_name_Validated(sender As Object, e As System.EventArgs) Handles obj_Iteminventorysubgroup_name.Validated
        Dim tb As TextBox
        tb = CType(sender, System.Windows.Forms.TextBox)
        ' The name is copied into the description only when the description is empty, so text
        ' already in the description is kept.
        If obj_Iteminventorysubgroup_descr.Text = "" Then
            obj_Iteminventorysubgroup_descr.Text = tb.Text
        End If
    End Sub


    ''' <summary>
    ''' Handling this event, even with an empty body, stops the grid from showing its default error
    ''' dialog for bad cell values, such as a region_id missing from the combo column's list.
    ''' </summary>
    Private Sub DgvMstIteminventorysubgroup_DataError(sender As Object, e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DgvMstIteminventorysubgroup.DataError

    End Sub
End Class
