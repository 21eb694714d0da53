''' <summary>
''' Maintains inventory item groups in a two-tab Windows Forms screen. The first tab lists groups
''' fetched through the wsADM03ITEMCLASS web service. The second tab edits one group's header
''' together with its subgroup, region-user and transaction detail tables. Toolbar overrides call
''' private uiMstIteminventorygroup_ functions, which raise the Form* events so handlers in the same
''' class can open the new-group dialog, lock the id box and set detail-column defaults. Saving
''' sends only changed rows in one DataSet call, and moving between records first compares table
''' sizes recorded after a new record or a save with the current ones.
''' </summary>
Public Class uiMstIteminventorygroup
    Inherits uiBase
    ''' <summary>
    ''' Caption for every message box the form shows, so all dialogs carry the same title.
    ''' </summary>
    Const mUiName As String = "MstIteminventorygroup"
    Const SHOW_SAVE_CONFIRMATION As Boolean = True

    ''' <summary>
    ''' Events raised around open, save, new and delete. The ByRef parameters let a handler replace
    ''' the value; the FormBeforeNew handler in this class uses that to hand the new-group dialog
    ''' result to uiMstIteminventorygroup_NewData, which passes it on to FormAfterNew.
    ''' </summary>
    Friend Event FormBeforeOpenRow(ByRef id As Object)
    Friend Event FormAfterOpenRow(ByRef id As Object)
    Friend Event FormBeforeSave(ByRef id As Object)
    Friend Event FormAfterSave(ByRef id As Object, ByVal result As FormSaveResult)
    Friend Event FormBeforeNew(ByRef result As Object)
    Friend Event FormAfterNew(ByVal result As Object)
    Friend Event FormBeforeDelete(ByRef id As Object)
    Friend Event FormAfterDelete(ByRef id As Object)

#Region "form create & resume no confirmation"
    ''' <summary>
    ''' Set to False by btnNew_Click only while it switches back to the list tab after a cancelled
    ''' new dialog, then set back to True.
    ''' </summary>
    Friend bolConfirmSaveBeforeMove As Boolean = True
    ''' <summary>
    ''' Reset to False by the FormBeforeNew handler before the dialog opens and set to True by the
    ''' FormAfterNew handler when the dialog returns Nothing; btnNew_Click reads it afterwards to
    ''' return to the list tab.
    ''' </summary>
    Friend bolCancelNewDialog As Boolean = False
#End Region

    ''' <summary>
    ''' When True, uiMstIteminventorygroup_Retrieve adds the subtype condition to the list query.
    ''' btnQuery_Click keeps it in step with the search panel, and the Load handler switches it on.
    ''' </summary>
    Dim FILTER_QUERY_MODE As Boolean
    ''' <summary>
    ''' When True, First, Prev, Next and Last move on the data tab without offering to save pending
    ''' changes.
    ''' </summary>
    Dim DATA_ISLOCKED As Boolean
#Region "local var form master"

    'Data form
    Dim objFormError As New ErrorProvider

#End Region

#Region "local var form search"

    ''' <summary>
    ''' Channel list loaded at start-up; it feeds cboSearchChannel, whose selected value becomes the
    ''' channel argument of the list query.
    ''' </summary>
    Dim tbl_MstChannelSearch As New DataTable

#End Region

#Region "local var form data"
    ''' <summary>
    ''' Baseline sizes from clsUtil.GetDataTableSize, recorded after a new record or a successful
    ''' save. uiMstIteminventorygroup_ConfirmSaveBeforeMove treats any difference from the current
    ''' size as a change worth prompting about.
    ''' </summary>
    Dim tbl_MstIteminventorygroup_Temp_Size As Long
    Dim tbl_MstIteminventorysubgroup_Size As Long
    Dim tbl_MstIteminventorygroup_RegionUser_Size As Long
    Dim tbl_MstIteminventorygroup_Transaksi_Size As Long
#End Region

#Region "form dataset"

#Region "data"

    ''' <summary>
    ''' Group list shown on the first tab; filled by Retrieve and extended by merging saved new
    ''' headers into it.
    ''' </summary>
    Friend WithEvents tbl_MstIteminventorygroup As DataTable = clsDataset.CreateTblMstIteminventorygroup
    ''' <summary>
    ''' Single-row edit buffer for the open group, bound to the header controls by BindingStart.
    ''' OpenRowMaster replaces this object with the service's table, so code must always reach it
    ''' through the field rather than keep a reference.
    ''' </summary>
    Friend WithEvents tbl_MstIteminventorygroup_Temp As DataTable = clsDataset.CreateTblMstIteminventorygroup
    ''' <summary>
    ''' Subgroup lines of the open group. NewData and OpenRowDetil replace the object, so column
    ''' defaults set on it last only until the next replacement.
    ''' </summary>
    Friend WithEvents tbl_MstIteminventorysubgroup As DataTable = clsDataset.CreateTblMstIteminventorysubgroup
    ''' <summary>
    ''' Region rows of the open group, with selected and default flags shown in
    ''' DgvMstIteminventoryregionuser; replaced by OpenRowRegionUser.
    ''' </summary>
    Friend WithEvents tbl_MstIteminventorygroup_RegionUser As DataTable = clsDataset.CreateTblMstIteminventorygroupRegionUser
    ''' <summary>
    ''' Transaction rows of the open group with a selected flag; replaced by OpenRowTransaksi.
    ''' </summary>
    Friend WithEvents tbl_MstIteminventorygroup_Transaksi As DataTable = clsDataset.CreateTblMstIteminventorygroupTransaksi

#End Region

    ''' <summary>
    ''' Region lookup for the header combo. In region-limited mode its DefaultView.RowFilter narrows
    ''' the combo to the user's regions, while the grid copies made at load keep every region.
    ''' </summary>
    Dim tbl_MstRegion As DataTable = clsDataset.CreateTblMstRegion
    Dim tbl_MstRegionGridH As New DataTable
    Dim tbl_MstRegionGridD As New DataTable

    ''' <summary>
    ''' Budget account lookup for the header combo; the Load handler copies it into one table per
    ''' grid so each grid combo column has its own list.
    ''' </summary>
    Dim tbl_MstBudget As New DataTable
    Dim tbl_MstBudgetGridH As New DataTable
    Dim tbl_MstBudgetGridD As New DataTable

    ''' <summary>
    ''' Account lookup shared by the three account combo columns of the subgroup grid.
    ''' </summary>
    Dim tbl_MstAcc As New DataTable

    ''' <summary>
    ''' Subtype table reloaded on every opened row to look up whether the row's subtype is
    ''' region-limited, and passed with the type table to the new-group dialog.
    ''' </summary>
    Friend tbl_MstIteminventorysubtype_FormHeader As DataTable = clsDataset.CreateTblMstIteminventorysubtype
    Friend tbl_MstIteminventoryType_FormHeader As New DataTable

