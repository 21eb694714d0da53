Imports System.Data.OleDb

''' <summary>
''' A Windows Forms screen, derived from uiBase, for division master data. Tab 0 lists divisions one
''' page at a time in DgvMstDivision. Tab 1 edits one division header in the bound obj_Division_*
''' controls and its department rows in DgvMstDepartment. Each toolbar override wraps one
''' uiMstDivision_* method in a wait cursor. Data arrives through the wsDataset web service and a
''' worker thread, and edits collect in tbl_MstDivision_Temp and tbl_MstDepartment.
''' uiMstDivision_Save or uiMstDivision_ConfirmSaveBeforeMove then posts only the changed rows and
''' merges the saved header back into the list table.
''' </summary>
Public Class uiMstDivision
    Inherits uiBase

    ' Set to TRUE if you want to enable
    ' save before move record confirmation message box
    Const mUiName As String = "Master Division"
    Const SHOW_SAVE_CONFIRMATION As Boolean = True

    'Events For Advance User Right...
    Private Event FormBeforeOpenRow(ByRef id As Object)
    Private Event FormAfterOpenRow(ByRef id As Object)
    Private Event FormBeforeSave(ByRef id As Object)
    ''' <summary>
    ''' Both save paths raise this with SaveSuccess or SaveError after an attempt;
    ''' uiMstDivision_Save also raises it with Nochanges when nothing was pending.
    ''' </summary>
    Private Event FormAfterSave(ByRef id As Object, ByVal result As FormSaveResult)
    Private Event FormBeforeNew()
    Private Event FormBeforeDelete(ByRef id As Object)
    Private Event FormAfterDelete(ByRef id As Object)

    'Placeholder Setting Parameter
    Dim FILTER_QUERY_MODE As Boolean

    ''' <summary>
    ''' When True, the First, Prev, Next and Last moves on the data tab skip
    ''' uiMstDivision_ConfirmSaveBeforeMove and reload the target record at once, replacing any
    ''' unsaved edits shown.
    ''' </summary>
    Dim DATA_ISLOCKED As Boolean

    ''' <summary>
    ''' Flags the failing input control in uiMstDivision_FormError; it is cleared in
    ''' uiMstDivision_Load and each time uiMstDivision_NewData starts a blank record.
    ''' </summary>
    Private objFormError As New ErrorProvider

    'Size Keeper
    Private tbl_MstDivision_Temp_Size As Long
    ''' <summary>
    ''' Holds clsUtil.GetDataTableSize snapshots. The header one is taken in uiMstDivision_NewData
    ''' and uiMstDivision_OpenRowMaster, this one only in uiMstDivision_NewData.
    ''' uiMstDivision_ConfirmSaveBeforeMove compares fresh sizes against them to notice added or
    ''' removed rows, which GetChanges(Modified) alone does not report.
    ''' </summary>
    Private tbl_MstDepartment_Size As Long

    'Local Table Collection
    Private tbl_MstDivision As DataTable = _
    clsDataset.CreateTblMstDivision()
    ''' <summary>
    ''' Holds the single division row shown on the data tab. BindingStart binds every obj_Division_*
    ''' control to it, so BindingContext(tbl_MstDivision_Temp) is the currency manager those
    ''' controls share. tbl_MstDivision above holds the current list page and receives this row by
    ''' Merge after each successful save.
    ''' </summary>
    Private tbl_MstDivision_Temp As DataTable = _
    clsDataset.CreateTblMstDivision()
    ''' <summary>
    ''' Department rows of the open division and the DataSource of DgvMstDepartment.
    ''' uiMstDivision_NewData and uiMstDivision_OpenRowDetil replace the instance rather than refill
    ''' it. Each replacement must therefore be followed by reassigning the grid's DataSource, and
    ''' BindingContext(tbl_MstDepartment) then names a new currency manager.
    ''' </summary>
    Private tbl_MstDepartment As DataTable = _
    clsDataset.CreateTblMstDepartment()

    ''' <summary>
    ''' Combo sources for obj_Company_id and obj_Office_id, refilled from cache on load and whenever
    ''' either drop-down opens.
    ''' </summary>
    Private tbl_MstDivision_company As New DataTable
    Private tbl_MstDivision_office As New DataTable


    'Web Service Collection
    Friend wsDataset As New wsHRMSdtl.wsHRMSdtl()

    ''' <summary>
    ''' Progress window shown for the duration of uiMstDivision_OpenRow; uiMstDivision_OpenRowDetil
    ''' updates its message.
    ''' </summary>
    Public WithEvents fLoadingIndicator As New frmLoading
    ''' <summary>
    ''' Rows per page. uiMstDivision_Load reads it from the "page" setting into bnrow.
    ''' uiMstDivision_Retrieve reads it back from bnrow and passes it to DataFillPage alongside the
    ''' page number in bnpage.
    ''' </summary>
    Friend Page As Integer

    'Thread For Concurency of Retrive Data
    Private bolcancelnewdialog As Boolean = True
    Private bolconfirmsavebeforemove As Boolean = True
    ''' <summary>
    ''' Worker object and thread used by uiMstDivision_OpenRowMaster. A new pair is created for
    ''' every open, and the result arrives in mdataset through receiveThread.
    ''' </summary>
    Private objThreadClass As clsThread_OpenRowDivision
    Private objNewThread As System.Threading.Thread
    Private mdataset As DataSet

    ''' <summary>
    ''' Flags written by receiveThread; finish is the signal uiMstDivision_OpenRowMaster polls to
    ''' know that mdataset is ready.
    ''' </summary>
    Private worker As Boolean = True
    Private finish As Boolean = False

    Private _PROGID As String = ""          ' Inisialisasi harus "", biar ga null 
    Private _SESSIONID As String = ""       ' Inisialisasi harus "", biar ga null 
    ''' <summary>
    ''' uiMstDivision_Load overwrites _company from the host parameters when Browser is set.
    ''' _CHANNEL is not touched there and goes unchanged to DataFillPage, the open-row worker and
    ''' the unit dialog.
    ''' </summary>
    Private _company As String = "BR"
    Private _CHANNEL As String = "BR"

    ''' <summary>
    ''' Copied from host parameters in uiMstDivision_Load and used there to enable chkSearchcompany
    ''' and cboSearchcompany.
    ''' </summary>
    Private _company_CANBE_CHANGED As Boolean = False
    Private _company_CANBE_BROWSED As Boolean = False

    'Override Toolbar Event

    Public Overrides Function btnQuery_Click() As Boolean
        ' FILTER_QUERY_MODE and the Query button's checked state both follow the panel's new
        ' visibility, so the three agree after each click.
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

    Public Overrides Function btnNew_Click() As Boolean

        Cursor = Cursors.WaitCursor

        ' On the list tab, setting SelectedIndex to 1 raises ftabMain_SelectedIndexChanged, which
        ' opens the current list row or a blank record; uiMstDivision_NewData below then replaces
        ' whatever it loaded. On the data tab, a Cancel or a failed save in the prompt keeps the
        ' current record and returns False without calling the base handler.
        If ftabMain.SelectedIndex = 0 Then
            'If tab = list then switch to tab = data
            ftabMain.SelectedIndex = 1

        Else
            If uiMstDivision_ConfirmSaveBeforeMove("Data has been changed. " + vbCrLf +
                "Save data changes ?") = False Then
                Cursor = Cursors.Arrow
                Exit Function
            End If
        End If

        'This is always new
        uiMstDivision_NewData()
        Cursor = Cursors.Arrow

        Return MyBase.btnNew_Click()
    End Function

    Public Overrides Function btnLoad_Click() As Boolean
        Cursor = Cursors.WaitCursor
        uiMstDivision_Retrieve()
        Cursor = Cursors.Arrow

        Return MyBase.btnLoad_Click()
    End Function

    Public Overrides Function btnSave_Click() As Boolean

        ' Add Row and Del Row are re-enabled before validation, so even a rejected save undoes the
        ' disabling done by uiMstDivision_NewData and btnRowAdd_Click.
        tbtnRowAdd.Enabled = True
        tbtnRowDel.Enabled = True

        ' uiMstDivision_FormError has already shown a warning and flagged the control; returning
        ' True here skips both the save and the base handler.
        If uiMstDivision_FormError() Then Return True

        Cursor = Cursors.WaitCursor
        uiMstDivision_Save()
        Cursor = Cursors.Arrow

        Return MyBase.btnSave_Click()
    End Function

    Public Overrides Function btnPrint_Click() As Boolean

        Cursor = Cursors.WaitCursor
        uiMstDivision_Print()
        Cursor = Cursors.Arrow

        Return MyBase.btnPrint_Click()
    End Function

    Public Overrides Function btnDel_Click() As Boolean

        Cursor = Cursors.WaitCursor
        uiMstDivision_Delete()
        Cursor = Cursors.Arrow

        Return MyBase.btnDel_Click()
    End Function

    Public Overrides Function btnRowAdd_Click() As Boolean
        ' Add Row stays disabled after one click until btnSave_Click or a switch to the data tab
        ' enables it again, so one blank row is added per click before that.
        tbtnRowAdd.Enabled = False

        Cursor = Cursors.WaitCursor
        uiMstDivision_RowDetilAdd()
        Cursor = Cursors.Arrow

        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnRowDel_Click() As Boolean

        Cursor = Cursors.WaitCursor
        uiMstDivision_RowDetilDelete()
        Cursor = Cursors.Arrow

        Return MyBase.btnFirst_Click()
    End Function

    ''' <summary>
    ''' Each of the four navigation overrides only wraps its uiMstDivision_* move in a wait cursor.
    ''' The move itself decides whether to prompt for saving, which it does only on the data tab.
    ''' </summary>
    Public Overrides Function btnFirst_Click() As Boolean
        Cursor = Cursors.WaitCursor
        uiMstDivision_First()
        Cursor = Cursors.Arrow

        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnPrev_Click() As Boolean
        Cursor = Cursors.WaitCursor
        uiMstDivision_Prev()
        Cursor = Cursors.Arrow

        Return MyBase.btnPrev_Click()
    End Function

    Public Overrides Function btnNext_Click() As Boolean
        Cursor = Cursors.WaitCursor
        uiMstDivision_Next()
        Cursor = Cursors.Arrow

        Return MyBase.btnNext_Click()
    End Function

    Public Overrides Function btnLast_Click() As Boolean
        Cursor = Cursors.WaitCursor
        uiMstDivision_Last()
        Cursor = Cursors.Arrow

        Return MyBase.btnLast_Click()
    End Function

    Private Function FormatDgvMstDivision(ByRef objDgv As DataGridView) As Boolean

        'Creating default untuk column yg visibilitynya false :
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "division_modifydate", "division_modifydate", "division_modifydate", 100)
        '--------------------------------------------------------


        objDgv.Columns.Clear()
        ' Columns are rebuilt from scratch under fixed names such as "division_id" and
        ' "company_id". uiMstDivision_OpenRow and uiMstDivision_DeleteRow read cells by these
        ' names, so renaming one breaks those lookups.
        objDgv.Columns.AddRange(New DataGridViewColumn() {
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "division_id", "ID", "division_id", 100),
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "company_id", "Company ID", "company_id", 100),
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "office_id", "Office ID", "office_id", 100),
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "division_name", "Name", "division_name", 100),
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "division_description", "Description", "division_description", 100),
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "division_address", "Address", "division_address", 100),
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "division_city", "City", "division_city", 100),
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "division_ext", "Ext", "division_ext", 100),
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "division_createby", "Create by", "division_createby", 100),
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "division_createdate", "Create date", "division_createdate", 100),
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "division_modifyby", "Modify by", "division_modifyby", 100),
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "division_modifydate", "Modify date", "division_modifydate", 100)})

        ' The list is read-only with full-row selection and AutoGenerateColumns off. Binding the
        ' page table therefore shows only the columns above, even though that table also carries
        ' the "rows" total read by uiMstDivision_Retrieve.
        With objDgv
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeRows = False
            .AutoGenerateColumns = False
            .ReadOnly = True
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
        End With

    End Function

    Private Function FormatDgvMstDepartment(ByRef objDgv As DataGridView) As Boolean

        'Creating default untuk column yg visibilitynya false :
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "department_createby", "department_createby", "department_createby", 100)
        '--------------------------------------------------------

        objDgv.Columns.Clear()
        objDgv.Columns.AddRange(New DataGridViewColumn() {
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "department_id", "Dept ID", "department_id", 100),
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "department_name", "Dept Name", "department_name", 100),
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "department_description", "Description", "department_description", 100),
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "department_address", "Address", "department_address", 100),
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "department_ext", "Telp/Ext", "department_ext", 100),
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "department_city", "Location", "department_city", 100),
            CreateDataGridViewColumn(New DataGridViewButtonColumn(), "btnUnit", "UNIT", "btnUnit", 35),
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "company_id", "Company ID", "company_id", 100),
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "office_id", "Office ID", "office_id", 100),
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "division_id", "Division ID", "division_id", 100),
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "department_createdate", "Create Date", "department_createdate", 100),
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "department_modifyby", "Modify By", "department_modifyby", 100),
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "department_modifydate", "Modify Date", "department_modifydate", 100),
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "department_createby", "Create By", "department_createby", 100)
                                     })

        objDgv.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False

        ' Formatdgv_BackColor paints all these columns silver. The White assignments further down
        ' must come after it, or the five editable columns would stay silver.
        Me.Formatdgv_BackColor(DgvMstDepartment)


        ' Key and audit columns are hidden rather than removed, so their values still travel with
        ' the bound rows and reach GetChanges when saving.
        objDgv.Columns("division_id").Visible = False
        objDgv.Columns("office_id").Visible = False
        objDgv.Columns("department_createdate").Visible = False
        objDgv.Columns("department_modifyby").Visible = False
        objDgv.Columns("department_modifydate").Visible = False
        objDgv.Columns("department_createby").Visible = False
        objDgv.Columns("company_id").Visible = False

        ' Only these five text columns accept edits in the grid. department_id stays read-only,
        ' and a row added through uiMstDivision_RowDetilAdd after uiMstDivision_NewData starts
        ' with DBNull in it.
        objDgv.Columns("department_name").ReadOnly = False
        objDgv.Columns("department_description").ReadOnly = False
        objDgv.Columns("department_address").ReadOnly = False
        objDgv.Columns("department_ext").ReadOnly = False
        objDgv.Columns("department_city").ReadOnly = False

        objDgv.Columns("department_id").ReadOnly = True
        objDgv.Columns("department_name").DefaultCellStyle.BackColor = Color.White
        objDgv.Columns("department_description").DefaultCellStyle.BackColor = Color.White
        objDgv.Columns("department_address").DefaultCellStyle.BackColor = Color.White
        objDgv.Columns("department_ext").DefaultCellStyle.BackColor = Color.White
        objDgv.Columns("department_city").DefaultCellStyle.BackColor = Color.White

        ' Because this runs from InitLayoutUI during load, Refresh, Preview and Print start
        ' disabled.
        tbtnRefresh.Enabled = False
        tbtnPrintPreview.Enabled = False
        tbtnPrint.Enabled = False

    End Function

    Private Function InitLayoutUI() As Boolean

        tbtnNew.Text = "New Data"
        tbtnSave.Text = "Save"
        tbtnPrint.Text = "Print"
        tbtnPrintPreview.Text = "Preview"
        tbtnDel.Text = "Delete"
        tbtnLoad.Text = "Load Data"
        tbtnQuery.Text = "Query"
        tbtnRefresh.Text = "Refresh"
        tbtnRowAdd.Text = "Add Row"
        tbtnRowDel.Text = "Del Row"
        tbtnFirst.Text = "First"
        tbtnLast.Text = "Last"
        tbtnNext.Text = "Next"
        tbtnPrev.Text = "Previous"

        ' Anchor is built by adding flags. Each AnchorStyles member is a separate bit (Top 1,
        ' Bottom 2, Left 4, Right 8), so the sum 15 equals all four combined with Or and pins both
        ' tab controls to every edge of their parent.
        ftabMain.Anchor = AnchorStyles.Bottom
        ftabMain.Anchor += AnchorStyles.Top
        ftabMain.Anchor += AnchorStyles.Right
        ftabMain.Anchor += AnchorStyles.Left
        ftabDataDetil.Anchor = AnchorStyles.Bottom
        ftabDataDetil.Anchor += AnchorStyles.Top
        ftabDataDetil.Anchor += AnchorStyles.Right
        ftabDataDetil.Anchor += AnchorStyles.Left

        ' Tab 1 starts Gainsboro to match the colors ftabMain_SelectedIndexChanged uses when the
        ' list tab is active.
        ftabMain.TabPages(1).BackColor = Color.Gainsboro

        ' The search panel sits above the list, hidden until btnQuery_Click toggles it.
        PnlDfSearch.Dock = DockStyle.Top
        PnlDfSearch.Visible = False

        PnlDfMain.Dock = DockStyle.Fill

        DgvMstDivision.Dock = DockStyle.Fill
        ' FormatDgvMstDepartment also disables Refresh, Preview and Print, so calling it again
        ' later would disable them again.
        FormatDgvMstDivision(DgvMstDivision)
        FormatDgvMstDepartment(DgvMstDepartment)

        tbtnRowAdd.Visible = True
        tbtnRowDel.Visible = True
        ToolStripSeparator4.Visible = True

    End Function

    Private Function BindingStop() As Boolean

        ' Clearing first lets BindingStart run without error, since Windows Forms throws when a
        ' second binding is added for a property that is already bound.
        obj_Division_id.DataBindings.Clear()
        obj_Company_id.DataBindings.Clear()
        obj_Office_id.DataBindings.Clear()
        obj_Division_name.DataBindings.Clear()
        obj_Division_description.DataBindings.Clear()
        obj_Division_address.DataBindings.Clear()
        obj_Division_city.DataBindings.Clear()
        obj_Division_ext.DataBindings.Clear()
        obj_Division_createby.DataBindings.Clear()
        obj_Division_createdate.DataBindings.Clear()
        obj_Division_modifyby.DataBindings.Clear()
        obj_Division_modifydate.DataBindings.Clear()

        Return True
    End Function

    Private Function BindingStart() As Boolean

        ' Bindings target the table itself, not a BindingSource, so the form's BindingContext
        ' supplies one currency manager for all twelve controls. Its EndCurrentEdit, called before
        ' each save, is what copies typed values into the row.
        obj_Division_id.DataBindings.Add(New Binding("Text", tbl_MstDivision_Temp, "division_id"))
        ' The combos bind SelectedValue, so company_id and office_id must hold values found in the
        ' company_id and office_id columns that ComboLink was given for the combo tables.
        obj_Company_id.DataBindings.Add(New Binding("SelectedValue", tbl_MstDivision_Temp, "company_id"))
        obj_Office_id.DataBindings.Add(New Binding("SelectedValue", tbl_MstDivision_Temp, "office_id"))
        obj_Division_name.DataBindings.Add(New Binding("Text", tbl_MstDivision_Temp, "division_name"))
        obj_Division_description.DataBindings.Add(New Binding("Text", tbl_MstDivision_Temp, "division_description"))
        obj_Division_address.DataBindings.Add(New Binding("Text", tbl_MstDivision_Temp, "division_address"))
        obj_Division_city.DataBindings.Add(New Binding("Text", tbl_MstDivision_Temp, "division_city"))
        obj_Division_ext.DataBindings.Add(New Binding("Text", tbl_MstDivision_Temp, "division_ext"))
        obj_Division_createby.DataBindings.Add(New Binding("Text", tbl_MstDivision_Temp, "division_createby"))
        obj_Division_createdate.DataBindings.Add(New Binding("Text", tbl_MstDivision_Temp, "division_createdate"))
        obj_Division_modifyby.DataBindings.Add(New Binding("Text", tbl_MstDivision_Temp, "division_modifyby"))
        obj_Division_modifydate.DataBindings.Add(New Binding("Text", tbl_MstDivision_Temp, "division_modifydate"))

        Return True
    End Function

    Private Function uiMstDivision_NewData() As Boolean

        'raise Event befroe new
        RaiseEvent FormBeforeNew()

        'Clear Error Desc Of formError()
        objFormError.Clear()

        'Clear Master Table
        tbl_MstDivision_Temp.Clear()
        ' The AddNew call below picks up these defaults, so a blank record starts with company_id
        ' and office_id set to "0" until the user picks from the combos.
        tbl_MstDivision_Temp.Columns("company_id").DefaultValue = "0"
        tbl_MstDivision_Temp.Columns("office_id").DefaultValue = "0"

        ' Row editing stays off for a blank record until btnSave_Click or a tab switch re-enables
        ' it.
        tbtnRowAdd.Enabled = False
        tbtnRowDel.Enabled = False

        'Clear Detil Table
        tbl_MstDepartment.Clear()
        ' A fresh table from clsDataset replaces the old one, so the grid starts empty on the
        ' standard schema. division_id 0 and department_id DBNull become the defaults of rows
        ' later added with Add Row.
        tbl_MstDepartment = clsDataset.CreateTblMstDepartment()
        tbl_MstDepartment.Columns("division_id").DefaultValue = 0
        tbl_MstDepartment.Columns("department_id").DefaultValue = System.DBNull.Value
        ' Reassigning is needed because the grid still points at the old table instance.
        DgvMstDepartment.DataSource = tbl_MstDepartment

        'End Current Edit MsterTable and Start New Editing to Add Default New Data
        BindingContext(tbl_MstDivision_Temp).EndCurrentEdit()

        ' End Detil Current Edit Then Get Size Both Of Master and Deatil
        Try
            ' AddNew creates the blank header row the bound controls display. EndCurrentEdit
            ' commits it with RowState Added, which uiMstDivision_Save later reads to choose the
            ' append-to-list path.
            BindingContext(tbl_MstDivision_Temp).AddNew()
            BindingContext(tbl_MstDivision_Temp).EndCurrentEdit()
            BindingContext(tbl_MstDepartment).EndCurrentEdit()

            ' Sizes are measured after the blank row exists, so an untouched new record matches
            ' them. Its row is Added, not Modified, so uiMstDivision_ConfirmSaveBeforeMove treats
            ' it as unchanged and moves without asking.
            tbl_MstDivision_Temp_Size = clsUtil.GetDataTableSize(tbl_MstDivision_Temp)
            tbl_MstDepartment_Size = clsUtil.GetDataTableSize(tbl_MstDepartment)

        Catch exp As Exception
            ' Only the exception's Source is shown, not its Message.
            MessageBox.Show(exp.Source)
        End Try

    End Function

    Private Function uiMstDivision_Retrieve() As Boolean
        'Checking Dan Set Parameter Pagging
        Dim Pages As Integer
        Dim TotalRows As Integer
        Dim Criteria As String = ""
        Dim i As Integer = 0
        Dim Msg As String = ""
        Dim Filter_data As String = ""
        Dim filCat As String
        Dim filter As String = ""
        ' The selected category decides which column the text in txtSearchID filters. When
        ' chkCategories is unchecked, filter stays empty and the page is fetched unfiltered.
        filCat = cboCategories.SelectedItem

        Dim strFilterSearch As String = ""
        Filter_data = filter

        ' SET Fresh From Database
        tbl_MstDivision.Clear()

        Try
            ' A non-numeric page size makes CInt throw; the Catch below shows the message and
            ' nothing is fetched.
            Page = CInt(bnrow.Text)

            ' A page size of 0 or less skips the fetch. Page stays 0 when uiMstDivision_Load did
            ' not read the setting, so nothing loads until a size is entered in bnrow.
            If Page > 0 Then
                If chkCategories.Checked = True Then
                    ' Each category branch wraps its expression in parentheses, starting a new
                    ' filter when none exists and joining with AND otherwise. Because filter
                    ' begins empty and at most one category matches, the result is the single
                    ' wrapped expression, like " (expr) ".
                    If filCat = "ID" Then
                        strFilterSearch = clsUtil.RefParser("division_id", txtSearchID)
                        If filter = "" Then
                            filter = " (" & strFilterSearch & ") "
                        Else
                            filter = filter & " AND  (" & strFilterSearch & ") "
                        End If
                    End If
                    If filCat = "DESCRIPTION" Then
                        strFilterSearch = clsUtil.RefParserLike("division_description", txtSearchID)
                        If filter = "" Then
                            filter = " (" & strFilterSearch & ") "
                        Else
                            filter = filter & " AND  (" & strFilterSearch & ") "
                        End If
                    End If
                    If filCat = "NAME" Then
                        strFilterSearch = clsUtil.RefParserLike("division_name", txtSearchID)
                        If filter = "" Then
                            filter = " (" & strFilterSearch & ") "
                        Else
                            filter = filter & " AND  (" & strFilterSearch & ") "
                        End If
                    End If

                End If

                Filter_data = filter

                ' DataFillPage is given the filter, the page number from bnpage, the page size and
                ' the channel to fill tbl_MstDivision.
                DataFillPage(tbl_MstDivision, _
                        "gcMstDivision_SelectWS", _
                        Filter_data, CInt(bnpage.Text), Page, _CHANNEL)

                'Check Maximum Page
                If tbl_MstDivision.Rows.Count > 0 _
                Then TotalRows = CInt(tbl_MstDivision.Rows(0).Item("rows"))

                'bind to controll
                DgvMstDivision.DataSource = tbl_MstDivision

                ' The first row's "rows" field is taken as the total match count and rounded up to
                ' whole pages. For 45 rows at 20 per page, 45 Mod 20 = 5, so Floor(2.25) + 1 = 3
                ' pages; 40 rows gives 40 / 20 = 2. An empty result leaves TotalRows at 0 and
                ' shows 0 pages.
                bntotalPages.Text = CStr(IIf((TotalRows Mod Page) > 0, _
                    Math.Floor(TotalRows / Page) + 1, _
                    TotalRows / Page))

                ' Refreshes the navigator buttons against the new total page count.
                FormatToolbarList()

            End If

        Catch exp As Exception
            MsgBox(exp.Message)
        End Try

    End Function

    Private Function uiMstDivision_Save() As Boolean
        Dim selectedID As String
        Dim newID As Object
        Dim RetCode As DialogResult
        Dim dbConn As New OleDbConnection(DSN)
        Dim dbTrans As OleDbTransaction
        Dim TotalRows As Integer = 0

        Dim dtDepartmentNew As DataTable
        Dim dtDepartmentNewChanges As DataTable

        Dim SaveStatus As Boolean
        Dim SaveResult As FormSaveResult
        Dim ErrMessage As String

        Dim i As Integer
        Dim TblMstDivisionTemp_State As DataRowState
        Dim DataToPost As New DataSet 'Declared no more than 2 table
        ' newID starts as a placeholder object, so the before-save handlers receive a non-Nothing
        ' value; it is replaced by the header's division_id once changes are found.
        newID = New Object

        Cursor = Cursors.WaitCursor

        RaiseEvent FormBeforeSave(newID)

        ' Filter out only changed data from temporary tables
        BindingContext(tbl_MstDivision_Temp).EndCurrentEdit()
        ' GetChanges returns Nothing when no row is added, modified or deleted, which is how the
        ' test below detects an unchanged header.
        Dim tblMstDivisionTemp_Changes As DataTable = tbl_MstDivision_Temp.GetChanges()

        ' Retrieve new or changed Departement rows
        DgvMstDepartment.EndEdit()
        ' The grid's EndEdit must run first so a cell still being typed in reaches its row. The
        ' currency manager's EndCurrentEdit then closes the row edit, and only after both does
        ' GetChanges include that edit.
        BindingContext(tbl_MstDepartment).EndCurrentEdit()
        dtDepartmentNewChanges = tbl_MstDepartment.GetChanges()

        If tblMstDivisionTemp_Changes IsNot Nothing _
                    Or dtDepartmentNewChanges IsNot Nothing Then
            Try

                ' The header state is read from row 0 before any AcceptChanges, because the list
                ' update further down depends on whether this was an Added or a Modified row. An
                ' empty header table makes this throw and ends in the SaveError branch.
                TblMstDivisionTemp_State = tbl_MstDivision_Temp.Rows(0).RowState
                newID = tbl_MstDivision_Temp.Rows(0).Item("division_id")

                If tblMstDivisionTemp_Changes IsNot Nothing Then
                    DataToPost.Tables.Add(tblMstDivisionTemp_Changes)
                    ' The service receives the tables under these names, including the spelling
                    ' "tbl_Departement_Temp", so renaming either changes what it is sent.
                    DataToPost.Tables(DataToPost.Tables.Count - 1).TableName = "tbl_MstDivision_Temp"
                End If

                If dtDepartmentNewChanges IsNot Nothing Then

                    ' Department rows added since the last load are stamped with the header's
                    ' division_id in tbl_MstDepartment itself.
                    For i = 0 To tbl_MstDepartment.Rows.Count - 1
                        If tbl_MstDepartment.Rows(i).RowState = DataRowState.Added Then
                            tbl_MstDepartment.Rows(i).Item("division_id") = newID
                        End If
                    Next

                    DataToPost.Tables.Add(dtDepartmentNewChanges)
                    DataToPost.Tables(DataToPost.Tables.Count - 1).TableName = "tbl_Departement_Temp"
                End If

                ' The service reports success as a Boolean; a False result becomes an exception
                ' below so it reaches the same SaveError path as a thrown error.
                SaveStatus = wsDataset.uiMstDivision_Save(DataToPost, newID, UserName)

                If Not SaveStatus Then Throw New Exception("Cannot Save Data")
                'response
                If tblMstDivisionTemp_Changes IsNot Nothing Then
                    ' The header table is refilled from the posted changes table and accepted, so
                    ' the row becomes Unchanged and the next GetChanges finds nothing to post for
                    ' it.
                    tbl_MstDivision_Temp.Clear()
                    tbl_MstDivision_Temp.Merge(DataToPost.Tables("tbl_MstDivision_Temp"))
                    tbl_MstDivision_Temp.AcceptChanges()
                End If

                ' A new header is appended to the list page; a modified one replaces the list row
                ' at the current position. Setting Position to Count lands on the last row, as the
                ' currency manager clamps an out-of-range position to Count - 1.
                If TblMstDivisionTemp_State = DataRowState.Added Then

                    tbl_MstDivision.Merge(tbl_MstDivision_Temp)
                    BindingContext(tbl_MstDivision).Position = _
                    BindingContext(tbl_MstDivision).Count

                ElseIf TblMstDivisionTemp_State = DataRowState.Modified Then

                    Dim rowPos As Integer = BindingContext(tbl_MstDivision).Position
                    ' DefaultView(rowPos).Row maps the current position, which follows the view's
                    ' sort, to the underlying DataRow before it is removed and the saved copy
                    ' merged in.
                    tbl_MstDivision.Rows.Remove(tbl_MstDivision.DefaultView(rowPos).Row)
                    tbl_MstDivision.Merge(tbl_MstDivision_Temp)
                    BindingContext(tbl_MstDivision).Position = _
                    BindingContext(tbl_MstDivision).Count

                End If

                'Nilai Passing ke Event After Save
                SaveResult = FormSaveResult.SaveSuccess
                MessageBox.Show("Data Saved", mUiName, _
                MessageBoxButtons.OK, MessageBoxIcon.Information)

                'Load Row Detil
                If DgvMstDepartment.Rows.Count > 0 Then uiMstDivision_OpenRowDetil(selectedID, newID, dbConn)


            Catch exp As Exception
                'Set Nilai Result
                SaveResult = FormSaveResult.SaveError
                MessageBox.Show("Data Cannot Be Saved" + vbCrLf + exp.Message, mUiName, _
                MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally

            End Try

        Else
            ' Neither table reported changes, so nothing is posted and the after-save event gets
            ' Nochanges.
            SaveResult = FormSaveResult.Nochanges
            MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        ' Raised on every path, after a success, an error or no changes, with whatever newID holds
        ' at that point.
        RaiseEvent FormAfterSave(newID, SaveResult)
        Cursor = Cursors.Arrow

    End Function

    Private Function uiMstDivision_SaveMaster(ByRef dbConn As OleDbConnection, ByRef dbTrans As OleDbTransaction, ByRef division_id As Object, ByVal objTbl As DataTable, ByVal MasterDataState As DataRowState) As Boolean

        ' Writes the header changes straight to the database through stored procedures inside the
        ' caller's transaction. dbConn must already be open with dbTrans begun on it, as
        ' uiMstDivision_ConfirmSaveBeforeMove does.
        Dim InsertSQL As New OleDbCommand("gcMstDivision_Insert", dbConn)

        InsertSQL.CommandType = CommandType.StoredProcedure

        ' OleDb passes stored procedure parameters by position, not by name, so this order must
        ' match the procedure's parameter list. Each parameter takes its value from the row column
        ' given as the last argument.
        InsertSQL.Parameters.Add(New OleDbParameter("@division_id", OleDbType.VarWChar, 20, "division_id"))
        InsertSQL.Parameters.Add(New OleDbParameter("@company_id", OleDbType.VarWChar, 10, "company_id"))
        InsertSQL.Parameters.Add(New OleDbParameter("@office_id", OleDbType.VarWChar, 100, "office_id"))
        InsertSQL.Parameters.Add(New OleDbParameter("@division_name", OleDbType.VarWChar, 50, "division_name"))
        InsertSQL.Parameters.Add(New OleDbParameter("@division_description", OleDbType.VarWChar, 200, "division_description"))
        InsertSQL.Parameters.Add(New OleDbParameter("@division_address", OleDbType.VarWChar, 200, "division_address"))
        InsertSQL.Parameters.Add(New OleDbParameter("@division_city", OleDbType.VarWChar, 50, "division_city"))
        InsertSQL.Parameters.Add(New OleDbParameter("@division_ext", OleDbType.VarWChar, 50, "division_ext"))
        InsertSQL.Parameters.Add(New OleDbParameter("@division_createby", OleDbType.VarWChar, 50, "division_createby"))
        InsertSQL.Parameters.Add(New OleDbParameter("@division_createdate", OleDbType.DBTimeStamp, 8, "division_createdate"))
        InsertSQL.Parameters.Add(New OleDbParameter("@division_modifyby", OleDbType.VarWChar, 50, "division_modifyby"))
        InsertSQL.Parameters.Add(New OleDbParameter("@division_modifydate", OleDbType.DBTimeStamp, 8, "division_modifydate"))

        ' The update command carries the same twelve parameters in the same order as the insert
        ' command.
        Dim UpdateSQL As New OleDbCommand("gcMstDivision_Update", dbConn)

        UpdateSQL.CommandType = CommandType.StoredProcedure
        UpdateSQL.Parameters.Add(New OleDbParameter("@division_id", OleDbType.VarWChar, 20, "division_id"))
        UpdateSQL.Parameters.Add(New OleDbParameter("@company_id", OleDbType.VarWChar, 10, "company_id"))
        UpdateSQL.Parameters.Add(New OleDbParameter("@office_id", OleDbType.VarWChar, 100, "office_id"))
        UpdateSQL.Parameters.Add(New OleDbParameter("@division_name", OleDbType.VarWChar, 50, "division_name"))
        UpdateSQL.Parameters.Add(New OleDbParameter("@division_description", OleDbType.VarWChar, 200, "division_description"))
        UpdateSQL.Parameters.Add(New OleDbParameter("@division_address", OleDbType.VarWChar, 200, "division_address"))
        UpdateSQL.Parameters.Add(New OleDbParameter("@division_city", OleDbType.VarWChar, 50, "division_city"))
        UpdateSQL.Parameters.Add(New OleDbParameter("@division_ext", OleDbType.VarWChar, 50, "division_ext"))
        UpdateSQL.Parameters.Add(New OleDbParameter("@division_createby", OleDbType.VarWChar, 50, "division_createby"))
        UpdateSQL.Parameters.Add(New OleDbParameter("@division_createdate", OleDbType.DBTimeStamp, 8, "division_createdate"))
        UpdateSQL.Parameters.Add(New OleDbParameter("@division_modifyby", OleDbType.VarWChar, 50, "division_modifyby"))
        UpdateSQL.Parameters.Add(New OleDbParameter("@division_modifydate", OleDbType.DBTimeStamp, 8, "division_modifydate"))

        ' OleDb refuses to run a command on a connection with a pending transaction unless the
        ' command's Transaction is set, so both commands are enlisted here.
        InsertSQL.Transaction = dbTrans
        UpdateSQL.Transaction = dbTrans

        Dim DAMstDivision As New OleDbDataAdapter()
        ' The adapter runs InsertCommand for Added rows and UpdateCommand for Modified ones. With
        ' no DeleteCommand set, objTbl must not contain Deleted rows, or Update throws.
        DAMstDivision.UpdateCommand = UpdateSQL
        DAMstDivision.InsertCommand = InsertSQL

        Try
            'save tabel MstSection_Temp 
            DAMstDivision.Update(objTbl)
            ' By default Update accepts each row after writing it, so the rows merged into
            ' tbl_MstDivision_Temp arrive Unchanged. division_id is read from the first row into
            ' the ByRef argument for the caller.
            division_id = objTbl.Rows(0).Item("division_id")
            tbl_MstDivision_Temp.Clear()
            tbl_MstDivision_Temp.Merge(objTbl)

        Catch OleExcept As OleDb.OleDbException
            ' Both handlers rethrow with a fixed location prefix, so the caller's Catch shows
            ' where the save failed and rolls back the transaction.
            Throw New Exception("Error Saving Data at " + _
            "Me.uiMstDivision_SaveMaster(tbl_MstDivision_Temp_Changes)" + _
            vbCrLf + "OLE DB Error: " + OleExcept.Message)
        Catch exp As Exception
            Throw New Exception("Error Saving Data at " + _
            "Me.uiMstDivision_SaveMaster(tbl_MstDivision_Temp_Changes)" + _
            vbCrLf + exp.Message)
        End Try

        Return True

    End Function

    Private Function uiMstDivision_Print() As Boolean
    End Function

    Private Function uiMstDivision_Delete() As Boolean
        Dim RetCode As String = ""
        Dim PreviousRowIndex As Integer
        Dim ID As New Object

        Cursor = Cursors.WaitCursor

        ' ID starts as an empty object and is passed to both delete events; nothing here fills it
        ' with the row's id.
        RaiseEvent FormBeforeDelete(ID)

        Cursor = Cursors.WaitCursor
        'Before Change Collected Here
        If DgvMstDivision.CurrentRow IsNot Nothing Then
            ' RetCode is a String, so the DialogResult is stored as its number. Yes is 6, which
            ' the comparison below matches against vbYes, also 6.
            RetCode = MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If RetCode = vbYes Then

                ' The grid's current row index is passed on, and uiMstDivision_DeleteRow reads the
                ' id from that row.
                uiMstDivision_DeleteRow(DgvMstDivision.CurrentRow.Index)

            End If
        End If

        ' Raised whether the user confirmed, declined or there was no current row.
        RaiseEvent FormAfterDelete(ID)
        Cursor = Cursors.Arrow
    End Function

    Private Function uiMstDivision_DeleteRow(ByVal rowIndex As Integer) As Boolean

        ' Call Web Service
        Dim division_id As String = DgvMstDivision.Rows(rowIndex).Cells("Division_id").Value
        Dim PreviousRowIndex As Integer

        Try
            ' The row is deleted through the web service first. If that throws, the Catch blocks
            ' show the error and the local list keeps the row.
            wsDataset.uiMstDivision_DeleteRow(division_id)

            ' With other rows left, a neighbour is opened so the data tab shows a surviving
            ' record; with only this row, the edit table is simply emptied.
            If DgvMstDivision.Rows.Count > 1 Then

                'Delete Sucess Detil Deleted then Select Other Row to Load Data
                If rowIndex = 0 Then
                    ' For the first row, row 1 is opened before row 0 is removed, while indexes
                    ' still match the grid.
                    PreviousRowIndex = rowIndex + 1
                    uiMstDivision_OpenRow(PreviousRowIndex)
                    tbl_MstDivision.Rows.Remove(tbl_MstDivision.DefaultView(rowIndex).Row)
                ElseIf rowIndex = DgvMstDivision.Rows.Count - 1 Then
                    ' For the last row, the row above is opened before this one is removed.
                    PreviousRowIndex = rowIndex - 1
                    uiMstDivision_OpenRow(PreviousRowIndex)
                    tbl_MstDivision.Rows.Remove(tbl_MstDivision.DefaultView(rowIndex).Row)
                Else
                    ' For a middle row, removing first shifts the next row into the same index.
                    ' Deleting index 2 of 5 rows leaves the former index 3 at 2, which is then
                    ' opened.
                    tbl_MstDivision.Rows.Remove(tbl_MstDivision.DefaultView(rowIndex).Row)
                    uiMstDivision_OpenRow(rowIndex)
                End If
            Else
                tbl_MstDivision_Temp.Clear()
                tbl_MstDivision.Rows.Remove(tbl_MstDivision.DefaultView(rowIndex).Row)
            End If

        Catch oleExcept As OleDb.OleDbException
            MessageBox.Show(oleExcept.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch exp As Exception
            MessageBox.Show(exp.Message)
        Finally
        End Try
    End Function

    Private Function uiMstDivision_OpenRow(ByVal rowIndex As Integer) As Boolean
        Dim strMstDivisionFilter As String
        Dim conn As New OleDbConnection(DSN)
        ' rowIndex must be a valid index into DgvMstDivision; both ids come from that row's cells.
        Dim division_id As String = DgvMstDivision.Rows(rowIndex).Cells("division_id").Value
        Dim company_id As String = DgvMstDivision.Rows(rowIndex).Cells("company_id").Value

        Cursor = Cursors.WaitCursor

        RaiseEvent FormBeforeOpenRow(division_id)

        ' The progress window is shown before the two loads and hidden in Finally, so it closes
        ' even when a load fails.
        fLoadingIndicator.Show()

        ' The header loads before the departments. If the detail load throws, the header has
        ' already been replaced, and the error appears in a message box titled with this method's
        ' name.
        Try
            'Retrieve Master
            uiMstDivision_OpenRowMaster(company_id, division_id, conn)
            uiMstDivision_OpenRowDetil(company_id, division_id, conn)

        Catch exp As Exception
            MessageBox.Show(exp.Message, "Master Division: uiMstDivision_OpenRow()", _
                MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            fLoadingIndicator.Hide()
        End Try

        ' Raised after the attempt whether or not it succeeded; the method returns True either
        ' way.
        RaiseEvent FormAfterOpenRow(division_id)

        Cursor = Cursors.Arrow

        Return True
    End Function

    Private Function uiMstDivision_OpenRowDetil(ByVal company_id As String, ByVal division_id As String, ByVal dbConn As OleDbConnection) As Boolean
        Dim dsResult As New DataSet

        fLoadingIndicator.SetMessage("Loading Open Data Master")
        fLoadingIndicator.Refresh()

        ' Old department rows are cleared first, so a failed service call leaves the grid empty.
        tbl_MstDepartment.Clear()

        Try

            ' The service fills dsResult, and its table named "tbl_MstDepartment" becomes the
            ' form's department table.
            wsDataset.uiMstDivision_OpenRowDetil(dsResult, division_id) '<--dari mst_det1


            ' The reference is replaced, not merged, so the grid must be rebound on the next line.
            tbl_MstDepartment = dsResult.Tables("tbl_MstDepartment")
            DgvMstDepartment.DataSource = tbl_MstDepartment

        Catch exp As Exception

            ' Wraps the error with this method's name and rethrows it for uiMstDivision_OpenRow to
            ' display.
            Throw New Exception("Master Division: uiMstDivision_OpenRowDetil()" _
                + vbCrLf + exp.Message)

        End Try

    End Function

    Private Function uiMstDivision_RowDetilAdd() As Boolean

        ' AddNew on the department currency manager appends a row using the table's column
        ' defaults. Those are division_id 0 and DBNull department_id when the table came from
        ' uiMstDivision_NewData. The new row stays in edit until the next EndCurrentEdit.
        BindingContext(tbl_MstDepartment).AddNew()
    End Function

    Private Function uiMstDivision_RowDetilDelete() As Boolean
        Dim cell As DataGridViewCell

        Try
            ' SelectedCells(0) throws when no cell is selected; that case is treated as nothing to
            ' delete.
            cell = DgvMstDepartment.SelectedCells(0)
        Catch exp As Exception
            Exit Function
        End Try

        If DgvMstDepartment.CurrentRow IsNot Nothing Then '<--tambahan
            ' The placeholder new row is skipped. Removing a bound row deletes its DataRow: a
            ' loaded row is marked Deleted so GetChanges sends it, while a row added since the
            ' last save simply disappears.
            If Not DgvMstDepartment.CurrentRow.IsNewRow Then
                DgvMstDepartment.Rows.Remove(DgvMstDepartment.CurrentRow)
            End If
        End If
    End Function

    Private Function uiMstDivision_First() As Boolean
        Dim RetCode As DialogResult
        Dim selectedtab As Integer
        Dim Msg As String
        Dim Ret As Boolean

        Msg = "Data has been changed. " + vbCrLf + _
        "Save data changes before move to first record ?"

        'Check Selected Tab
        selectedtab = ftabMain.SelectedIndex

        ' An empty list makes every move a no-op, including the prompt.
        If DgvMstDivision.Rows.Count > 0 Then

            'Ketika Dialog Confirmation id Enable
            If selectedtab = 1 Then
                ' On the data tab a move first offers to save pending edits, unless DATA_ISLOCKED
                ' is set; on the list tab only the selection moves.
                If DATA_ISLOCKED Then Ret = True Else _
                Ret = uiMstDivision_ConfirmSaveBeforeMove(Msg)
            Else
                Ret = True
            End If

            ' Selecting a cell in column 1 moves the grid's current row;
            ' uiMstDivision_RefreshPosition then reloads the data tab from it.
            If Ret Then
                'Change Current Row Selection : 

                DgvMstDivision.CurrentCell = DgvMstDivision(1, 0)
                'Refresh Position
                uiMstDivision_RefreshPosition()
            End If
        End If

    End Function

    Private Function uiMstDivision_Prev() As Boolean
        Dim RetCode As DialogResult
        Dim selectedtab As Integer
        Dim Msg As String
        Dim Ret As Boolean

        Msg = "Data has been changed. " + vbCrLf + _
        "Save data changes before move to previous record ?"

        'Check Selected Tab
        selectedtab = ftabMain.SelectedIndex

        If DgvMstDivision.Rows.Count > 0 Then

            'Ketika Dialog Confirmation id Enable
            If selectedtab = 1 Then
                If DATA_ISLOCKED Then Ret = True Else _
                Ret = uiMstDivision_ConfirmSaveBeforeMove(Msg)
            Else
                Ret = True
            End If

            If Ret = True Then

                ' On the first row nothing moves, although the save prompt has already run.
                If DgvMstDivision.CurrentCell.RowIndex > 0 Then
                    'Change Current Row Selection : 

                    DgvMstDivision.CurrentCell = DgvMstDivision( _
                                       1, DgvMstDivision.CurrentCell.RowIndex - 1)
                    'Refresh Position
                    uiMstDivision_RefreshPosition()
                End If

            End If
        End If
    End Function

    Private Function uiMstDivision_Next() As Boolean
        Dim RetCode As DialogResult
        Dim selectedtab As Integer
        Dim Msg As String
        Dim Ret As Boolean

        Msg = "Data has been changed. " + vbCrLf + _
        "Save data changes before move to next record ?"

        'Check Selected Tab
        selectedtab = ftabMain.SelectedIndex

        If DgvMstDivision.Rows.Count > 0 Then

            'Ketika Dialog Confirmation id Enable
            If selectedtab = 1 Then
                If DATA_ISLOCKED Then Ret = True Else _
                Ret = uiMstDivision_ConfirmSaveBeforeMove(Msg)
            Else
                Ret = True
            End If

            If Ret = True Then

                ' On the last row nothing moves, although the save prompt has already run.
                If DgvMstDivision.CurrentCell.RowIndex < _
                 DgvMstDivision.Rows.Count - 1 Then


                    'Change Current Row Selection : 
                    DgvMstDivision.CurrentCell = DgvMstDivision( _
                    1, DgvMstDivision.CurrentCell.RowIndex + 1)
                    'Refresh Position
                    uiMstDivision_RefreshPosition()
                End If
            End If
        End If
    End Function

    Private Function uiMstDivision_Last() As Boolean
        Dim RetCode As DialogResult
        Dim selectedtab As Integer
        Dim Msg As String
        Dim Ret As Boolean

        Msg = "Data has been changed. " + vbCrLf + _
        "Save data changes before move to next record ?"

        'Check Selected Tab
        selectedtab = ftabMain.SelectedIndex


        If DgvMstDivision.Rows.Count > 0 Then

            'Ketika Dialog Confirmation id Enable
            If selectedtab = 1 Then
                If DATA_ISLOCKED Then Ret = True Else _
                Ret = uiMstDivision_ConfirmSaveBeforeMove(Msg)
            Else
                Ret = True
            End If

            ' Moves to the last grid row, which is the last row of the current page, not of all
            ' pages.
            If Ret = True Then
                'Change Current Row Selection : 
                DgvMstDivision.CurrentCell = DgvMstDivision( _
                 1, DgvMstDivision.Rows.Count - 1)
                'Refresh Position
                uiMstDivision_RefreshPosition()
            End If
        End If

    End Function

    Private Function uiMstDivision_RefreshPosition() As Boolean
        Dim selectedtab As Integer

        'Check Selected Tab
        selectedtab = ftabMain.SelectedIndex

        ' Only the data tab reloads the record; on the list tab the new selection is enough.
        If selectedtab = 1 Then
            'Load Master and Detil and Refresh Tab Detil
            uiMstDivision_OpenRow(DgvMstDivision.CurrentRow.Index)
        End If
    End Function

    Private Function uiMstDivision_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean

        ' Returns True when the caller may move on (nothing changed, a successful save, or No) and
        ' False when it must stay (Cancel or a failed save).
        Dim dbConn As New OleDbConnection(DSN)
        Dim dbTrans As OleDbTransaction
        Dim newID As Object
        Dim TotalRows As Integer = 0

        Dim dtDepartmentNewChanges As DataTable

        Dim RetCode As DialogResult
        Dim SavingStatus As Boolean
        Dim SaveResult As FormSaveResult
        Dim TblMstDivisionTemp_State As DataRowState

        Dim ConfirmSaveBeforeMove As Boolean = True

        Dim DATA_IS_CHANGED As Boolean = False
        Dim status As Boolean

        newID = New Object

        ' Both pending edits are committed before measuring, or text still in a bound control
        ' would not count as a change.
        BindingContext(tbl_MstDivision_Temp).EndCurrentEdit()
        BindingContext(tbl_MstDepartment).EndCurrentEdit()

        ' The record counts as unchanged when both sizes equal their snapshots and neither table
        ' has Modified rows; And evaluates all four checks. An Added row is not Modified, so added
        ' or deleted rows are caught only through the measured size.
        If clsUtil.GetDataTableSize(tbl_MstDivision_Temp) = tbl_MstDivision_Temp_Size And tbl_MstDivision_Temp.GetChanges(DataRowState.Modified) Is Nothing And _
           clsUtil.GetDataTableSize(tbl_MstDepartment) = tbl_MstDepartment_Size And tbl_MstDepartment.GetChanges(DataRowState.Modified) Is Nothing _
        Then
            DATA_IS_CHANGED = False
            Return True
        Else
            DATA_IS_CHANGED = True
        End If

        ' Cek Data
        ' Jika DgvMstDivision.CurrentCell == Nothing itu berarti Data DB Kosong
        'Jika DgvMstDivision.CurrentCell!== Nothing ataiu Datanya tidak Kosong
        If DgvMstDivision.CurrentCell IsNot Nothing Or DATA_IS_CHANGED = True Then
            'Commit Data
            BindingContext(tbl_MstDivision_Temp).EndCurrentEdit()

            ' Filter out only changed data from temporary tables
            Dim tblMstDivisionTemp_Changes As DataTable = tbl_MstDivision_Temp.GetChanges()

            ' Retrieve new or changed Departement rows
            DgvMstDepartment.EndEdit()
            ' Same EndEdit order as in uiMstDivision_Save, so an unfinished grid cell reaches
            ' GetChanges.
            BindingContext(tbl_MstDepartment).EndCurrentEdit()
            dtDepartmentNewChanges = tbl_MstDepartment.GetChanges()

            'Pengecekan Perubahan DataSet Yang Ada
            If tblMstDivisionTemp_Changes IsNot Nothing Or _
               dtDepartmentNewChanges IsNot Nothing Then

                'Set Parameter Style Message Box
                RetCode = MessageBox.Show(Message, mUiName, _
                MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

                ' Yes saves in a transaction, No moves on and leaves the edits in the tables, and
                ' Cancel keeps the user on the current record.
                Select Case RetCode
                    Case DialogResult.Yes

                        'Raise Event Before Save
                        RaiseEvent FormBeforeSave(newID)

                        ' Save Data in Transaction Context
                        dbConn.Open()
                        ' The connection is opened only on Yes and closed in Finally on every
                        ' outcome of the save.
                        dbTrans = dbConn.BeginTransaction()

                        Try
                            ' get State before save
                            TblMstDivisionTemp_State = tbl_MstDivision_Temp.Rows(0).RowState
                            newID = tbl_MstDivision_Temp.Rows(0).Item("division_id")

                            'Save Data
                            If tblMstDivisionTemp_Changes IsNot Nothing Then
                                ' The header goes through uiMstDivision_SaveMaster on dbConn
                                ' inside dbTrans, unlike uiMstDivision_Save, which sends it to the
                                ' web service.
                                status = uiMstDivision_SaveMaster(dbConn, dbTrans, newID, tblMstDivisionTemp_Changes, TblMstDivisionTemp_State)
                                If status = False Then Throw New Exception("Cannot Save Master Data")

                                tbl_MstDivision_Temp.AcceptChanges()
                            End If

                            If dtDepartmentNewChanges IsNot Nothing Then
                                ' Here the id is stamped onto Added rows of the changes table
                                ' itself, which is the table posted to the service below.
                                For Each drDept As DataRow In dtDepartmentNewChanges.Rows
                                    If drDept.RowState = DataRowState.Added Then
                                        drDept.Item("division_id") = newID
                                    End If
                                Next

                                ' Department rows are posted through the web service, not through
                                ' dbConn, so dbTrans covers only the header written by
                                ' uiMstDivision_SaveMaster.
                                Dim DeptToPost As New DataSet
                                DeptToPost.Tables.Add(dtDepartmentNewChanges)
                                DeptToPost.Tables(DeptToPost.Tables.Count - 1).TableName = "tbl_Departement_Temp"

                                status = wsDataset.uiMstDivision_Save(DeptToPost, newID, UserName)
                                If status = False Then Throw New Exception("Cannot Save Department Data")

                                tbl_MstDepartment.AcceptChanges()
                            End If
                            'Commit Data
                            dbTrans.Commit()

                            ' The list update mirrors uiMstDivision_Save: a new header is
                            ' appended, and a modified one replaces the row at the current
                            ' position.
                            If TblMstDivisionTemp_State = DataRowState.Added Then

                                tbl_MstDivision.Merge(tbl_MstDivision_Temp)
                                BindingContext(tbl_MstDivision).Position = _
                                BindingContext(tbl_MstDivision).Count

                            ElseIf TblMstDivisionTemp_State = DataRowState.Modified Then

                                Dim i As Integer = BindingContext(tbl_MstDivision).Position
                                tbl_MstDivision.Rows.Remove(tbl_MstDivision.DefaultView(i).Row)
                                tbl_MstDivision.Merge(tbl_MstDivision_Temp)
                                BindingContext(tbl_MstDivision).Position = _
                                BindingContext(tbl_MstDivision).Count

                            End If

                            'Nilai Passing ke Event After Save
                            SaveResult = FormSaveResult.SaveSuccess
                            MessageBox.Show("Data Saved", mUiName, _
                            MessageBoxButtons.OK, MessageBoxIcon.Information)

                            ConfirmSaveBeforeMove = True


                        Catch exp As Exception

                            'Cancel Data
                            dbTrans.Rollback()

                            'Set Nilai Result
                            SaveResult = FormSaveResult.SaveError
                            ' The Rollback above reverts the header write; the message adds the
                            ' wrapped error text from the failing step.
                            MessageBox.Show("Data Cannot Be Saved" + vbCrLf + _
                            exp.Message, mUiName, _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)

                            ' A failed save keeps the caller on the current record.
                            ConfirmSaveBeforeMove = False
                        Finally

                            dbConn.Close()
                        End Try

                        ' Only the Yes branch raises the after-save event.
                        RaiseEvent FormAfterSave(newID, SaveResult)
                    ' No moves on without saving; the edits stay in the tables until the next open
                    ' or new record replaces them.
                    Case DialogResult.No
                        ConfirmSaveBeforeMove = True
                    Case DialogResult.Cancel
                        ConfirmSaveBeforeMove = False
                End Select

            Else
                'Tidak ada data yang berubah
                ConfirmSaveBeforeMove = True

            End If
        End If

        Return ConfirmSaveBeforeMove
    End Function

    Private Function uiMstDivision_FormError() As Boolean
        Dim ErrMsg As String
        Dim ErrorFound As Boolean

        Try

            '-------------------------------------------------------
            'VALIDATION CODE UNTUK VALIDASI INPUT DARI LIBTOOLS
            '-------------------------------------------------------

            'Required Entry
            '--------------
            ErrMsg = ""
            ' Checks run in the order name, office, company, and the first failure throws straight
            ' to the Catch; each passing check clears its own error icon. With a name but no
            ' office, for example, the name icon is cleared, the office is flagged and the company
            ' is not checked.
            ErrorFound = False

            If obj_Division_name.Text = "" Then '<--name object type Txt
                ErrMsg = "Division Name Can't be Empty!!!"
                Call objFormError.SetError(obj_Division_name, ErrMsg)
                Throw New Exception(ErrMsg)
            Else
                Call objFormError.SetError(obj_Division_name, "")
            End If

            ' SelectedValue is Nothing when nothing is selected, and Visual Basic compares Nothing
            ' as equal to "", so an empty combo fails here.
            If obj_Office_id.SelectedValue = "" Then
                ErrMsg = "Office Name Can't be Empty!!!"
                Call objFormError.SetError(obj_Office_id, ErrMsg)
                Throw New Exception(ErrMsg)
            Else
                Call objFormError.SetError(obj_Office_id, "")
            End If

            If obj_Company_id.SelectedValue = "" Then
                ErrMsg = "Company Name Can't be Empty!!!"
                Call objFormError.SetError(obj_Company_id, ErrMsg)
                Throw New Exception(ErrMsg)
            Else
                Call objFormError.SetError(obj_Company_id, "")
            End If


        Catch exp As Exception
            MessageBox.Show(exp.Message, mUiName, MessageBoxButtons.OK, _
                            MessageBoxIcon.Warning)
            ' True means invalid: the warning is shown and btnSave_Click returns without saving.
            Return True
        End Try

        Return False

    End Function

    Private Sub uiMstDivision_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim vl As New Collection

        objFormError.Clear()

        'Parseing parameter to Get Connection
        If Browser IsNot Nothing Then
            ' Host parameters are read only when Browser is set; otherwise the field defaults
            ' above remain.
            vl = GetParameterCollection(Parameter)
            _PROGID = GetValueFromParameter(vl, "PROGID")                          'panggil fungsi ini di form_load
            _SESSIONID = GetValueFromParameter(vl, "SESSIONID")                    'panggil fungsi ini di form_load
            _company = GetValueFromParameter(vl, "company")                     'panggil di form_load
            _company_CANBE_CHANGED = GetBolValueFromParameter(vl, "company_CANBE_CHANGED")
            _company_CANBE_BROWSED = GetBolValueFromParameter(vl, "company_CANBE_BROWSED")
        End If

        ' The list grid is bound before InitLayoutUI rebuilds its columns.
        DgvMstDivision.DataSource = tbl_MstDivision

        'If MainControl Then merge Master Setting and Master Setting Program
        If (Browser IsNot Nothing _
            And Me.Name = "MainControl") Or _
        (Browser Is Nothing And Not Application.ProductName = "TransBrowser") _
        Then
            'jika Main Menu Merge Tabel Setting dan tabel Program Setting
            'Jika Child Menu dan di Run Normal Merge table
            MergeProgramSetting(_PROGID)

            ' Company and office lists are cached and linked only for the main control, or when no
            ' Browser is set and the application is not the browser host. Otherwise the combos
            ' stay empty until a drop-down refills them.
            DataFillFromCache(tbl_MstDivision_company, "gc_MstCompany_SelectComboDefault", "", "")
            DataFillFromCache(tbl_MstDivision_office, "gc_MstOffice_SelectComboDefault", "", "")

            ComboLink(obj_Company_id, "company_id", "company_name", tbl_MstDivision_company, True)
            ComboLink(obj_Office_id, "office_id", "office_name", tbl_MstDivision_office, True)

        End If


        ' The service URL is set before any later call can use wsDataset.
        wsDataset.Url = ServiceUrl

        ' Initializing Layout UI 
        InitLayoutUI()

        ' FormatToolbarList reads bnpage and bntotalPages and turns a page of 0 into 1.
        FormatToolbarList()
        FormatToolbarList()
        FormatToolbarList()

        ' parsing Page From setting
        If (Browser IsNot Nothing _
            And Me.Name = "MainControl") Or _
        (Browser Is Nothing And Not Application.ProductName = "TransBrowser") _
        Then
            ' The page size comes from the "page" setting under the same condition; otherwise Page
            ' stays 0 and uiMstDivision_Retrieve fetches nothing.
            Page = GetSetting("page")
        End If

        bnrow.Text = CStr(Page)

        ' Stop runs before Start so each control ends up with exactly one binding per property.
        BindingStop()
        BindingStart()

        'Create New Default Data
        uiMstDivision_NewData()

        ' Binding Toolbar
        tbtnSave.Enabled = False
        ' The toolbar starts in the same state ftabMain_SelectedIndexChanged sets for the list
        ' tab.
        tbtnDel.Enabled = False
        tbtnLoad.Enabled = True
        tbtnRowAdd.Enabled = False
        tbtnRowDel.Enabled = False

        'Toolbar Query Filter
        tbtnQuery.Enabled = True

        'SearchCompanyID Checkbox 
        chkSearchcompany.Enabled = _company_CANBE_CHANGED

        'SearchCompanyID ComboBox
        cboSearchcompany.Enabled = _company_CANBE_BROWSED


        If (Browser IsNot Nothing _
            And Me.Name = "MainControl") Or _
        (Browser Is Nothing And Not Application.ProductName = "TransBrowser") _
        Then

        End If

    End Sub

    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles ftabMain.SelectedIndexChanged

        Select Case ftabMain.SelectedIndex
            Case 0  'Tabmain_list'
                tbtnSave.Enabled = False
                tbtnDel.Enabled = False
                tbtnLoad.Enabled = True
                tbtnQuery.Enabled = True
                tbtnRowAdd.Enabled = False
                tbtnRowDel.Enabled = False

                ftabMain.TabPages(0).BackColor = Color.WhiteSmoke
                ftabMain.TabPages(1).BackColor = Color.Gainsboro

            ' Entering the data tab loads the list's current row, or a blank record when the list
            ' is empty. This path does not call uiMstDivision_ConfirmSaveBeforeMove, so the edit
            ' table is replaced directly.
            Case 1  'Tab Data'
                tbtnSave.Enabled = True
                tbtnDel.Enabled = True
                tbtnLoad.Enabled = False
                tbtnQuery.Enabled = False
                tbtnRowAdd.Enabled = True
                tbtnRowDel.Enabled = True

                ftabMain.TabPages(0).BackColor = Color.Gainsboro
                ftabMain.TabPages(1).BackColor = Color.WhiteSmoke

                'Do Some Tuning Here
                If DgvMstDivision.CurrentRow IsNot Nothing Then
                    uiMstDivision_OpenRow(DgvMstDivision.CurrentRow.Index)
                Else
                    uiMstDivision_NewData()
                End If
        End Select
    End Sub

    Private Sub ftabMain_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles ftabMain.Selecting

        Select Case ftabMain.SelectedIndex
            Case 0  'Tab List

            Case 1  'Open Data


        End Select

    End Sub

    Private Sub DgvMstDivision_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstDivision.CellDoubleClick
        'Double Click Pada Row berarti pindah Tab dan Open Record

        'Klo pencetnya pada Header jangan dianggap Click biasa
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then
            Exit Sub
        End If

        If DgvMstDivision.CurrentRow IsNot Nothing Then
            ' Switching to tab 1 raises ftabMain_SelectedIndexChanged, which opens the
            ' double-clicked row.
            ftabMain.SelectedIndex = 1
        End If
    End Sub

    Private Sub obj_Company_id_DropDown(sender As Object, e As System.EventArgs) Handles obj_Company_id.DropDown
        ' Enables obj_Division_id whenever the company list opens; the list is then reloaded from
        ' cache.
        obj_Division_id.Enabled = True

        DataFillFromCache(tbl_MstDivision_company, "gc_MstCompany_SelectComboDefault", "", "")
        ComboLink(obj_Company_id, "company_id", "company_name", tbl_MstDivision_company, True)
    End Sub

    Private Sub obj_Office_id_DropDown(sender As Object, e As System.EventArgs) Handles obj_Office_id.DropDown

        ' Offices are filtered to the selected company with an expression such as
        ' company_id='C01'.
        DataFillFromCache(tbl_MstDivision_office, "gc_MstOffice_SelectComboDefault", _
                          String.Format("company_id='{0}'", obj_Company_id.SelectedValue), "")
        ComboLink(obj_Office_id, "office_id", "office_name", tbl_MstDivision_office, True)
    End Sub


    ' Fungsi Event untuk Mencegah Kolom Yang Tidak Masuk Criteria
    Private Sub Formatdgv_BackColor(ByRef objDgv As DataGridView)
        'Format Changed on Key Data Keeper for Validation

        objDgv.Columns("department_id").DefaultCellStyle.BackColor = Color.Silver
        ' Paints the key, editable and audit columns silver. FormatDgvMstDepartment calls this
        ' first and then repaints its five editable columns white.
        objDgv.Columns("company_id").DefaultCellStyle.BackColor = Color.Silver
        objDgv.Columns("office_id").DefaultCellStyle.BackColor = Color.Silver
        objDgv.Columns("division_id").DefaultCellStyle.BackColor = Color.Silver
        objDgv.Columns("department_name").DefaultCellStyle.BackColor = Color.Silver
        objDgv.Columns("department_description").DefaultCellStyle.BackColor = Color.Silver
        objDgv.Columns("department_address").DefaultCellStyle.BackColor = Color.Silver
        objDgv.Columns("department_ext").DefaultCellStyle.BackColor = Color.Silver
        objDgv.Columns("department_city").DefaultCellStyle.BackColor = Color.Silver

        objDgv.Columns("department_createdate").DefaultCellStyle.BackColor = Color.Silver
        objDgv.Columns("department_modifyby").DefaultCellStyle.BackColor = Color.Silver
        objDgv.Columns("department_modifydate").DefaultCellStyle.BackColor = Color.Silver
        objDgv.Columns("department_createby").DefaultCellStyle.BackColor = Color.Silver

    End Sub


    Public Sub receiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        ' Called with the worker's result. uiMstDivision_OpenRowMaster stops waiting once mfinish
        ' is True, so mds must arrive in the same call.
        Me.mdataset = mds
        Me.finish = mfinish
        Me.worker = mworker
    End Sub

    ''' <summary>
    ''' Fetches the record's header through clsThread_OpenRowDivision on a worker thread, waits until
    ''' receiveThread reports it, and loads it into tbl_MstDivision_Temp as the unchanged state.
    ''' </summary>
    Private Function uiMstDivision_OpenRowMaster(ByVal company_id As String, ByVal id As String, ByVal dbConn As OleDb.OleDbConnection) As Boolean
        mdataset = New DataSet
        ' finish is reset before the thread starts, so a True left from the previous open cannot
        ' end this wait early.
        finish = False
        ' The worker gets this form, the service URL, channel, proxy settings and credentials to
        ' fetch the header for id.
        objThreadClass = New clsThread_OpenRowDivision(id, mdataset, ServiceUrl, Me, _CHANNEL, proxy, proxyip, proxyport, UserName, UserPassword)
        objNewThread = New System.Threading.Thread(AddressOf objThreadClass.StartThreadOpenRowMaster)
        objNewThread.Start()
        ' The UI thread polls here: DoEvents keeps the progress window painting and Sleep(10)
        ' limits the spin. There is no time limit, so the loop ends only when finish turns True.
        While Not finish
            Application.DoEvents()
            System.Threading.Thread.Sleep(10)
        End While
        ' A missing or empty result becomes an exception, which uiMstDivision_OpenRow shows.
        If mdataset Is Nothing OrElse mdataset.Tables.Count = 0 Then
            Throw New Exception("Cannot open record " & id)
        End If
        ' Only the first returned table is merged. It is then accepted so the row starts
        ' Unchanged, and its size becomes the new snapshot for
        ' uiMstDivision_ConfirmSaveBeforeMove.
        tbl_MstDivision_Temp.Clear()
        tbl_MstDivision_Temp.Merge(mdataset.Tables(0))
        tbl_MstDivision_Temp.AcceptChanges()
        tbl_MstDivision_Temp_Size = clsUtil.GetDataTableSize(tbl_MstDivision_Temp)
        Return True
    End Function

    Private Function FormatToolbarList() As Boolean

        bnList.Visible = True

        '____________________________________________________________
        'Format Toolbar Navigator
        bnpage.Enabled = True
        bntotalPages.Enabled = True
        bnRefresh.Enabled = True
        ' A page number of 0 is shown as 1, so the comparisons below start from page 1.
        If bnList.Items("bnpage").Text = 0 Then
            bnList.Items("bnpage").Text = 1
        End If

        ' On the last page Next and Last are disabled: page 3 of 3 disables them, while page 2 of
        ' 3 enables them.
        If CInt(bntotalPages.Text) = CInt(bnpage.Text) Then
            bnMoveLastItem.Enabled = False
            bnMoveNextItem.Enabled = False
            bnMoveLastItem.Enabled = False
        Else
            bnMoveLastItem.Enabled = True
            bnMoveNextItem.Enabled = True
            bnMoveLastItem.Enabled = True
        End If

        ' Previous and First are enabled only past page 1.
        If CInt(bnpage.Text) > 1 Then
            bnMovePreviousItem.Enabled = True
            bnMoveFirstItem.Enabled = True
        Else
            bnMovePreviousItem.Enabled = False
            bnMoveFirstItem.Enabled = False
        End If

    End Function

    Private Sub bnMoveNextItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveNextItem.Click
        Dim rf As Integer
        Dim lr As Integer

        ' The button is disabled while the page loads; Finally re-enables it, even on the Exit Sub
        ' path.
        bnMoveNextItem.Enabled = False
        Try
            ' Stops at the last page; any error, such as non-numeric page text, is swallowed by
            ' the empty Catch.
            If CInt(bnpage.Text) >= CInt(bntotalPages.Text) Then
                Exit Sub
            End If

            ' bnpage is advanced before the fetch, since uiMstDivision_Retrieve reads the page
            ' number from it.
            bnpage.Text = CInt(bnpage.Text) + 1
            uiMstDivision_Retrieve()
        Catch exp As Exception

        Finally
            bnMoveNextItem.Enabled = True
        End Try

    End Sub

    Private Sub bnMovePreviousItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMovePreviousItem.Click

        bnMovePreviousItem.Enabled = False
        Try
            ' Stops at page 1.
            If CInt(bnpage.Text) <= 1 Then
                Exit Sub
            End If

            bnpage.Text = CInt(bnpage.Text) - 1
            uiMstDivision_Retrieve()
        Catch exp As Exception

        Finally
            bnMovePreviousItem.Enabled = True
        End Try

    End Sub

    Private Sub bnMoveLastItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveLastItem.Click
        bnMoveLastItem.Enabled = False
        Try
            ' Jumps to the page count last computed by uiMstDivision_Retrieve.
            bnpage.Text = CInt(bntotalPages.Text)
            uiMstDivision_Retrieve()
        Catch exp As Exception

        Finally
            bnMoveLastItem.Enabled = True
        End Try

    End Sub

    Private Sub bnMoveFirstItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveFirstItem.Click
        bnMoveFirstItem.Enabled = False
        Try
            bnpage.Text = CInt(1)
            uiMstDivision_Retrieve()
        Catch exp As Exception

        Finally
            bnMoveFirstItem.Enabled = True
        End Try

    End Sub

    Private Sub bnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnRefresh.Click
        ' Reloads the current page with the current filter and page size.
        Call uiMstDivision_Retrieve()
    End Sub

    Private Sub DgvMstDepartment_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DgvMstDepartment.CellClick
        Dim salesbtn As Integer
        Dim dlg As String = ""

        ' Header clicks have RowIndex -1 and are ignored.
        If e.RowIndex < 0 Then
            Exit Sub
        End If

        salesbtn = e.ColumnIndex
        Select Case salesbtn

            ' Only the "btnUnit" button column reacts; its index is looked up by name at click
            ' time.
            Case DgvMstDepartment.Columns("btnUnit").Index
                ' Convert.ToString turns a DBNull department_id into "", so a row not yet saved
                ' reaches the empty-id check in dlgMstUnit_Open.
                dlg = dlgMstUnit_Open(Convert.ToString(DgvMstDepartment.Rows(e.RowIndex).Cells("department_id").Value))
        End Select
    End Sub

    Private Function dlgMstUnit_Open(ByRef department_id As String) As String
        Dim FormTrnuom As New dlgTrnuom
        Dim objResults As Object
        Dim alID As New Collection

        Dim strkd As String = department_id
        ' Without an id a message is shown and Nothing is returned.
        If department_id = "" Then
            MsgBox("Department ID Masih Kosong", MsgBoxStyle.Critical)
            Exit Function
        Else
            ' The dialog is given the department id, channel and service URL and opens centred on
            ' this form.
            With FormTrnuom
                .ShowInTaskbar = False
                .StartPosition = FormStartPosition.CenterParent
                .MinimizeBox = False
                .MaximizeBox = False
                .dlgSetDataitemid(department_id)
                .dlgSetChannelid(_CHANNEL)
                .dlgSetURL(ServiceUrl)
                objResults = .OpenDialog(Me, Me, "")       'parameter (Me) wajib harus ada 2 me
                                        'parameter karena akan di pakai di dua fungsi di dalam formnya
            End With

            ' The dialog's result is read as a Collection keyed by "iteminventoryunit_id". When it
            ' returns Nothing, strkd still holds department_id, and that is returned.
            If Not objResults Is Nothing Then
                alID = CType(objResults, Collection)
                strkd = CStr(alID("iteminventoryunit_id"))
            End If

            Return strkd
        End If
    End Function
End Class