#End Region

    ''' <summary>
    ''' Web service proxy that performs all reads, saves and deletes; its Url and optional proxy are
    ''' set in the Load handler before any call.
    ''' </summary>
    Friend wsDataset As New adm03itemclass.wsADM03ITEMCLASS
    Friend proxyObject As System.Net.WebProxy

    ' Loading indicator
    Public WithEvents fLoadingIndicator As New frmLoading

    ''' <summary>
    ''' Start-up parameters. When a Browser host is present the Load handler overwrites them from
    ''' the parameter packet; otherwise these initial values stay in effect. _ITEMINVENTORYTYPE is
    ''' not among the values read there.
    ''' </summary>
    Public _PROGID As String = ""
    Public _SESSIONID As String = ""
    Public _CHANNEL As String = "KSN"
    Public _CHANNEL_CANBE_CHANGED As Boolean = False
    Public _CHANNEL_CANBE_BROWSED As Boolean = False
    Public _ITEMINVENTORYTYPE As String = "AST"
    Public _ITEMINVENTORYSUBTYPE As String = "ASTGAHRD"

    ''' <summary>
    ''' Shows or hides the search panel and keeps FILTER_QUERY_MODE and the toolbar check state
    ''' matching its visibility, so the next Retrieve applies the subtype filter only while the
    ''' panel is showing.
    ''' </summary>
    Public Overrides Function btnQuery_Click() As Boolean

        PnlDfSearch.Visible = Not PnlDfSearch.Visible
        If PnlDfSearch.Visible = True Then
            FILTER_QUERY_MODE = True
            Me.tbtnQuery.CheckState = CheckState.Checked
        Else
            FILTER_QUERY_MODE = False
            Me.tbtnQuery.CheckState = CheckState.Unchecked
        End If

        Return MyBase.btnQuery_Click()

    End Function

    ''' <summary>
    ''' Starts a new group. From the list tab, switching to the data tab raises
    ''' SelectedIndexChanged, which opens the current row or, when the list has no current row,
    ''' already runs NewData itself; bolNewDisabled stops a second NewData in that case. From the
    ''' data tab, pending changes are offered for saving first.
    ''' </summary>
    Public Overrides Function btnNew_Click() As Boolean

        Dim bolNewDisabled As Boolean = False

        Me.Cursor = Cursors.WaitCursor

        If Me.ftabMain.SelectedIndex = 0 Then
            ftabMain.SelectedIndex = 1
            If Me.DgvMstIteminventorygroup.CurrentRow Is Nothing Then
                bolNewDisabled = True 'Disabled new
            End If
        Else
            Dim message As String = "Data has been changed. " & ControlChars.NewLine & _
            "Save data changes ?"
            ' A Cancel answer or a failed save returns False, and the form stays on the current
            ' record unchanged.
            Dim bSavingOk As Boolean = uiMstIteminventorygroup_ConfirmSaveBeforeMove(message)
            If Not bSavingOk Then
                Me.Cursor = Cursors.Arrow
                Exit Function
            End If
        End If

        If Not bolNewDisabled Then
            uiMstIteminventorygroup_NewData()
        End If

        ' A cancelled new-group dialog leaves the data tab holding an empty blank row, so the form
        ' is sent back to the list tab.
        If bolCancelNewDialog Then
            bolConfirmSaveBeforeMove = False
            ftabMain.SelectedIndex = 0
            bolConfirmSaveBeforeMove = True
        End If

        Me.Cursor = Cursors.Arrow

        Return MyBase.btnNew_Click()

    End Function

    ''' <summary>
    ''' Reloads the list with the current filter mode and the channel chosen in the search combo.
    ''' </summary>
    Public Overrides Function btnLoad_Click() As Boolean

        Me.Cursor = Cursors.WaitCursor
        uiMstIteminventorygroup_Retrieve()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLoad_Click()

    End Function

    ''' <summary>
    ''' Validation failures return before any save; uiMstIteminventorygroup_FormError has already
    ''' shown the message and marked the field or rows.
    ''' </summary>
    Public Overrides Function btnSave_Click() As Boolean

        If uiMstIteminventorygroup_FormError() Then
            Return True
        End If

        Me.Cursor = Cursors.WaitCursor
        uiMstIteminventorygroup_Save()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnSave_Click()

    End Function

    Public Overrides Function btnPrint_Click() As Boolean

        Me.Cursor = Cursors.WaitCursor
        uiMstIteminventorygroup_Print()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrint_Click()

    End Function

    ''' <summary>
    ''' Delete asks for confirmation and removes the list's current row; nothing is deleted when the
    ''' list has no current row.
    ''' </summary>
    Public Overrides Function btnDel_Click() As Boolean

        Me.Cursor = Cursors.WaitCursor
        uiMstIteminventorygroup_Delete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnDel_Click()

    End Function

    ''' <summary>
    ''' Row add and row delete act on the subgroup detail grid through RowDetilAdd and
    ''' RowDetilDelete.
    ''' </summary>
    Public Overrides Function btnRowAdd_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstIteminventorygroup_RowDetilAdd()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnRowDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstIteminventorygroup_RowDetilDelete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    ''' <summary>
    ''' First, Prev, Next and Last move the list's current cell and, when the data tab is showing,
    ''' open the newly current row after offering to save.
    ''' </summary>
    Public Overrides Function btnFirst_Click() As Boolean

        Me.Cursor = Cursors.WaitCursor
        uiMstIteminventorygroup_First()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()

    End Function

    Public Overrides Function btnPrev_Click() As Boolean

        Me.Cursor = Cursors.WaitCursor
        uiMstIteminventorygroup_Prev()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrev_Click()

    End Function

    Public Overrides Function btnNext_Click() As Boolean

        Me.Cursor = Cursors.WaitCursor
        uiMstIteminventorygroup_Next()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNext_Click()

    End Function

    Public Overrides Function btnLast_Click() As Boolean

        Me.Cursor = Cursors.WaitCursor
        uiMstIteminventorygroup_Last()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLast_Click()

    End Function

#Region "private function"

    ''' <summary>
    ''' Builds the list grid's columns. Each column is named after its data field so later code can
    ''' read cells such as Cells("iteminventorygroup_id") by name. Region and budget are combo
    ''' columns whose lookup lists are attached in the Load handler, so they show names rather than
    ''' ids. The grid is read-only with whole-row selection because editing happens on the data tab.
    ''' </summary>
    Private Function FormatDgvMstIteminventorygroup(ByRef objDgv As DataGridView) As Boolean

        objDgv.Columns.Clear()

        ' Initialize basic DataGridView properties.
        With objDgv.Columns
            .AddRange(New DataGridViewColumn() _
                    {CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                    "iteminventorygroup_id", "ID", "iteminventorygroup_id", 100), _
                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                    "iteminventorygroup_name", "Name", "iteminventorygroup_name", 100), _
                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                    "iteminventorytype_id", "Type", "iteminventorytype_id", 35), _
                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                    "iteminventorysubtype_id", "SubType", "iteminventorysubtype_id", 60), _
                    CreateDataGridViewColumn(New DataGridViewComboBoxColumn(), _
                    "region_id", "Region", "region_id", 100), _
                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                    "iteminventorygroup_descr", "Descr", "iteminventorygroup_descr", 100), _
                    CreateDataGridViewColumn(New DataGridViewCheckBoxColumn(), _
                    "iteminventorygroup_isdisabled", "Dis", "iteminventorygroup_isdisabled", 30), _
                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                    "iteminventorygroup_createby", "Create By", "iteminventorygroup_createby", 100), _
                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                    "iteminventorygroup_createdate", "Create Date", "iteminventorygroup_createdate", 100), _
                    CreateDataGridViewColumn(New DataGridViewComboBoxColumn(), _
                    "budgetacc_id", "BudgetAcc", "budgetacc_id", 100)})

            objDgv.AllowUserToAddRows = False
            objDgv.AllowUserToDeleteRows = False
            objDgv.AllowUserToResizeRows = False
            objDgv.AutoGenerateColumns = False
            objDgv.ReadOnly = True
            objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        End With

    End Function

    ''' <summary>
    ''' Builds the editable subgroup grid. Region, type and subtype come from the header through
    ''' column defaults and the header change handlers, so those columns and the line number are
    ''' read-only and greyed. iteminventorygroup_id is hidden because saving writes it into added
    ''' rows. Sorting is switched off on every column so grid order stays the table's row order.
    ''' </summary>
    Private Function FormatDgvMstIteminventorysubgroup(ByRef objDgv As DataGridView) As Boolean
        objDgv.Columns.Clear()

        ' Initialize basic DataGridView properties.
        With objDgv.Columns
            .AddRange(New DataGridViewColumn() _
                    {CreateDataGridViewColumn(New DataGridViewTextBoxColumn(),
                    "iteminventorysubgroup_line", "Line", "iteminventorysubgroup_line", 30),
                     CreateDataGridViewColumn(New DataGridViewComboBoxColumn(),
                     "region_id", "Region", "region_id", 100),
                     CreateDataGridViewColumn(New DataGridViewTextBoxColumn(),
                     "iteminventorytype_id", "Type", "iteminventorytype_id", 35),
                     CreateDataGridViewColumn(New DataGridViewTextBoxColumn(),
                     "iteminventorysubtype_id", "SubType", "iteminventorysubtype_id", 60),
                     CreateDataGridViewColumn(New DataGridViewTextBoxColumn(),
                     "iteminventorygroup_id", "Gro", "iteminventorygroup_id", 100),
                     CreateDataGridViewColumn(New DataGridViewTextBoxColumn(),
                     "iteminventorysubgroup_id", "SubGroup ID", "iteminventorysubgroup_id", 100),
                     CreateDataGridViewColumn(New DataGridViewTextBoxColumn(),
                     "iteminventorysubgroup_name", "SubGroup Name", "iteminventorysubgroup_name", 150),
                     CreateDataGridViewColumn(New DataGridViewTextBoxColumn(),
                     "iteminventorysubgroup_nameshort", "SubGroup NameShort", "iteminventorysubgroup_nameshort", 150),
                     CreateDataGridViewColumn(New DataGridViewTextBoxColumn(),
                     "iteminventorysubgroup_descr", "Descr", "iteminventorysubgroup_descr", 300),
                     CreateDataGridViewColumn(New DataGridViewCheckBoxColumn(),
                     "iteminventorysubgroup_isdisabled", "Dis", "iteminventorysubgroup_isdisabled", 30),
                     CreateDataGridViewColumn(New DataGridViewTextBoxColumn(),
                     "iteminventorysubgroup_createby", "Create By", "iteminventorysubgroup_createby", 100),
                     CreateDataGridViewColumn(New DataGridViewTextBoxColumn(),
                     "iteminventorysubgroup_createdate", "Create Date", "iteminventorysubgroup_createdate", 100),
                     CreateDataGridViewColumn(New DataGridViewComboBoxColumn(),
                     "budgetacc_id", "BudgetAcc", "budgetacc_id", 100),
                     CreateDataGridViewColumn(New DataGridViewComboBoxColumn(),
                     "acc_id_buy", "CostAcc", "acc_id_buy", 100),
                     CreateDataGridViewColumn(New DataGridViewComboBoxColumn(),
                     "acc_id_sale", "SalesAcc", "acc_id_sale", 100),
                     CreateDataGridViewColumn(New DataGridViewComboBoxColumn(),
                     "acc_id_saledisc", "SalesDiscAcc", "acc_id_saledisc", 100)})

            With objDgv.Columns("iteminventorysubgroup_line")
                .ReadOnly = True
                .DefaultCellStyle.BackColor = Color.Gainsboro
            End With
            With objDgv.Columns("region_id")
                .ReadOnly = True
                .DefaultCellStyle.BackColor = Color.Gainsboro
            End With
            With objDgv.Columns("iteminventorytype_id")
                .ReadOnly = True
                .DefaultCellStyle.BackColor = Color.Gainsboro
            End With
            With objDgv.Columns("iteminventorysubtype_id")
                .ReadOnly = True
                .DefaultCellStyle.BackColor = Color.Gainsboro
            End With

            objDgv.AllowUserToAddRows = False
            objDgv.AllowUserToDeleteRows = False

            objDgv.AutoGenerateColumns = False

            objDgv.Columns("iteminventorysubgroup_line").SortMode = DataGridViewColumnSortMode.NotSortable
            objDgv.Columns("region_id").SortMode = DataGridViewColumnSortMode.NotSortable
            objDgv.Columns("iteminventorytype_id").SortMode = DataGridViewColumnSortMode.NotSortable
            objDgv.Columns("iteminventorysubtype_id").SortMode = DataGridViewColumnSortMode.NotSortable
            objDgv.Columns("iteminventorygroup_id").SortMode = DataGridViewColumnSortMode.NotSortable
            objDgv.Columns("iteminventorysubgroup_id").SortMode = DataGridViewColumnSortMode.NotSortable
            objDgv.Columns("iteminventorysubgroup_name").SortMode = DataGridViewColumnSortMode.NotSortable
            objDgv.Columns("iteminventorysubgroup_nameshort").SortMode = DataGridViewColumnSortMode.NotSortable
            objDgv.Columns("iteminventorysubgroup_descr").SortMode = DataGridViewColumnSortMode.NotSortable
            objDgv.Columns("iteminventorysubgroup_isdisabled").SortMode = DataGridViewColumnSortMode.NotSortable
            objDgv.Columns("iteminventorysubgroup_createby").SortMode = DataGridViewColumnSortMode.NotSortable
            objDgv.Columns("iteminventorysubgroup_createdate").SortMode = DataGridViewColumnSortMode.NotSortable
            objDgv.Columns("budgetacc_id").SortMode = DataGridViewColumnSortMode.NotSortable
            objDgv.Columns("acc_id_buy").SortMode = DataGridViewColumnSortMode.NotSortable
            objDgv.Columns("acc_id_sale").SortMode = DataGridViewColumnSortMode.NotSortable
            objDgv.Columns("acc_id_saledisc").SortMode = DataGridViewColumnSortMode.NotSortable

            ' Hidden because the value is 0 on new lines until the header's id is stamped in at
            ' save time.
            objDgv.Columns("iteminventorygroup_id").Visible = False
        End With
    End Function

    ''' <summary>
    ''' Builds the region-user grid. Only the Sel checkbox is editable; Def is set by the header
    ''' region combo handler, which matches rows on the hidden region_id column.
    ''' </summary>
    Private Function FormatDgvMstIteminventorygroupregionuser(ByRef objDgv As DataGridView) As Boolean
        objDgv.Columns.Clear()

        ' Initialize basic DataGridView properties.
        With objDgv.Columns
            .AddRange(New DataGridViewColumn() _
                    {CreateDataGridViewColumn(New DataGridViewCheckBoxColumn(),
                    "iteminventorygroupregion_selected", "Sel", "iteminventorygroupregion_selected", 30),
                     CreateDataGridViewColumn(New DataGridViewCheckBoxColumn(),
                     "iteminventorygroupregion_default", "Def", "iteminventorygroupregion_default", 30),
                     CreateDataGridViewColumn(New DataGridViewTextBoxColumn(),
                     "region_id", "Region", "region_id", 100),
                     CreateDataGridViewColumn(New DataGridViewTextBoxColumn(),
                     "region_name", "Region", "region_name", 100),
                     CreateDataGridViewColumn(New DataGridViewTextBoxColumn(),
                     "region_nameshort", "NameShort", "region_nameshort", 100),
                     CreateDataGridViewColumn(New DataGridViewCheckBoxColumn(),
                     "region_isdisabled", "Dis", "region_isdisabled", 30),
                     CreateDataGridViewColumn(New DataGridViewTextBoxColumn(),
                     "region_pic", "PIC", "region_pic", 100),
                     CreateDataGridViewColumn(New DataGridViewCheckBoxColumn(),
                     "region_isgroup", "Group", "region_isgroup", 35),
                     CreateDataGridViewColumn(New DataGridViewTextBoxColumn(),
                     "strukturunit_id", "StukturUnit", "strukturunit_id", 100),
                     CreateDataGridViewColumn(New DataGridViewTextBoxColumn(),
                     "region_extid", "ExtID", "region_extid", 100)})

            objDgv.AllowUserToAddRows = False
            objDgv.AllowUserToDeleteRows = False
            objDgv.AutoGenerateColumns = False
            objDgv.AllowUserToResizeColumns = False
            objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect

            objDgv.Columns("region_id").Visible = False

            objDgv.Columns("iteminventorygroupregion_selected").ReadOnly = False
            objDgv.Columns("iteminventorygroupregion_default").ReadOnly = True
            objDgv.Columns("region_name").ReadOnly = True
            objDgv.Columns("region_nameshort").ReadOnly = True
            objDgv.Columns("region_isdisabled").ReadOnly = True
            objDgv.Columns("region_pic").ReadOnly = True
            objDgv.Columns("region_isgroup").ReadOnly = True
            objDgv.Columns("strukturunit_id").ReadOnly = True
            objDgv.Columns("region_extid").ReadOnly = True

        End With
    End Function

    ''' <summary>
    ''' Builds the transaction grid. Name, id, type and disabled columns are read-only and the group
    ''' id is hidden, leaving the selected checkbox for the user or the lnk handlers to change.
    ''' </summary>
    Private Function FormatDgvMstIteminventorygrouptransaksi(ByRef objDgv As DataGridView) As Boolean
        objDgv.Columns.Clear()

        ' Initialize basic DataGridView properties.
        With objDgv.Columns
            .AddRange(New DataGridViewColumn() _
                    {CreateDataGridViewColumn(New DataGridViewCheckBoxColumn(),
                    "selected", "Sel", "selected", 30),
                     CreateDataGridViewColumn(New DataGridViewTextBoxColumn(),
                     "iteminventorygroup_id", "Group", "iteminventorygroup_id", 100),
                     CreateDataGridViewColumn(New DataGridViewTextBoxColumn(),
                     "transaksi_name", "Transaksi Name", "transaksi_name", 250),
                     CreateDataGridViewColumn(New DataGridViewTextBoxColumn(),
                     "transaksi_id", "Transaksi ID", "transaksi_id", 100),
                     CreateDataGridViewColumn(New DataGridViewTextBoxColumn(),
                     "transaksitype_id", "Type", "transaksitype_id", 55),
                     CreateDataGridViewColumn(New DataGridViewCheckBoxColumn(),
                     "transaksi_isdisabled", "Dis", "transaksi_isdisabled", 30)})

            With objDgv.Columns("transaksi_name")
                .ReadOnly = True
            End With
            With objDgv.Columns("transaksitype_id")
                .ReadOnly = True
            End With
            With objDgv.Columns("transaksi_isdisabled")
                .ReadOnly = True
            End With
            With objDgv.Columns("transaksi_id")
                .ReadOnly = True
            End With

            objDgv.AllowUserToAddRows = False
            objDgv.AllowUserToDeleteRows = False
            objDgv.AutoGenerateColumns = False
            objDgv.AllowUserToResizeRows = False
            objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect

            objDgv.Columns("iteminventorygroup_id").Visible = False

        End With
    End Function

    ''' <summary>
    ''' Builds a change-log grid with line, date, action, table, description, last value, user and
    ''' row id columns, the group id hidden.
    ''' </summary>
    Private Function FormatDgvMstIteminventorygrouplog(ByRef objDgv As DataGridView) As Boolean
        objDgv.Columns.Clear()

        ' Initialize basic DataGridView properties.
        With objDgv.Columns
            .AddRange(New DataGridViewColumn() _
                    {CreateDataGridViewColumn(New DataGridViewTextBoxColumn(),
                    "iteminventorygroup_id", "Group", "iteminventorygroup_id", 100),
                     CreateDataGridViewColumn(New DataGridViewTextBoxColumn(),
                     "iteminventorygrouplog_line", "Line", "iteminventorygrouplog_line", 100),
                     CreateDataGridViewColumn(New DataGridViewTextBoxColumn(),
                     "iteminventorygrouplog_date", "Date", "iteminventorygrouplog_date", 100),
                     CreateDataGridViewColumn(New DataGridViewTextBoxColumn(),
                     "iteminventorygrouplog_action", "Action", "iteminventorygrouplog_action", 100),
                     CreateDataGridViewColumn(New DataGridViewTextBoxColumn(),
                     "iteminventorygrouplog_table", "Table", "iteminventorygrouplog_table", 100),
                     CreateDataGridViewColumn(New DataGridViewTextBoxColumn(),
                     "iteminventorygrouplog_descr", "Descr", "iteminventorygrouplog_descr", 100),
                     CreateDataGridViewColumn(New DataGridViewTextBoxColumn(),
                     "iteminventorygrouplog_lastvalue", "Last Value", "iteminventorygrouplog_lastvalue", 100),
                     CreateDataGridViewColumn(New DataGridViewTextBoxColumn(),
                     "iteminventorygrouplog_username", "Username", "iteminventorygrouplog_username", 100),
                     CreateDataGridViewColumn(New DataGridViewTextBoxColumn(),
                     "rowid", "Row ID", "rowid", 100)})

            objDgv.AllowUserToAddRows = False
            objDgv.AllowUserToDeleteRows = False
            objDgv.Columns("iteminventorygroup_id").Visible = False
        End With
    End Function

    ''' <summary>
    ''' Anchors the tab controls and detail grids to all four sides so they resize with the form,
    ''' docks the search panel above the list grid, and builds all grid columns before any data
    ''' source is attached.
    ''' </summary>
    Private Function InitLayoutUI() As Boolean

        'initialize property of main tabControl
        ftabMain.Anchor = AnchorStyles.Bottom
        ' AnchorStyles are bit flags with distinct values, so adding them equals combining them:
        ' Bottom 2 + Top 1 + Right 8 + Left 4 gives 15, every side.
        ftabMain.Anchor += AnchorStyles.Top
        ftabMain.Anchor += AnchorStyles.Right
        ftabMain.Anchor += AnchorStyles.Left

        ftabDataDetil.Anchor = AnchorStyles.Bottom
        ftabDataDetil.Anchor += AnchorStyles.Top
        ftabDataDetil.Anchor += AnchorStyles.Right
        ftabDataDetil.Anchor += AnchorStyles.Left

        DgvMstIteminventorysubgroup.Anchor = AnchorStyles.Bottom
        DgvMstIteminventorysubgroup.Anchor += AnchorStyles.Top
        DgvMstIteminventorysubgroup.Anchor += AnchorStyles.Right
        DgvMstIteminventorysubgroup.Anchor += AnchorStyles.Left

        DgvMstIteminventoryregionuser.Anchor = AnchorStyles.Bottom
        DgvMstIteminventoryregionuser.Anchor += AnchorStyles.Top
        DgvMstIteminventoryregionuser.Anchor += AnchorStyles.Right
        DgvMstIteminventoryregionuser.Anchor += AnchorStyles.Left

        DgvMstIteminventorygrouptransaksi.Anchor = AnchorStyles.Bottom
        DgvMstIteminventorygrouptransaksi.Anchor += AnchorStyles.Top
        DgvMstIteminventorygrouptransaksi.Anchor += AnchorStyles.Right
        DgvMstIteminventorygrouptransaksi.Anchor += AnchorStyles.Left

        DgvMstIteminventorygrouplog.Anchor = AnchorStyles.Bottom
        DgvMstIteminventorygrouplog.Anchor += AnchorStyles.Top
        DgvMstIteminventorygrouplog.Anchor += AnchorStyles.Right
        DgvMstIteminventorygrouplog.Anchor += AnchorStyles.Left

        ftabMain.TabPages(1).BackColor = Color.Gainsboro
        PnlDfSearch.Dock = DockStyle.Top
        PnlDfSearch.Visible = False
        PnlDfMain.Dock = DockStyle.Fill
        DgvMstIteminventorygroup.Dock = DockStyle.Fill

        ' Each FormatDgv function clears and rebuilds columns, so these calls must run before Load
        ' attaches data sources and combo lookup lists to the columns.
        FormatDgvMstIteminventorygroup(DgvMstIteminventorygroup)
        FormatDgvMstIteminventorysubgroup(DgvMstIteminventorysubgroup)
        FormatDgvMstIteminventorygroupregionuser(DgvMstIteminventoryregionuser)
        FormatDgvMstIteminventorygrouptransaksi(DgvMstIteminventorygrouptransaksi)

        ' Makes the detail row buttons visible; whether they are enabled is decided by the
        ' selected main tab.
        tbtnRowAdd.Visible = True
        tbtnRowDel.Visible = True
        ToolStripSeparator4.Visible = True

    End Function

    ''' <summary>
    ''' Removes every header control binding. Adding a second binding to an already bound control
    ''' property throws, and OpenRowMaster swaps in a new buffer table, so BindingStop must precede
    ''' each BindingStart.
    ''' </summary>
    Private Function BindingStop() As Boolean

        obj_Region_id.DataBindings.Clear()
        obj_Iteminventorytype_id.DataBindings.Clear()
        obj_Iteminventorysubtype_id.DataBindings.Clear()
        obj_Iteminventorygroup_id.DataBindings.Clear()
        obj_Iteminventorygroup_name.DataBindings.Clear()
        obj_Iteminventorygroup_descr.DataBindings.Clear()
        obj_Iteminventorygroup_isdisabled.DataBindings.Clear()
        obj_Iteminventorygroup_createby.DataBindings.Clear()
        obj_Iteminventorygroup_createdate.DataBindings.Clear()
        obj_Iteminventorygroup_modifyby.DataBindings.Clear()
        obj_Iteminventorygroup_modifydate.DataBindings.Clear()
        obj_Budgetacc_id.DataBindings.Clear()
        obj_Rowid.DataBindings.Clear()

        Return True
    End Function

    ''' <summary>
    ''' Binds header controls to the table currently held in tbl_MstIteminventorygroup_Temp: combos
    ''' through SelectedValue, the disabled flag through Checked and the rest through Text. Bindings
    ''' follow the object present at call time, so any later replacement of the field needs another
    ''' BindingStop and BindingStart.
    ''' </summary>
    Private Function BindingStart() As Boolean

        obj_Region_id.DataBindings.Add( _
            New Binding("SelectedValue", tbl_MstIteminventorygroup_Temp, "region_id"))
        obj_Iteminventorytype_id.DataBindings.Add( _
            New Binding("Text", tbl_MstIteminventorygroup_Temp, "iteminventorytype_id"))
        obj_Iteminventorysubtype_id.DataBindings.Add( _
            New Binding("Text", tbl_MstIteminventorygroup_Temp, "iteminventorysubtype_id"))
        obj_Iteminventorygroup_id.DataBindings.Add( _
           New Binding("Text", tbl_MstIteminventorygroup_Temp, "iteminventorygroup_id"))
        obj_Iteminventorygroup_name.DataBindings.Add( _
            New Binding("Text", tbl_MstIteminventorygroup_Temp, "iteminventorygroup_name"))
        obj_Iteminventorygroup_descr.DataBindings.Add( _
           New Binding("Text", tbl_MstIteminventorygroup_Temp, "iteminventorygroup_descr"))
        obj_Iteminventorygroup_isdisabled.DataBindings.Add( _
           New Binding("Checked", tbl_MstIteminventorygroup_Temp, "iteminventorygroup_isdisabled"))
        obj_Iteminventorygroup_createby.DataBindings.Add( _
            New Binding("Text", tbl_MstIteminventorygroup_Temp, "iteminventorygroup_createby"))
        obj_Iteminventorygroup_createdate.DataBindings.Add( _
           New Binding("Text", tbl_MstIteminventorygroup_Temp, "iteminventorygroup_createdate"))
        obj_Iteminventorygroup_modifyby.DataBindings.Add( _
            New Binding("Text", tbl_MstIteminventorygroup_Temp, "iteminventorygroup_modifyby"))
        obj_Iteminventorygroup_modifydate.DataBindings.Add( _
           New Binding("Text", tbl_MstIteminventorygroup_Temp, "iteminventorygroup_modifydate"))
        obj_Budgetacc_id.DataBindings.Add(New Binding("SelectedValue", Me.tbl_MstIteminventorygroup_Temp, "budgetacc_id"))
        obj_Rowid.DataBindings.Add(New Binding("Text", Me.tbl_MstIteminventorygroup_Temp, "rowid"))

        Return True

    End Function

#Region "Method Custom"
    ''' <summary>
    ''' Opens the new-group dialog centred on screen with the channel and the type and subtype
    ''' tables, and returns whatever OpenDialog returns. The FormAfterNew handler treats Nothing as
    ''' a cancel and otherwise reads a Collection holding a DataTable under "ITEMGROUP_NEW".
    ''' </summary>
    Friend Function OpenIteminventorygroupNew() As Object

        'GUI - open dialog and get some initial data
        Dim dlgNew As New dlgMstIteminventorygroupNew
        dlgNew.StartPosition = FormStartPosition.CenterScreen
        dlgNew.ShowInTaskbar = False

        dlgNew.InitData(_CHANNEL, tbl_MstIteminventoryType_FormHeader, tbl_MstIteminventorysubtype_FormHeader)

        Dim row_result As Object = dlgNew.OpenDialog(Me, Me, _CHANNEL)

        Return row_result

    End Function

    ''' <summary>
    ''' Prepares a blank group. FormBeforeNew runs first, so the dialog opens before anything is
    ''' cleared. The buffer and subgroup table are then emptied, the subgroup table is rebuilt, one
    ''' blank header row is added through the currency manager and the sizes are recorded as the
    ''' change-detection baseline. FormAfterNew then copies type and subtype from the dialog result
    ''' into that row.
    ''' </summary>
    Private Function uiMstIteminventorygroup_NewData() As Boolean

        Dim id As New Object
        RaiseEvent FormBeforeNew(id)

        tbl_MstIteminventorygroup_Temp.Clear()
        tbl_MstIteminventorysubgroup.Clear()

        ' A new table instance gives fresh column settings for the new group. With seed 10 and
        ' step 10, lines added afterwards are numbered 10, 20, 30 and so on.
        tbl_MstIteminventorysubgroup = clsDataset.CreateTblMstIteminventorysubgroup
        ' Lines added to a new group carry 0 as group id until a save stamps the header's id into
        ' every Added row.
        tbl_MstIteminventorysubgroup.Columns("iteminventorygroup_id").DefaultValue = 0

        ' A DataColumn refuses AutoIncrement while it has a non-null DefaultValue, so the default
        ' is cleared before the switch.
        tbl_MstIteminventorysubgroup.Columns("iteminventorysubgroup_line").DefaultValue = DBNull.Value

        tbl_MstIteminventorysubgroup.Columns("iteminventorysubgroup_line").AutoIncrement = True
        tbl_MstIteminventorysubgroup.Columns("iteminventorysubgroup_line").AutoIncrementSeed = 10
        tbl_MstIteminventorysubgroup.Columns("iteminventorysubgroup_line").AutoIncrementStep = 10

        ' The grid is rebound because the field now refers to a new table object.
        DgvMstIteminventorysubgroup.DataSource = tbl_MstIteminventorysubgroup

        ' Commits any pending edit on the buffer before the blank row is added.
        BindingContext.Item(tbl_MstIteminventorygroup_Temp).EndCurrentEdit()

        Try
            ' AddNew appends a row filled from column defaults and EndCurrentEdit commits it,
            ' leaving one Added row that the save code later recognises as a new group.
            BindingContext.Item(tbl_MstIteminventorygroup_Temp).AddNew()
            BindingContext.Item(tbl_MstIteminventorygroup_Temp).EndCurrentEdit()

            BindingContext.Item(tbl_MstIteminventorysubgroup).EndCurrentEdit()
            BindingContext.Item(tbl_MstIteminventorygroup_RegionUser).EndCurrentEdit()
            BindingContext.Item(tbl_MstIteminventorygroup_Transaksi).EndCurrentEdit()

            'record original number of rows
            tbl_MstIteminventorygroup_Temp_Size = clsUtil.GetDataTableSize(tbl_MstIteminventorygroup_Temp)
            ' ConfirmSaveBeforeMove compares against these values, so the blank record counts as
            ' unchanged until the user edits it.
            tbl_MstIteminventorysubgroup_Size = clsUtil.GetDataTableSize(tbl_MstIteminventorysubgroup)
            tbl_MstIteminventorygroup_RegionUser_Size = clsUtil.GetDataTableSize(tbl_MstIteminventorygroup_RegionUser)
            tbl_MstIteminventorygroup_Transaksi_Size = clsUtil.GetDataTableSize(tbl_MstIteminventorygroup_Transaksi)

        Catch Ex As Exception
            MessageBox.Show(Ex.Source)
        End Try
        ' id holds whatever the FormBeforeNew handler stored: the dialog result, or Nothing when
        ' the dialog was cancelled.
        RaiseEvent FormAfterNew(id)
    End Function

    ''' <summary>
    ''' Reloads the list through DataFill with the query name adm03_MstIteminventorygroup_Select, a
    ''' where clause and the channel chosen in cboSearchChannel. In filter mode the clause limits
    ''' rows to _ITEMINVENTORYSUBTYPE with single quotes doubled, so a value A'B becomes 'A''B'
    ''' inside the literal. The list is cleared first, so a failed fill leaves it empty after the
    ''' error message.
    ''' </summary>
    Private Function uiMstIteminventorygroup_Retrieve() As Boolean

        Dim sqlWhereInitial$ = ""
        Dim sqlWhere$ = ""

        If FILTER_QUERY_MODE Then
            If sqlWhere = "" Then
                sqlWhere = sqlWhere + String.Format("iteminventorysubtype_id = '{0}'", Replace(_ITEMINVENTORYSUBTYPE, "'", "''"))
            Else
                sqlWhere = sqlWhere + " AND " + String.Format("iteminventorysubtype_id = '{0}'", Replace(_ITEMINVENTORYSUBTYPE, "'", "''"))
            End If
        End If

        sqlWhere = sqlWhereInitial + sqlWhere

        tbl_MstIteminventorygroup.Clear()

        Try
            DataFill(tbl_MstIteminventorygroup, "adm03_MstIteminventorygroup_Select", sqlWhere, cboSearchChannel.SelectedValue, "")
            DgvMstIteminventorygroup.DataSource = tbl_MstIteminventorygroup
        Catch ex As Exception
            ''jika terjadi exception maka batalkan operasi
            MsgBox(ex.Message)
            Exit Function
        End Try

    End Function

    ''' <summary>
    ''' Saves the open group in one service call. Pending edits in the four tables are committed and
    ''' GetChanges collects only changed rows; if none changed the user is told so and no call is
    ''' made. Each non-empty change table goes into a DataSet under a fixed name after the header's
    ''' id is stamped on added detail rows. On success the DataSet's tables are merged back in place
    ''' of local rows and the size baselines are recorded again.
    ''' </summary>
    Private Function uiMstIteminventorygroup_Save() As Boolean

        'init variable
        Dim adoConnection As New OleDb.OleDbConnection(DSN)
        Dim dataSet As New DataSet
        Dim i As Integer
        Dim id As New Object
        Dim rowstate As DataRowState
        Dim saveResult As FormSaveResult

        i = 0

        Me.Cursor = Cursors.WaitCursor

        RaiseEvent FormBeforeSave(id)

        BindingContext.Item(tbl_MstIteminventorygroup_Temp).EndCurrentEdit()
        Dim dtGroupChanges As DataTable = tbl_MstIteminventorygroup_Temp.GetChanges()

        ' EndEdit pushes an open grid cell edit into its row and EndCurrentEdit ends the row edit;
        ' without both, the last typed value would be missing from GetChanges.
        DgvMstIteminventorysubgroup.EndEdit()
        BindingContext.Item(tbl_MstIteminventorysubgroup).EndCurrentEdit()
        Dim dtSubGroupChanges As DataTable = tbl_MstIteminventorysubgroup.GetChanges()

        DgvMstIteminventoryregionuser.EndEdit()
        BindingContext.Item(tbl_MstIteminventorygroup_RegionUser).EndCurrentEdit()
        Dim dtUserChanges As DataTable = tbl_MstIteminventorygroup_RegionUser.GetChanges()

        DgvMstIteminventorygrouptransaksi.EndEdit()
        BindingContext.Item(tbl_MstIteminventorygroup_Transaksi).EndCurrentEdit()
        Dim dtTransaksiChanges As DataTable = tbl_MstIteminventorygroup_Transaksi.GetChanges()

        ' When only detail rows changed on an existing group, writing modifyby marks the header
        ' Modified so it is sent as well; a new header is already Added and is left alone.
        If Not dtSubGroupChanges Is Nothing Or Not dtUserChanges Is Nothing Or
            Not dtTransaksiChanges Is Nothing Then
            If tbl_MstIteminventorygroup_Temp.Rows(0).RowState() <> DataRowState.Added Then
                tbl_MstIteminventorygroup_Temp.Rows(0)("iteminventorygroup_modifyby") = UserName
                dtGroupChanges = tbl_MstIteminventorygroup_Temp.GetChanges()
            End If
        End If

        'save
        If Not dtGroupChanges Is Nothing Or Not dtSubGroupChanges Is Nothing Or Not dtUserChanges Is Nothing Or Not dtTransaksiChanges Is Nothing Then
            ' The header's row state is captured before the merge below clears the buffer, so the
            ' later Added check still knows whether this was a new group.
            Try
                'record rowstate
                rowstate = tbl_MstIteminventorygroup_Temp.Rows(0).RowState()

                ' For a new group this is whatever the user typed in place of the "#MANUAL" text.
                id = tbl_MstIteminventorygroup_Temp.Rows(0)("iteminventorygroup_id")

                If Not dtGroupChanges Is Nothing Then
                    'add value to dtIteminventorygroupChanges
                    dataSet.Tables.Add(dtGroupChanges)
                    'set dataSet.Table name
                    dataSet.Tables(dataSet.Tables.Count - 1).TableName = "tbl_MstIteminventorygroup_Temp"
                End If

                If Not dtSubGroupChanges Is Nothing Then
                    ' Only Added detail rows receive the header's id; rows already saved keep
                    ' theirs. GetChanges is called again afterwards because it returns a copy, and
                    ' the earlier copy was taken before these writes.
                    For i = 0 To tbl_MstIteminventorysubgroup.Rows.Count - 1
                        If tbl_MstIteminventorysubgroup.Rows(i).RowState = DataRowState.Added Then
                            tbl_MstIteminventorysubgroup.Rows(i)("iteminventorygroup_id") = id
                        End If
                    Next

                    'add value to dtSubGroupChanges
                    dtSubGroupChanges = tbl_MstIteminventorysubgroup.GetChanges()
                    dataSet.Tables.Add(dtSubGroupChanges)
                    'set dataSet.Table name
                    dataSet.Tables(dataSet.Tables.Count - 1).TableName = "tbl_MstIteminventorysubgroup"

                End If

                If Not dtUserChanges Is Nothing Then
                    For i = 0 To tbl_MstIteminventorygroup_RegionUser.Rows.Count - 1
                        If tbl_MstIteminventorygroup_RegionUser.Rows(i).RowState = DataRowState.Added Then
                            tbl_MstIteminventorygroup_RegionUser.Rows(i)("iteminventorygroup_id") = id
                        End If
                    Next

                    'add value to dtUserChanges
                    dtUserChanges = tbl_MstIteminventorygroup_RegionUser.GetChanges()
                    dataSet.Tables.Add(dtUserChanges)
                    'set dataSet.Table name
                    dataSet.Tables(dataSet.Tables.Count - 1).TableName = "tbl_MstIteminventorygroup_RegionUser"
                End If

                If Not dtTransaksiChanges Is Nothing Then
                    For i = 0 To tbl_MstIteminventorygroup_Transaksi.Rows.Count - 1
                        If tbl_MstIteminventorygroup_Transaksi.Rows(i).RowState = DataRowState.Added Then
                            tbl_MstIteminventorygroup_Transaksi.Rows(i)("iteminventorygroup_id") = id
                        End If
                    Next

                    'add value to dtTransaksiChanges
                    dtTransaksiChanges = tbl_MstIteminventorygroup_Transaksi.GetChanges()
                    dataSet.Tables.Add(dtTransaksiChanges)
                    'set dataSet.Table name
                    dataSet.Tables(dataSet.Tables.Count - 1).TableName = "tbl_MstIteminventorygroup_Transaksi"
                End If

                'save to database
                Dim bolResult As Boolean = wsDataset.uiMstIteminventorygroup_Save(id, dataSet, _CHANNEL, UserName)

                ' A False reply from the service becomes an exception so it follows the same error
                ' path as a failed call.
                If bolResult = False Then
                    Throw New Exception("Cannot Save Data")
                End If

                'merge table if adding data
                If Not dtGroupChanges Is Nothing Then
                    ' The buffer is cleared and refilled from the DataSet table, then
                    ' AcceptChanges makes that content the new unchanged state.
                    tbl_MstIteminventorygroup_Temp.Clear()
                    tbl_MstIteminventorygroup_Temp.Merge(dataSet.Tables("tbl_MstIteminventorygroup_Temp"))
                    tbl_MstIteminventorygroup_Temp.AcceptChanges()
                End If
                ' A newly saved group is merged into the list and the list position is set to
                ' Count, which the currency manager limits to the last row.
                If rowstate = DataRowState.Added Then
                    tbl_MstIteminventorygroup.Merge(tbl_MstIteminventorygroup_Temp)
                    Me.BindingContext.Item(tbl_MstIteminventorygroup).Position = Me.BindingContext.Item(tbl_MstIteminventorygroup).Count
                End If

                ' Detail tables are refreshed the same way as the header, but only those that had
                ' changes were sent and are replaced.
                If Not dtSubGroupChanges Is Nothing Then
                    tbl_MstIteminventorysubgroup.Clear()
                    tbl_MstIteminventorysubgroup.Merge(dataSet.Tables("tbl_MstIteminventorysubgroup"))
                    tbl_MstIteminventorysubgroup.AcceptChanges()
                End If

                If Not dtUserChanges Is Nothing Then
                    tbl_MstIteminventorygroup_RegionUser.Clear()
                    tbl_MstIteminventorygroup_RegionUser.Merge(dataSet.Tables("tbl_MstIteminventorygroup_RegionUser"))
                    tbl_MstIteminventorygroup_RegionUser.AcceptChanges()
                End If

                If Not dtTransaksiChanges Is Nothing Then
                    tbl_MstIteminventorygroup_Transaksi.Clear()
                    tbl_MstIteminventorygroup_Transaksi.Merge(dataSet.Tables("tbl_MstIteminventorygroup_Transaksi"))
                    tbl_MstIteminventorygroup_Transaksi.AcceptChanges()
                End If

                ' Reported to FormAfterSave below together with the header's id.
                saveResult = FormSaveResult.SaveSuccess
                MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)

                'record original number of rows
                tbl_MstIteminventorygroup_Temp_Size = clsUtil.GetDataTableSize(tbl_MstIteminventorygroup_Temp)
                tbl_MstIteminventorysubgroup_Size = clsUtil.GetDataTableSize(tbl_MstIteminventorysubgroup)
                tbl_MstIteminventorygroup_RegionUser_Size = clsUtil.GetDataTableSize(tbl_MstIteminventorygroup_RegionUser)
                tbl_MstIteminventorygroup_Transaksi_Size = clsUtil.GetDataTableSize(tbl_MstIteminventorygroup_Transaksi)

            Catch Ex As Exception
                saveResult = FormSaveResult.SaveError
                MessageBox.Show("Data Cannot Be Saved" _
                & ControlChars.NewLine & Ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                adoConnection.Close()
            End Try

        Else
            'check if there is no changes
            saveResult = FormSaveResult.Nochanges
            MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        ' Raised on every path, including no changes and errors; its handler locks the id box.
        RaiseEvent FormAfterSave(id, saveResult)

        Me.Cursor = Cursors.Arrow
    End Function

    Private Function uiMstIteminventorygroup_Print() As Boolean

    End Function

    ''' <summary>
    ''' Asks Yes or No before deleting the list's current row. FormBeforeDelete and FormAfterDelete
    ''' are raised whether or not a row is deleted.
    ''' </summary>
    Private Function uiMstIteminventorygroup_Delete() As Boolean
        Dim id As New Object
        Dim ans As String = ""
        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeDelete(id)

        Me.Cursor = Cursors.WaitCursor

        If Not DgvMstIteminventorygroup.CurrentRow Is Nothing Then

            ans = CStr( _
                MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question))

            ' ans holds the dialog result as text, and the comparison converts it back, so only a
            ' Yes answer deletes.
            If ans = MsgBoxResult.Yes Then

                'delete row
                uiMstIteminventorygroup_DeleteRow(DgvMstIteminventorygroup.CurrentRow.Index)

            End If

        End If

        RaiseEvent FormAfterDelete(id)

        Me.Cursor = Cursors.Arrow

    End Function

    ''' <summary>
    ''' Deletes the group on the service by id, then removes it from the list and opens a
    ''' neighbouring row. Rows are removed through DefaultView because a sort chosen from the grid
    ''' header reorders the view, so a grid row index addresses the view rather than Rows. A service
    ''' error is shown before any list row is touched.
    ''' </summary>
    Private Function uiMstIteminventorygroup_DeleteRow(ByVal rowIndex As Integer) As Boolean

        Dim id As String = CStr(DgvMstIteminventorygroup.Rows(rowIndex).Cells("iteminventorygroup_id").Value)

        Try
            wsDataset.uiMstIteminventorygroup_DeleteRow(id)
            'delete grid row
            'check if total row grid = 1

            If DgvMstIteminventorygroup.Rows.Count > 1 Then
                Dim newValue As Integer
                ' With five rows: deleting index 0 opens index 1, then removes 0; deleting index 4
                ' opens 3, then removes 4; deleting index 2 removes it first, so OpenRow(2) loads
                ' the row that was at index 3.
                If rowIndex = 0 Then
                    newValue = rowIndex + 1
                    uiMstIteminventorygroup_OpenRow(newValue)
                    tbl_MstIteminventorygroup.Rows.Remove(tbl_MstIteminventorygroup.DefaultView(rowIndex).Row)
                ElseIf rowIndex = DgvMstIteminventorygroup.Rows.Count - 1 Then
                    newValue = rowIndex - 1
                    uiMstIteminventorygroup_OpenRow(newValue)
                    tbl_MstIteminventorygroup.Rows.Remove(tbl_MstIteminventorygroup.DefaultView(rowIndex).Row)
                Else
                    tbl_MstIteminventorygroup.Rows.Remove(tbl_MstIteminventorygroup.DefaultView(rowIndex).Row)
                    uiMstIteminventorygroup_OpenRow(rowIndex)
                End If
            Else
                ' With a single row there is no neighbour to open, so the buffer is emptied along
                ' with the list.
                tbl_MstIteminventorygroup_Temp.Clear()
                tbl_MstIteminventorygroup.Rows.Remove(tbl_MstIteminventorygroup.DefaultView(rowIndex).Row)
            End If
        Catch sqlEx As OleDb.OleDbException
            MessageBox.Show(sqlEx.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch Ex As Exception
            MessageBox.Show(Ex.Message)
        Finally
        End Try

    End Function

    ''' <summary>
    ''' Loads every part of one group using the id in the given list grid row, with the loading
    ''' indicator shown. The loads run in order master, subgroups, region users, transactions; each
    ''' wraps its error and rethrows, so a failure skips the remaining loads and shows one message,
    ''' and the indicator is still hidden. FormAfterOpenRow then resets the header and the detail
    ''' defaults.
    ''' </summary>
    Private Function uiMstIteminventorygroup_OpenRow(ByVal rowIndex As Integer) As Boolean

        Dim id As String = CStr(Me.DgvMstIteminventorygroup.Rows(rowIndex).Cells("iteminventorygroup_id").Value)

        Me.Cursor = Cursors.WaitCursor

        RaiseEvent FormBeforeOpenRow(id)

        fLoadingIndicator.Show()

        Try
            uiMstIteminventorygroup_OpenRowMaster(_CHANNEL, id)
            uiMstIteminventorygroup_OpenRowDetil(_CHANNEL, id)
            uiMstIteminventorygroup_OpenRowRegionUser(id, "", UserName)
            uiMstIteminventorygroup_OpenRowTransaksi(id, "")
        Catch Ex As Exception
            MessageBox.Show(Ex.Message, "MstIteminventorygroup: uiMstIteminventorygroup_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            fLoadingIndicator.Hide()
        End Try

        RaiseEvent FormAfterOpenRow(id)

        Me.Cursor = Cursors.Arrow

        Return True

    End Function

    ''' <summary>
    ''' Fetches the header into a new DataSet and makes its tbl_MstIteminventorygroup_Temp table the
    ''' new buffer. Bindings are dropped before the swap and rebuilt after it so the controls follow
    ''' the new object instead of the cleared one. The service call receives _CHANNEL.
    ''' </summary>
    Private Function uiMstIteminventorygroup_OpenRowMaster(ByVal channel_id As String, ByVal iteminventorygroup_id As String) As Boolean

        Dim dataset As New DataSet
        tbl_MstIteminventorygroup_Temp.Clear()
        fLoadingIndicator.SetMessage("Loading Open Data Master")
        fLoadingIndicator.Refresh()
        Try
            BindingStop()
            wsDataset.uiMstIteminventorygroup_OpenRowMaster(dataset, _CHANNEL, iteminventorygroup_id)
            tbl_MstIteminventorygroup_Temp = dataset.Tables("tbl_MstIteminventorygroup_Temp")
            BindingStart()
        Catch Ex As Exception
            Throw New Exception("MstIteminventorygroup: uiMstIteminventorygroup_OpenRowMaster()" & ControlChars.NewLine & Ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Replaces the subgroup table with the service's table and rebinds the grid. Column defaults
    ''' set on the previous table are lost, so FormAfterOpenRow sets region, type and subtype
    ''' defaults again.
    ''' </summary>
    Private Function uiMstIteminventorygroup_OpenRowDetil(ByVal channel_id As String, ByVal iteminventorygroup_id As String) As Boolean
        Dim dataset As New DataSet
        tbl_MstIteminventorysubgroup.Clear()
        fLoadingIndicator.SetMessage("Loading Open Data Detil")
        fLoadingIndicator.Refresh()
        Try
            wsDataset.uiMstIteminventorygroup_OpenRowDetil(dataset, channel_id, iteminventorygroup_id)
            tbl_MstIteminventorysubgroup = dataset.Tables("tbl_MstIteminventorysubgroup")
            DgvMstIteminventorysubgroup.DataSource = tbl_MstIteminventorysubgroup

        Catch Ex As Exception
            Throw New Exception("MstIteminventorygroup: uiMstIteminventorygroup_OpenRowDetil()" & ControlChars.NewLine & Ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Loads the region rows for the group; the UserName parameter hides the form's UserName inside
    ''' this function. FormAfterNew calls it with id "0" to obtain the list for a group not yet
    ''' saved.
    ''' </summary>
    Private Function uiMstIteminventorygroup_OpenRowRegionUser(ByVal iteminventorygroup_id As String, ByVal criteria As String, ByVal UserName As String) As Boolean
        Dim dataset As New DataSet
        tbl_MstIteminventorygroup_RegionUser.Clear()
        fLoadingIndicator.SetMessage("Loading Open Data Region User")
        fLoadingIndicator.Refresh()
        Try
            wsDataset.uiMstIteminventorygroup_OpenRowRegionUser(dataset, _CHANNEL, iteminventorygroup_id, criteria, UserName)
            tbl_MstIteminventorygroup_RegionUser = dataset.Tables("tbl_MstIteminventorygroup_RegionUser")
            DgvMstIteminventoryregionuser.DataSource = tbl_MstIteminventorygroup_RegionUser

        Catch Ex As Exception
            Throw New Exception("MstIteminventorygroup: uiMstIteminventorygroup_OpenRowRegionUser()" & ControlChars.NewLine & Ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Replaces the transaction table with the service's table for the group and rebinds its grid.
    ''' </summary>
    Private Function uiMstIteminventorygroup_OpenRowTransaksi(ByVal iteminventorygroup_id As String, ByVal criteria As String) As Boolean
        Dim dataset As New DataSet
        tbl_MstIteminventorygroup_Transaksi.Clear()
        fLoadingIndicator.SetMessage("Loading Open Data Transaksi")
        fLoadingIndicator.Refresh()
        Try
            wsDataset.uiMstIteminventorygroup_OpenRowTransaksi(dataset, _CHANNEL, iteminventorygroup_id, criteria)
            tbl_MstIteminventorygroup_Transaksi = dataset.Tables("tbl_MstIteminventorygroup_Transaksi")
            DgvMstIteminventorygrouptransaksi.DataSource = tbl_MstIteminventorygroup_Transaksi

        Catch Ex As Exception
            Throw New Exception("MstIteminventorygroup: uiMstIteminventorygroup_OpenRowTransaksi()" & ControlChars.NewLine & Ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Adds a row to the subgroup table through its currency manager only when the subgroup tab is
    ''' active. The new row takes the defaults set on the table's columns and the next line number.
    ''' </summary>
    Private Function uiMstIteminventorygroup_RowDetilAdd() As Boolean
        Dim tabSelected As String = ftabDataDetil.SelectedTab.Name
        Select Case tabSelected
            Case "ftabDataDetil_Subgroup"
                BindingContext.Item(tbl_MstIteminventorysubgroup).AddNew()
        End Select

    End Function

    ''' <summary>
    ''' Removes the current subgroup grid row. Reading SelectedCells(0) throws when no cell is
    ''' selected, which ends the function early, and the new-row placeholder is never removed.
    ''' Removing a bound grid row deletes its DataRow, so the next save sends the deletion.
    ''' </summary>
    Private Function uiMstIteminventorygroup_RowDetilDelete() As Boolean
        Try
            Dim associatedForm As Object

            associatedForm = DgvMstIteminventorysubgroup.SelectedCells(0)
        Catch ex As Exception
            Exit Function
        End Try

        If Not DgvMstIteminventorysubgroup.CurrentRow Is Nothing AndAlso
        Not DgvMstIteminventorysubgroup.CurrentRow.IsNewRow Then
            DgvMstIteminventorysubgroup.Rows.Remove(DgvMstIteminventorysubgroup.CurrentRow)
        End If

    End Function

    ''' <summary>
    ''' Moves to the first list row. On the data tab pending changes are offered for saving unless
    ''' DATA_ISLOCKED is set; a Cancel or a failed save keeps the current row.
    ''' </summary>
    Private Function uiMstIteminventorygroup_First() As Boolean

        Dim tabSelected As Integer
        Dim msg As String = "Data has been changed. " & ControlChars.NewLine & _
            "Save data changes before move to first record ?"
        Dim bSavingOk As Boolean
        tabSelected = ftabMain.SelectedIndex

        If DgvMstIteminventorygroup.Rows.Count > 0 Then
            If tabSelected = 1 Then
                'kalau open form cek datalocked
                If DATA_ISLOCKED Then
                    bSavingOk = True
                Else
                    bSavingOk = uiMstIteminventorygroup_ConfirmSaveBeforeMove(msg)
                End If
            Else
                bSavingOk = True
            End If

            If bSavingOk Then
                ' Setting CurrentCell moves CurrentRow, and RefreshPosition then opens that row
                ' when the data tab is showing.
                Me.DgvMstIteminventorygroup.CurrentCell = Me.DgvMstIteminventorygroup.Item(1, 0)
                uiMstIteminventorygroup_RefreshPosition()
            End If
        End If

    End Function

    ''' <summary>
    ''' Moves one list row up after the same save check as First.
    ''' </summary>
    Private Function uiMstIteminventorygroup_Prev() As Boolean

        Dim tabSelected As Integer
        Dim msg As String = "Data has been changed. " & ControlChars.NewLine & _
            "Save data changes before move to previous record ?"
        Dim bSavingOk As Boolean
        tabSelected = ftabMain.SelectedIndex

        If DgvMstIteminventorygroup.Rows.Count > 0 Then
            If tabSelected = 1 Then
                'kalau open form cek datalocked
                If DATA_ISLOCKED Then
                    bSavingOk = True
                Else
                    bSavingOk = uiMstIteminventorygroup_ConfirmSaveBeforeMove(msg)
                End If
            Else
                bSavingOk = True
            End If
            If bSavingOk Then
                ' At row 3 the current cell moves to row 2; at row 0 the guard stops because there
                ' is no earlier row.
                If Not DgvMstIteminventorygroup.CurrentCell.RowIndex() <= 0 Then
                    Me.DgvMstIteminventorygroup.CurrentCell = _
                        Me.DgvMstIteminventorygroup.Item( _
                            1, DgvMstIteminventorygroup.CurrentCell.RowIndex() - 1)

                    uiMstIteminventorygroup_RefreshPosition()
                End If
            End If
        End If

    End Function

    ''' <summary>
    ''' Moves one list row down after the same save check as First.
    ''' </summary>
    Private Function uiMstIteminventorygroup_Next() As Boolean

        Dim tabSelected As Integer
        Dim msg As String = "Data has been changed. " & ControlChars.NewLine & _
            "Save data changes before move to next record ?"
        Dim bSavingOk As Boolean
        tabSelected = ftabMain.SelectedIndex

        If DgvMstIteminventorygroup.Rows.Count > 0 Then

            If tabSelected = 1 Then
                'kalau open form cek datalocked
                If DATA_ISLOCKED Then
                    bSavingOk = True
                Else
                    bSavingOk = uiMstIteminventorygroup_ConfirmSaveBeforeMove(msg)
                End If
            Else
                bSavingOk = True
            End If
            If bSavingOk Then
                ' With five rows at index 4, 4 >= 4 so nothing moves; at index 2 the current cell
                ' moves to index 3.
                If Not DgvMstIteminventorygroup.CurrentCell.RowIndex _
                    >= DgvMstIteminventorygroup.Rows.Count - 1 Then

                    Me.DgvMstIteminventorygroup.CurrentCell = _
                        Me.DgvMstIteminventorygroup.Item( _
                            1, DgvMstIteminventorygroup.CurrentCell.RowIndex + 1)

                    uiMstIteminventorygroup_RefreshPosition()
                End If

            End If

        End If

    End Function

    ''' <summary>
    ''' Moves to the last list row, index Count - 1, after the same save check.
    ''' </summary>
    Private Function uiMstIteminventorygroup_Last() As Boolean

        Dim tabSelected As Integer
        Dim msg As String = "Data has been changed. " & ControlChars.NewLine & _
            "Save data changes before move to next record ?"
        Dim bSavingOk As Boolean
        tabSelected = ftabMain.SelectedIndex

        If DgvMstIteminventorygroup.Rows.Count > 0 Then

            If tabSelected = 1 Then
                'kalau open form cek datalocked
                If DATA_ISLOCKED Then
                    bSavingOk = True
                Else
                    bSavingOk = uiMstIteminventorygroup_ConfirmSaveBeforeMove(msg)
                End If
            Else
                bSavingOk = True
            End If
            If bSavingOk Then
                Me.DgvMstIteminventorygroup.CurrentCell = _
                    Me.DgvMstIteminventorygroup.Item( _
                        1, DgvMstIteminventorygroup.Rows.Count - 1)

                uiMstIteminventorygroup_RefreshPosition()
            End If

        End If

    End Function

    ''' <summary>
    ''' Opens the current list row only while the data tab is selected; on the list tab moving the
    ''' cell is all that is needed.
    ''' </summary>
    Private Function uiMstIteminventorygroup_RefreshPosition() As Boolean
        Dim tabSelected As Integer

        tabSelected = ftabMain.SelectedIndex

        Select Case tabSelected
            Case 1
                Call uiMstIteminventorygroup_OpenRow(DgvMstIteminventorygroup.CurrentRow.Index)
        End Select

    End Function

    ''' <summary>
    ''' Decides whether a move may go ahead, returning True to allow it. When no change is detected
    ''' it returns at once; otherwise it asks Yes, No or Cancel. Yes saves and allows the move only
    ''' if the save works, No allows the move and leaves the changes in the tables, Cancel blocks
    ''' it.
    ''' </summary>
    Private Function uiMstIteminventorygroup_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean

        'initialize variable
        Dim adoConnection As New OleDb.OleDbConnection(DSN)
        Dim dataSet As New DataSet
        Dim i As Integer = 0
        Dim id As New Object
        Dim rowstate As DataRowState
        Dim result As Boolean = True
        Dim bModified As Boolean = False
        Dim saveResult As FormSaveResult
        'cek data changed
        BindingContext.Item(tbl_MstIteminventorygroup_Temp).EndCurrentEdit()
        BindingContext.Item(tbl_MstIteminventorysubgroup).EndCurrentEdit()
        BindingContext.Item(tbl_MstIteminventorygroup_RegionUser).EndCurrentEdit()
        BindingContext.Item(tbl_MstIteminventorygroup_Transaksi).EndCurrentEdit()

        ' Change detection here compares each table's current GetDataTableSize with the size
        ' recorded after NewData, FormAfterNew, a successful save, or the budget handler. When all
        ' four match and no row is modified, the move goes ahead at once with no prompt.
        If clsUtil.GetDataTableSize(tbl_MstIteminventorygroup_Temp) = tbl_MstIteminventorygroup_Temp_Size And tbl_MstIteminventorygroup_Temp.GetChanges(DataRowState.Modified) Is Nothing And _
       clsUtil.GetDataTableSize(tbl_MstIteminventorysubgroup) = tbl_MstIteminventorysubgroup_Size And tbl_MstIteminventorysubgroup.GetChanges(DataRowState.Modified) Is Nothing And _
       clsUtil.GetDataTableSize(tbl_MstIteminventorygroup_RegionUser) = tbl_MstIteminventorygroup_RegionUser_Size And tbl_MstIteminventorygroup_RegionUser.GetChanges(DataRowState.Modified) Is Nothing And _
       clsUtil.GetDataTableSize(tbl_MstIteminventorygroup_Transaksi) = tbl_MstIteminventorygroup_Transaksi_Size And tbl_MstIteminventorygroup_Transaksi.GetChanges(DataRowState.Modified) Is Nothing Then
            bModified = False
            Return True
        Else
            bModified = True
        End If

        If Not DgvMstIteminventorygroup.CurrentCell Is Nothing Or bModified = True Then

            BindingContext.Item(tbl_MstIteminventorygroup_Temp).EndCurrentEdit()

            Dim dtGroupChanges As DataTable = tbl_MstIteminventorygroup_Temp.GetChanges()

            DgvMstIteminventorysubgroup.EndEdit()
            BindingContext.Item(tbl_MstIteminventorysubgroup).EndCurrentEdit()
            Dim dtSubGroupChanges As DataTable = tbl_MstIteminventorysubgroup.GetChanges()

            DgvMstIteminventoryregionuser.EndEdit()
            BindingContext.Item(tbl_MstIteminventorygroup_RegionUser).EndCurrentEdit()
            Dim dtUserChanges As DataTable = tbl_MstIteminventorygroup_RegionUser.GetChanges()

            DgvMstIteminventorygrouptransaksi.EndEdit()
            BindingContext.Item(tbl_MstIteminventorygroup_Transaksi).EndCurrentEdit()
            Dim dtTransaksiChanges As DataTable = tbl_MstIteminventorygroup_Transaksi.GetChanges()

            ' Sizes can differ while no table has changed rows; then no prompt is shown and the
            ' move is allowed.
            If Not dtGroupChanges Is Nothing Or Not dtSubGroupChanges Is Nothing Or Not dtUserChanges Is Nothing Or
                Not dtTransaksiChanges Is Nothing Then

                Dim result1 As DialogResult
                result1 = MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

                Select Case result1
                    Case Windows.Forms.DialogResult.Yes
                        ' Packs the changes the same way as uiMstIteminventorygroup_Save but
                        ' without stamping modifyby, and on success accepts the local rows as they
                        ' stand instead of merging the DataSet back.
                        RaiseEvent FormBeforeSave(id)

                        'save data here
                        Try
                            'record rowstate
                            rowstate = tbl_MstIteminventorygroup_Temp.Rows(0).RowState()

                            id = tbl_MstIteminventorygroup_Temp.Rows(0)("iteminventorygroup_id")

                            If Not dtGroupChanges Is Nothing Then
                                'add value to dtIteminventorygroupChanges
                                dataSet.Tables.Add(dtGroupChanges)
                                'set dataSet.Table name
                                dataSet.Tables(dataSet.Tables.Count - 1).TableName = "tbl_MstIteminventorygroup_Temp"
                            End If

                            If Not dtSubGroupChanges Is Nothing Then
                                For i = 0 To tbl_MstIteminventorysubgroup.Rows.Count - 1
                                    If tbl_MstIteminventorysubgroup.Rows(i).RowState = DataRowState.Added Then
                                        tbl_MstIteminventorysubgroup.Rows(i)("iteminventorygroup_id") = id
                                    End If
                                Next

                                'add value to dtSubGroupChanges
                                dtSubGroupChanges = tbl_MstIteminventorysubgroup.GetChanges()
                                dataSet.Tables.Add(dtSubGroupChanges)
                                'set dataSet.Table name
                                dataSet.Tables(dataSet.Tables.Count - 1).TableName = "tbl_MstIteminventorysubgroup"

                            End If

                            If Not dtUserChanges Is Nothing Then

                                For i = 0 To tbl_MstIteminventorygroup_RegionUser.Rows.Count - 1
                                    If tbl_MstIteminventorygroup_RegionUser.Rows(i).RowState = DataRowState.Added Then
                                        tbl_MstIteminventorygroup_RegionUser.Rows(i)("iteminventorygroup_id") = id
                                    End If
                                Next

                                'add value to dtUserChanges
                                dtUserChanges = tbl_MstIteminventorygroup_RegionUser.GetChanges()
                                dataSet.Tables.Add(dtUserChanges)
                                'set dataSet.Table name
                                dataSet.Tables(dataSet.Tables.Count - 1).TableName = "tbl_MstIteminventorygroup_RegionUser"

                            End If

                            If Not dtTransaksiChanges Is Nothing Then

                                For i = 0 To tbl_MstIteminventorygroup_Transaksi.Rows.Count - 1
                                    If tbl_MstIteminventorygroup_Transaksi.Rows(i).RowState = DataRowState.Added Then
                                        tbl_MstIteminventorygroup_Transaksi.Rows(i)("iteminventorygroup_id") = id
                                    End If
                                Next

                                'add value to dtTransaksiChanges
                                dtTransaksiChanges = tbl_MstIteminventorygroup_Transaksi.GetChanges()
                                dataSet.Tables.Add(dtTransaksiChanges)
                                'set dataSet.Table name
                                dataSet.Tables(dataSet.Tables.Count - 1).TableName = "tbl_MstIteminventorygroup_Transaksi"

                            End If

                            'save to database
                            Dim bolResult As Boolean = wsDataset.uiMstIteminventorygroup_Save(id, dataSet, _CHANNEL, UserName)

                            If bolResult = False Then
                                Throw New Exception("Cannot Save Data")
                            End If

                            tbl_MstIteminventorygroup_Temp.AcceptChanges()
                            tbl_MstIteminventorysubgroup.AcceptChanges()
                            tbl_MstIteminventorygroup_RegionUser.AcceptChanges()
                            tbl_MstIteminventorygroup_Transaksi.AcceptChanges()

                            'set currency manager position
                            If rowstate = DataRowState.Added Then
                                ' A new header is merged into the list and positioned at its end;
                                ' a modified header is copied by clsUtil.UpdateDataRow into the
                                ' list row at the list's current position.
                                tbl_MstIteminventorygroup.Merge(tbl_MstIteminventorygroup_Temp)
                                Me.BindingContext.Item(tbl_MstIteminventorygroup).Position = Me.BindingContext.Item(tbl_MstIteminventorygroup).Count
                            ElseIf rowstate = DataRowState.Modified Then
                                Dim lngPos As Integer
                                lngPos = Me.BindingContext.Item(tbl_MstIteminventorygroup).Position
                                clsUtil.UpdateDataRow(tbl_MstIteminventorygroup, lngPos, tbl_MstIteminventorygroup_Temp.Rows(0))
                            End If

                            saveResult = uiBase.FormSaveResult.SaveSuccess
                            MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)

                            result = True

                        Catch Ex As Exception

                            saveResult = uiBase.FormSaveResult.SaveError

                            MessageBox.Show("Data Cannot Be Saved" _
                                & ControlChars.NewLine & Ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)

                            ' False blocks the move, so the user stays on the record whose save
                            ' failed.
                            result = False
                        Finally
                            adoConnection.Close()

                        End Try

                        RaiseEvent FormAfterSave(id, saveResult)
                    ' The changes are neither saved nor rejected here; the tables keep them.
                    Case Windows.Forms.DialogResult.No
                        result = True
                    Case Windows.Forms.DialogResult.Cancel
                        result = False
                End Select
            Else
                result = True
            End If
        End If

        Return result
    End Function

    ''' <summary>
    ''' Validates before saving and returns True when anything is missing. Header fields are checked
    ''' in order id, region, type, subtype; the first failure sets an error icon on that control and
    ''' stops all further checks. Otherwise every subgroup row is checked for a subgroup id, failing
    ''' rows are painted coral and one message covers all of them.
    ''' </summary>
    Private Function uiMstIteminventorygroup_FormError() As Boolean

        Dim detail_bErrorMissing As Boolean = False

        Dim message As String = ""
        Dim objek_bError As Boolean
        Dim objek_Cell As DataGridViewCell
        Dim line_i As Integer
        Dim line_bErrorMissing As Boolean

        Try

            'Master validation
            If obj_Iteminventorygroup_id.Text.Trim() = "" Then
                'validasi id
                message = "ID belum diisi"
                objFormError.SetError(obj_Iteminventorygroup_id, message)
                Throw New Exception(message)
            Else
                objFormError.SetError(obj_Iteminventorygroup_id, "")
            End If

            ' A region value of "0" counts as not chosen, matching the region change handler,
            ' which also ignores "0".
            If obj_Region_id.SelectedValue = "0" Then
                'validasi region
                message = "Region belum diisi"
                objFormError.SetError(obj_Region_id, message)
                Throw New Exception(message)
            Else
                objFormError.SetError(obj_Region_id, "")
            End If

            If obj_Iteminventorytype_id.Text.Trim() = "" Then
                'validasi itemobj_Iteminventorytype_id
                message = "Type belum diisi"
                objFormError.SetError(obj_Iteminventorytype_id, message)
                Throw New Exception(message)
            Else
                objFormError.SetError(obj_Iteminventorytype_id, "")
            End If

            If obj_Iteminventorysubtype_id.Text.Trim() = "" Then
                'validasi itemobj_Iteminventorysubtype_id
                message = "SubType belum diisi"
                objFormError.SetError(obj_Iteminventorysubtype_id, message)
                Throw New Exception(message)
            Else
                objFormError.SetError(obj_Iteminventorysubtype_id, "")
            End If


            'Detail Validation
            For line_i = 0 To DgvMstIteminventorysubgroup.Rows.Count - 1
                line_bErrorMissing = False
                message = "Subgroup belum diisi"
                objek_Cell = DgvMstIteminventorysubgroup.Rows(line_i).Cells("iteminventorysubgroup_id")

                ' DBNull and an empty string both count as a missing subgroup id.
                If objek_Cell.Value IsNot DBNull.Value Then
                    If objek_Cell.Value = "" Then
                        objek_Cell.ErrorText = message
                        line_bErrorMissing = True
                    Else
                        objek_Cell.ErrorText = ""
                    End If
                Else
                    objek_Cell.ErrorText = message
                    line_bErrorMissing = True
                End If

                If line_bErrorMissing Then
                    detail_bErrorMissing = True
                    'strip
                    DgvMstIteminventorysubgroup.Rows(line_i).DefaultCellStyle.BackColor = Color.Coral
                Else

                    ' Passing rows are reset to white only when the id cell is editable, so
                    ' read-only rows keep their own colour.
                    If DgvMstIteminventorysubgroup.Rows(line_i).Cells("iteminventorysubgroup_id").ReadOnly = False Then
                        DgvMstIteminventorysubgroup.Rows(line_i).DefaultCellStyle.BackColor = Color.White
                    End If

                End If
            Next

            ' The loop finishes before this throw, so every failing row is marked in one pass.
            If detail_bErrorMissing Then
                Throw New Exception("Data ada belum diisi!")
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            objek_bError = True
        End Try

        ' Stays False when no exception was raised, because it is only set in the handler.
        Return objek_bError
    End Function

    ''' <summary>
    ''' Copies a combo's SelectedValue into the DefaultValue of the named subgroup column so lines
    ''' added later inherit it. A SelectedValue whose text is "System.Data.DataRowView" is a whole
    ''' list row, seen while a combo is still being bound, and is skipped. Errors such as an unknown
    ''' column name are swallowed, and the result is True in every case.
    ''' </summary>
    Private Function uiMstIteminventorygroup_SetDefaultValuedetil(ByVal sender As Object, ByVal columnname As String) As Boolean
        Dim combo_temp As ComboBox
        Dim str_temp As String

        combo_temp = sender

        Try
            If Not combo_temp.SelectedValue Is Nothing Then
                str_temp = combo_temp.SelectedValue.ToString()
                If str_temp = "System.Data.DataRowView" Then
                    'do nothing
                Else
                    tbl_MstIteminventorysubgroup.Columns(columnname).DefaultValue = combo_temp.SelectedValue
                End If
            End If

        Catch Ex As Exception
            'do nothing
        End Try

        Return True

    End Function

#End Region

#End Region

#Region "Event"

#Region "Form Event"

#Region "Form Custom Event"
    ''' <summary>
    ''' Runs first inside NewData: clears the cancel flag and stores the dialog result in the ByRef
    ''' argument, which NewData then passes to FormAfterNew.
    ''' </summary>
    Private Sub uiMstIteminventorygroup_FormBeforeNew(ByRef result As Object) Handles Me.FormBeforeNew
        bolCancelNewDialog = False
        result = OpenIteminventorygroupNew()
    End Sub

    ''' <summary>
    ''' Fills the new blank header from the dialog result. The first row of the "ITEMGROUP_NEW"
    ''' table supplies type, subtype and the limited flag. Region-user rows are loaded for group
    ''' "0", and in limited mode the region combo and region-user grid are filtered to the current
    ''' user. The id box receives the "#MANUAL" text and becomes editable; a Nothing result marks
    ''' the dialog as cancelled instead.
    ''' </summary>
    Private Sub uiMstIteminventorygroup_FormAfterNew(ByVal result As Object) Handles Me.FormAfterNew

        Dim dt_temp As New DataTable
        Dim row As DataRow
        Dim collection As Collection
        Dim iteminventorygroup_id As String = "0"
        Dim bolLimited As Boolean

        If Not result Is Nothing Then
            collection = CType(result, Collection)
            dt_temp = CType(collection("ITEMGROUP_NEW"), DataTable)
            row = dt_temp.Rows(0)
            tbl_MstIteminventorygroup_Temp.Rows(0)("iteminventorytype_id") = row("iteminventorytype_id")
            tbl_MstIteminventorygroup_Temp.Rows(0)("iteminventorysubtype_id") = row("iteminventorysubtype_id")
            ' Mono's bound boxes show a value written to the row by code only on a reset.
            CType(BindingContext(tbl_MstIteminventorygroup_Temp), CurrencyManager).Refresh()
            bolLimited = CBool(row("limited"))
            ' Recorded again so the values copied from the dialog do not count as user changes.
            tbl_MstIteminventorygroup_Temp_Size = clsUtil.GetDataTableSize(tbl_MstIteminventorygroup_Temp)
            Try
                uiMstIteminventorygroup_OpenRowRegionUser(iteminventorygroup_id, "", UserName)
            Catch Ex As Exception
                MessageBox.Show(Ex.Source)
            Finally
            End Try

            ' The region combo keeps rows for the current user plus region_id '0', and the
            ' region-user grid keeps only rows for the current user.
            If bolLimited Then
                tbl_MstRegion.DefaultView.RowFilter = String.Format("username='{0}' OR region_id = '{1}'", UserName, "0")
                tbl_MstIteminventorygroup_RegionUser.DefaultView.RowFilter = "username='" & UserName & "'"
            End If

            obj_Iteminventorygroup_id.Text = "#MANUAL"
            obj_Iteminventorygroup_id.ReadOnly = False
            obj_Iteminventorygroup_id.BackColor = Color.White
        Else
            bolCancelNewDialog = True
        End If

    End Sub

    ''' <summary>
    ''' Resets the header after a load: clears error icons, locks the id box, applies region
    ''' limiting according to the loaded subtype, and sets region, type and subtype defaults on the
    ''' newly loaded subgroup table so lines added later match the header.
    ''' </summary>
    Private Sub uiMstIteminventorygroup_FormAfterOpenRow(ByRef id As Object) Handles Me.FormAfterOpenRow

        Dim bolLimited As Boolean

        objFormError.SetError(obj_Iteminventorygroup_id, "")
        objFormError.SetError(obj_Region_id, "")
        objFormError.SetError(obj_Iteminventorytype_id, "")
        objFormError.SetError(obj_Iteminventorysubtype_id, "")

        obj_Iteminventorygroup_id.ReadOnly = True
        obj_Iteminventorygroup_id.BackColor = Color.Gainsboro

        If Not tbl_MstIteminventorygroup_Temp.Rows.Count = 0 Then
            DataFill(tbl_MstIteminventorysubtype_FormHeader, "adm03_MstIteminventorysubtype_Select", "", "", "")
            ' Looks up iteminventorysubtype_isregionlimited for the header's subtype id, with 0
            ' given to clsUtil.IsDbNull as the fallback, and converts the result with CBool.
            bolLimited = CBool(clsUtil.IsDbNull(clsUtil.GetDataFromDatatable(tbl_MstIteminventorysubtype_FormHeader, "iteminventorysubtype_id", "iteminventorysubtype_isregionlimited", tbl_MstIteminventorygroup_Temp.Rows(0)("iteminventorysubtype_id").ToString()), 0))
            If bolLimited Then
                tbl_MstRegion.DefaultView.RowFilter = String.Format("username='{0}' OR region_id = '{1}'", UserName, "0")
                tbl_MstIteminventorygroup_RegionUser.DefaultView.RowFilter = "username='" & UserName & "'"
            End If
        End If
        uiMstIteminventorygroup_SetDefaultValuedetil(obj_Region_id, "region_id")
        tbl_MstIteminventorysubgroup.Columns("iteminventorytype_id").DefaultValue = obj_Iteminventorytype_id.Text
        tbl_MstIteminventorysubgroup.Columns("iteminventorysubtype_id").DefaultValue = obj_Iteminventorysubtype_id.Text

    End Sub

    ''' <summary>
    ''' Locks the id box after any save attempt so a group's id is not edited once it has been
    ''' through a save.
    ''' </summary>
    Private Sub uiMstIteminventorygroup_FormAfterSave(ByRef id As Object, ByVal result As FormSaveResult) Handles Me.FormAfterSave
        obj_Iteminventorygroup_id.ReadOnly = True
        obj_Iteminventorygroup_id.BackColor = Color.Gainsboro
    End Sub

#End Region


    ''' <summary>
    ''' Start-up: reads host parameters, points the web service at ServiceUrl with an optional
    ''' proxy, builds the layout, and loads lookup tables and combo lists only when hosted as the
    ''' browser's MainControl or running outside the host application named in the check. It then
    ''' binds the header, sets the toolbar for the list tab and opens with the search panel and
    ''' filter mode on and the search channel set to _CHANNEL.
    ''' </summary>
    Private Sub uiMstIteminventorygroup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim Packet As Collection = New Collection

        Dim cboEmpty As New ComboBox
        Dim cboEmptyType As New ComboBox

        ' Without a Browser the parameter fields keep their initial values.
        If Not Browser Is Nothing Then
            Packet = GetParameterCollection(Parameter)

            _PROGID = GetValueFromParameter(Packet, "PROGID")
            _SESSIONID = GetValueFromParameter(Packet, "SESSIONID")
            _CHANNEL = GetValueFromParameter(Packet, "CHANNEL")
            _CHANNEL_CANBE_CHANGED = GetBolValueFromParameter(Packet, "CHANNEL_CANBE_CHANGED")
            _CHANNEL_CANBE_BROWSED = GetBolValueFromParameter(Packet, "CHANNEL_CANBE_BROWSED")
            _ITEMINVENTORYSUBTYPE = GetValueFromParameter(Packet, "ITEMINVENTORYSUBTYPE")

        End If

        wsDataset.Url = ServiceUrl

        ' The value "noproxy" skips proxy setup; otherwise requests go through the given proxy and
        ' local addresses bypass it.
        If Not proxy = "noproxy" Then
            'declare proxy server
            proxyObject = New System.Net.WebProxy(proxyip, proxyport)
            proxyObject.BypassProxyOnLocal = True
            wsDataset.Proxy = proxyObject
        End If

        'initialize form layout
        Call InitLayoutUI()

        'initialize datagridview
        DgvMstIteminventorygroup.DataSource = tbl_MstIteminventorygroup

        If (Not Browser Is Nothing And Me.Name = "MainControl") Or
            (Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then

            'Load form setting
            MergeProgramSetting(_PROGID)

            'Load Data Search
            DataFillFromCache(tbl_MstChannelSearch, "ms_MstChannel_Select", "", "Loading Data Channel...")

            'Load Data Master
            ComboFillUserParam(obj_Region_id, "region_id", "region_name", tbl_MstRegion, "adm03_MstRegion_SelectByUserFilter", UserName, "", "Loading Region User...")
            ' The filters keep only accounts that are neither group accounts nor disabled, so grid
            ' and combo lists offer only postable, active accounts.
            DataFillFromCache(tbl_MstBudget, "bgt03_MstBudgetacc_SelectComboDefault", "budgetacc_isgroup = '0' and budgetacc_isdisabled = '0'", "Loading Budget...")
            DataFillFromCache(tbl_MstAcc, "adm03_MstAcc_SelectComboDefault", "acc_isgroup = '0' and acc_isdisabled = '0'", "Loading Account...")
            DataFillFromCache(tbl_MstIteminventoryType_FormHeader, "adm03_MstIteminventorytype_SelectComboDefault", "", "Loading Inventory Type...")

            'Render Lookup Data Search
            ComboLink(cboSearchChannel, "channel_id", "channel_id",
                      tbl_MstChannelSearch, True)

            'Render Lookup Data Master
            ComboLink(obj_Budgetacc_id, "budgetacc_id", "budgetacc_nameshort",
                      tbl_MstBudget, True)
            ComboLink(cboEmpty, "acc_id", "acc_nameshort",
                      tbl_MstAcc, True)
            ComboLink(cboEmptyType, "iteminventorytype_id", "iteminventorytype_name",
                      tbl_MstIteminventoryType_FormHeader, True)

            ' Separate copies give each grid its own lookup table, unaffected by the RowFilter
            ' that limited mode later places on tbl_MstRegion's DefaultView for the header combo.
            tbl_MstRegionGridH = tbl_MstRegion.Copy
            tbl_MstRegionGridD = tbl_MstRegion.Copy
            tbl_MstBudgetGridH = tbl_MstBudget.Copy
            tbl_MstBudgetGridD = tbl_MstBudget.Copy

            ' Attaches lookup lists to the combo columns so ids display as names: region and
            ' budget in the list grid; region, budget and three account columns in the subgroup
            ' grid, the accounts sharing one table.
            CreateDataGridViewComboBinding(DgvMstIteminventorygroup,
                                           "region_id", "region_id", "region_name",
                                           tbl_MstRegionGridH)
            CreateDataGridViewComboBinding(DgvMstIteminventorygroup,
                                           "budgetacc_id", "budgetacc_id", "budgetacc_nameshort",
                                           tbl_MstBudgetGridH)

            'dgvsubgroup
            CreateDataGridViewComboBinding(DgvMstIteminventorysubgroup,
                                           "region_id", "region_id", "region_name",
                                           tbl_MstRegionGridD)
            CreateDataGridViewComboBinding(DgvMstIteminventorysubgroup,
                                           "budgetacc_id", "budgetacc_id", "budgetacc_nameshort",
                                           tbl_MstBudgetGridD)
            CreateDataGridViewComboBinding(DgvMstIteminventorysubgroup,
                                           "acc_id_buy", "acc_id", "acc_nameshort",
                                           tbl_MstAcc)
            CreateDataGridViewComboBinding(DgvMstIteminventorysubgroup,
                                           "acc_id_sale", "acc_id", "acc_nameshort",
                                           tbl_MstAcc)
            CreateDataGridViewComboBinding(DgvMstIteminventorysubgroup,
                                           "acc_id_saledisc", "acc_id", "acc_nameshort",
                                           tbl_MstAcc)
        End If

        ' Clear, then bind, so the header controls point at the current buffer table.
        Call BindingStop()
        Call BindingStart()

        'Set initial state
        Me.tbtnSave.Enabled = False
        ' Start on the list tab, where only Load is available.
        Me.tbtnDel.Enabled = False
        Me.tbtnLoad.Enabled = True
        Me.tbtnRowAdd.Enabled = False
        Me.tbtnRowDel.Enabled = False
        Me.tbtnQuery.Enabled = False

        'Set initial Search Channel
        Me.tbtnQuery.CheckState = CheckState.Checked
        FILTER_QUERY_MODE = True
        PnlDfSearch.Visible = True
        ' The channel box is ticked when the channel may not be changed; both channel controls are
        ' enabled only when browsing channels is allowed.
        chkSearchChannel.Checked = Not _CHANNEL_CANBE_CHANGED
        chkSearchChannel.Enabled = _CHANNEL_CANBE_BROWSED
        cboSearchChannel.Enabled = _CHANNEL_CANBE_BROWSED
        Me.cboSearchChannel.SelectedValue = _CHANNEL

    End Sub

    ''' <summary>
    ''' Sets toolbar buttons and tab colours for the selected tab. Entering the data tab opens the
    ''' list's current row, or starts a new group when the list has none.
    ''' </summary>
    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged

        Select Case ftabMain.SelectedIndex
            Case 0
                Me.tbtnSave.Enabled = False
                Me.tbtnDel.Enabled = False
                Me.tbtnLoad.Enabled = True
                Me.tbtnQuery.Enabled = False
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

                If DgvMstIteminventorygroup.CurrentRow Is Nothing Then
                    uiMstIteminventorygroup_NewData()
                Else
                    uiMstIteminventorygroup_OpenRow(DgvMstIteminventorygroup.CurrentRow.Index)
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Offers to save while the tab control reports SelectedIndex 0 during a selection change;
    ''' cancelling the event keeps the current tab when the user chooses Cancel or the save fails.
    ''' </summary>
    Private Sub ftabMain_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles ftabMain.Selecting

        Dim msg As String = "Data has been changed. " & ControlChars.NewLine & _
        "Save data changes ?"
        Select Case ftabMain.SelectedIndex
            Case 0
                'ftab Data
                Dim bSavingOk As Boolean = uiMstIteminventorygroup_ConfirmSaveBeforeMove(msg)
                If Not bSavingOk Then
                    e.Cancel = True
                End If
            Case 1

        End Select

    End Sub

#End Region

#Region "DgvMstIteminventorygroup Event"

    ''' <summary>
    ''' Double-clicking a data cell switches to the data tab, whose change handler opens the row;
    ''' clicks on headers report a negative index and are ignored.
    ''' </summary>
    Private Sub DgvMstIteminventorygroup_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstIteminventorygroup.CellDoubleClick
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then
            Return
        End If

        If Not DgvMstIteminventorygroup.CurrentRow Is Nothing Then
            ftabMain.SelectedIndex = 1
        End If
    End Sub

    ''' <summary>
    ''' An attached DataError handler, even one with no statements, stops the grid from showing its
    ''' default error dialog, for example when a combo cell value is missing from the lookup list.
    ''' </summary>
    Private Sub DgvMstIteminventorygroup_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DgvMstIteminventorygroup.DataError

    End Sub

#End Region

#Region "DgvMstIteminventorysubgroup Event"

    Private Sub DgvMstIteminventorysubgroup_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DgvMstIteminventorysubgroup.DataError

    End Sub

#End Region

#Region "DgvMstIteminventoryregionuser Event"

    ''' <summary>
    ''' Colours each region-user row from its flags: any default row is lemon, a selected
    ''' non-default row is light blue, others white. CBool throws on values such as DBNull; the
    ''' handler swallows that and the row keeps its previous colour.
    ''' </summary>
    Private Sub DgvMstIteminventoryregionuser_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DgvMstIteminventoryregionuser.CellFormatting
        Dim grid As DataGridView = CType(sender, DataGridView)

        'get current row
        Dim row As DataGridViewRow = grid.Rows(e.RowIndex)

        Dim def As Boolean
        Dim sel As Boolean
        Try
            sel = CBool(row.Cells("iteminventorygroupregion_selected").Value)

            def = CBool(row.Cells("iteminventorygroupregion_default").Value)

            ' Selected and default gives lemon, selected only gives light blue, default only gives
            ' lemon, neither gives white.
            If sel And def Then
                row.DefaultCellStyle.BackColor = Color.LemonChiffon
            ElseIf sel Or def Then
                If sel Then
                    row.DefaultCellStyle.BackColor = Color.LightBlue
                Else
                    row.DefaultCellStyle.BackColor = Color.LemonChiffon
                End If
            Else
                row.DefaultCellStyle.BackColor = Color.White
            End If

        Catch Ex As Exception
        End Try
    End Sub

    Private Sub DgvMstIteminventoryregionuser_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DgvMstIteminventoryregionuser.DataError

    End Sub

#End Region

#Region "DgvMstIteminventorygrouptransaksi Event"

    ''' <summary>
    ''' Colours each transaction row light blue when selected and white otherwise; unconvertible
    ''' values leave the row's colour as it was.
    ''' </summary>
    Private Sub DgvMstIteminventorygrouptransaksi_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DgvMstIteminventorygrouptransaksi.CellFormatting
        Dim grid As DataGridView = CType(sender, DataGridView)

        'get current row
        Dim row As DataGridViewRow = grid.Rows(e.RowIndex)

        Dim sel As Boolean
        Try
            sel = CBool(row.Cells("selected").Value)

            If sel Then
                row.DefaultCellStyle.BackColor = Color.LightBlue
            Else
                row.DefaultCellStyle.BackColor = Color.White
            End If

        Catch Ex As Exception
        End Try
    End Sub

    Private Sub DgvMstIteminventorygrouptransaksi_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DgvMstIteminventorygrouptransaksi.DataError

    End Sub

#End Region

#Region "obj_ Event"

    ''' <summary>
    ''' When a real region is chosen, it becomes the default for new subgroup lines, is written into
    ''' every existing subgroup row, and marks as default only the region-user row with the same
    ''' region_id. Values "0", empty or the DataRowView text are ignored. Choosing region R2 sets
    ''' Def on the R2 row and clears it on every other row.
    ''' </summary>
    Private Sub obj_Region_id_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles obj_Region_id.SelectedIndexChanged

        Dim cbo_temp As ComboBox
        Dim str_temp As String = ""

        cbo_temp = CType(sender, ComboBox)

        Try
            If Not cbo_temp.SelectedValue Is Nothing Then
                str_temp = cbo_temp.SelectedValue.ToString()
                If str_temp = "System.Data.DataRowView" Or str_temp = "0" Or str_temp = "" Then
                    'do nothing
                Else

                    uiMstIteminventorygroup_SetDefaultValuedetil(sender, "region_id")
                    For i As Integer = 0 To DgvMstIteminventorysubgroup.Rows.Count - 1
                        DgvMstIteminventorysubgroup.Rows(i).Cells("region_id").Value = str_temp
                    Next

                    For i As Integer = 0 To DgvMstIteminventoryregionuser.Rows.Count - 1
                        If DgvMstIteminventoryregionuser.Rows(i).Cells("region_id").Value = str_temp Then
                            DgvMstIteminventoryregionuser.Rows(i).Cells("iteminventorygroupregion_default").Value = True
                        Else
                            DgvMstIteminventoryregionuser.Rows(i).Cells("iteminventorygroupregion_default").Value = False
                        End If
                    Next

                End If

            End If
        Catch Ex As Exception
            'do nothing
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the subgroup type default equal to the header text box, so lines added later carry the
    ''' header's type.
    ''' </summary>
    Private Sub obj_Iteminventorytype_id_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles obj_Iteminventorytype_id.TextChanged
        Dim txtInventoryType As TextBox
        txtInventoryType = CType(sender, TextBox)
        tbl_MstIteminventorysubgroup.Columns("iteminventorytype_id").DefaultValue = txtInventoryType.Text
    End Sub

    ''' <summary>
    ''' Keeps the subgroup subtype default equal to the header text box in the same way.
    ''' </summary>
    Private Sub obj_Iteminventorysubtype_id_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles obj_Iteminventorysubtype_id.TextChanged
        Dim txt As TextBox
        txt = CType(sender, TextBox)
        tbl_MstIteminventorysubgroup.Columns("iteminventorysubtype_id").DefaultValue = txt.Text
    End Sub

    ''' <summary>
    ''' Uses the combo's ValueMember as the subgroup column name for the default and writes the
    ''' selected budget account into every subgroup row.
    ''' </summary>
    Private Sub obj_Budgetacc_id_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles obj_Budgetacc_id.SelectedIndexChanged
        Dim txt As ComboBox
        txt = CType(sender, ComboBox)
        Call uiMstIteminventorygroup_SetDefaultValuedetil(sender, txt.ValueMember)

        ' Raises the header baseline by one, so if current and recorded sizes matched before, the
        ' next check in ConfirmSaveBeforeMove sees a difference.
        tbl_MstIteminventorygroup_Temp_Size = tbl_MstIteminventorygroup_Temp_Size + 1

        For i As Integer = 0 To DgvMstIteminventorysubgroup.Rows.Count - 1
            DgvMstIteminventorysubgroup.Rows(i).Cells("budgetacc_id").Value = txt.SelectedValue
        Next
    End Sub

#End Region

#Region "lnk_ Event"

    ''' <summary>
    ''' Selects every row of the region-user grid on detail tab 1 or the transaction grid on detail
    ''' tab 2; other detail tabs are ignored.
    ''' </summary>
    Private Sub lnkSelectAll_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkSelectAll.LinkClicked
        If ftabDataDetil.SelectedIndex = 1 Then
            DgvMstIteminventoryregionuser.SelectAll()
        ElseIf ftabDataDetil.SelectedIndex = 2 Then
            DgvMstIteminventorygrouptransaksi.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Ticks the checkbox of each selected row on the active detail tab by writing 1; tab indexes
    ''' match those used by lnkSelectAll.
    ''' </summary>
    Private Sub lnkCheckSelected_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkCheckSelected.LinkClicked
        If ftabDataDetil.SelectedIndex = 1 Then
            For i As Integer = 0 To DgvMstIteminventoryregionuser.SelectedRows.Count - 1
                DgvMstIteminventoryregionuser.SelectedRows(i).Cells("iteminventorygroupregion_selected").Value = 1
            Next
        ElseIf ftabDataDetil.SelectedIndex = 2 Then
            For i As Integer = 0 To DgvMstIteminventorygrouptransaksi.SelectedRows.Count - 1
                DgvMstIteminventorygrouptransaksi.SelectedRows(i).Cells("selected").Value = 1
            Next
        End If
    End Sub

    ''' <summary>
    ''' Clears the checkbox of each selected row on the active detail tab by writing 0.
    ''' </summary>
    Private Sub lnkUncheckSelected_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkUncheckSelected.LinkClicked
        If ftabDataDetil.SelectedIndex = 1 Then
            For i As Integer = 0 To DgvMstIteminventoryregionuser.SelectedRows.Count - 1
                DgvMstIteminventoryregionuser.SelectedRows(i).Cells("iteminventorygroupregion_selected").Value = 0
            Next
        ElseIf ftabDataDetil.SelectedIndex = 2 Then
            For i As Integer = 0 To DgvMstIteminventorygrouptransaksi.SelectedRows.Count - 1
                DgvMstIteminventorygrouptransaksi.SelectedRows(i).Cells("selected").Value = 0
            Next
        End If
    End Sub

#End Region

#End Region


End Class
