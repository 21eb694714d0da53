' Connects the form's toolbar buttons to the matching uiMstEmployee_ routines and builds the
' column layout for three grids: the employee list, the mutation detail and the contract detail.
' Most toolbar overrides share one shape: show the wait cursor, call the routine, restore the
' arrow cursor, then return the result of the same-named base-class handler. btnNew_Click and
' btnSave_Click can return early without calling the base handler. InitLayoutUI sets the toolbar
' captions, anchoring and docking, hides the search panel and formats all three grids. The
' declarations at the end hold the DataTables, flags and service object that these routines share.
Imports System.Data.sqlclient

Partial Public Class uiMstEmpUpdate
    Inherits uiBase
#Region " EVENT "
#Region " Form Events "

#End Region
#End Region
#Region " DELEGATE SCOPE "
    'Button Click Region
    Public Sub New()
        ' The uiBase constructor runs first. InitializeComponent then creates the named controls
        ' that InitLayoutUI and the toolbar handlers use.
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
    End Sub
    ''' <summary>
    ''' Toggles the search panel and keeps FILTER_QUERY_MODE and the Query button's check state
    ''' matched to it. For example, the panel starts hidden after InitLayoutUI. The first click
    ''' shows it, sets the mode True and checks the button, and a second click reverses all three.
    ''' </summary>
    Public Overrides Function btnQuery_Click() As Boolean
        ' The new visibility is always the opposite of the current one, so the branch below reads
        ' the state just set.
        PnlDfSearch.Visible = Not PnlDfSearch.Visible

        'Tambahan
        If PnlDfSearch.Visible Then
            ' The mode flag is set before the base handler is called, so it already holds the new
            ' value when that handler runs.
            FILTER_QUERY_MODE = True
            tbtnQuery.CheckState = CheckState.Checked
        Else
            FILTER_QUERY_MODE = False
            tbtnQuery.CheckState = CheckState.Unchecked
        End If

        ' Whatever the base handler returns becomes this override's result.
        Return MyBase.btnQuery_Click()
    End Function
    ''' <summary>
    ''' Starts a new record. From the first tab it switches to the second tab without asking. From
    ''' any other tab it first asks whether to save changes, and if that check returns False it
    ''' stops before creating new data or calling the base handler.
    ''' </summary>
    Public Overrides Function btnNew_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        ' Tab index 0 is the first page and index 1 is the page whose background InitLayoutUI
        ' colours; new data is always entered with the second page showing.
        If ftabMain.SelectedIndex = 0 Then
            ftabMain.SelectedIndex = 1
        ElseIf uiMstEmployee_ConfirmSaveBeforeMove("Data has been changed. " & vbCrLf & "Save data changes ?") = False Then
            ' The cursor must be restored here because this early return skips the reset further
            ' down, which would otherwise leave the wait cursor showing.
            Me.Cursor = Cursors.Arrow
            Return False
        End If

        ' Reached both after the tab switch and after the save check passes.
        uiMstEmployee_NewData()

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNew_Click()
    End Function
    ''' <summary>
    ''' Reloads data through uiMstEmployee_Retrieve with no extra check, then calls the base
    ''' handler.
    ''' </summary>
    Public Overrides Function btnLoad_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        uiMstEmployee_Retrieve()

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLoad_Click()
    End Function
    ''' <summary>
    ''' Validates before saving. If uiMstEmployee_FormError reports an error, the method returns
    ''' True at once, without saving and without calling the base handler.
    ''' </summary>
    Public Overrides Function btnSave_Click() As Boolean
        If uiMstEmployee_FormError() = True Then
            Return True
        End If

        ' The wait cursor is set only after validation passes, so the early return above never
        ' leaves it showing.
        Me.Cursor = Cursors.WaitCursor

        uiMstEmployee_Save()

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnSave_Click()
    End Function
    ''' <summary>
    ''' Print and preview share uiMstEmployee_Print and differ only in its argument: False here,
    ''' True in btnPrintPreview_Click.
    ''' </summary>
    Public Overrides Function btnPrint_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        uiMstEmployee_Print(False)
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrint_Click()
    End Function
    ''' <summary>
    ''' Same as btnPrint_Click except that True is passed and the base preview handler is called.
    ''' </summary>
    Public Overrides Function btnPrintPreview_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        uiMstEmployee_Print(True)
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrintPreview_Click()
    End Function
    ''' <summary>
    ''' Delete runs with no confirmation prompt in this method; any prompt must come from
    ''' uiMstEmployee_Delete or the base handler.
    ''' </summary>
    Public Overrides Function btnDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        uiMstEmployee_Delete()

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnDel_Click()
    End Function
    ''' <summary>
    ''' Adds a detail row. The detail grids block direct row adding, so this button and its routine
    ''' are the way rows are added; InitLayoutUI makes the button visible.
    ''' </summary>
    Public Overrides Function btnRowAdd_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        uiMstEmployee_RowDetilAdd()

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnRowAdd_Click()
    End Function
    ''' <summary>
    ''' Removes a detail row through uiMstEmployee_RowDetilDelete. The grids themselves disallow
    ''' user row deletion, so this button is the route.
    ''' </summary>
    Public Overrides Function btnRowDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        uiMstEmployee_RowDetilDelete()

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnRowDel_Click()
    End Function

    ''' <summary>
    ''' The four navigation handlers (First, Prev, Next, Last) all follow the same cursor-call-base
    ''' pattern and differ only in the routine they call.
    ''' </summary>
    Public Overrides Function btnFirst_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        uiMstEmployee_First()

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function
    ''' <summary>
    ''' Moves to the previous record through uiMstEmployee_Prev, then calls the base handler.
    ''' </summary>
    Public Overrides Function btnPrev_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        uiMstEmployee_Prev()

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrev_Click()
    End Function
    ''' <summary>
    ''' Moves to the next record through uiMstEmployee_Next, then calls the base handler.
    ''' </summary>
    Public Overrides Function btnNext_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        uiMstEmployee_Next()

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNext_Click()
    End Function
    ''' <summary>
    ''' Moves to the last record through uiMstEmployee_Last, then calls the base handler.
    ''' </summary>
    Public Overrides Function btnLast_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        uiMstEmployee_Last()

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLast_Click()
    End Function

    ' Special Format DataGridView
    Private Function FormatDgvMstEmployee(ByRef objDgv As DataGridView) As Boolean
        ' Rebuilds the employee list grid from a fixed set of text columns. Each
        ' CreateDataGridViewColumn call receives a new column object and three strings plus a
        ' number; the e-mail entry is the only one whose first and third strings differ (obj_email
        ' and employee_email).
        Dim ColDef As DataGridViewTextBoxColumn = CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "department_createby", "department_createby", "department_createby", 100)

        ' Clearing first means repeated calls replace the columns instead of appending duplicates.
        objDgv.Columns.Clear()

        With objDgv.Columns
            ' AddRange adds all columns in one call, so their order in this array is their display
            ' order.
            .AddRange(New DataGridViewColumn() _
            {CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_id", "ID", "employee_id", 100) _
            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_name", "Name", "employee_name", 100) _
            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_personalid", "NIK", "employee_personalid", 100) _
            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_entrydate", "Joining Date", "employee_entrydate", 125) _
            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_outdate", "Resignation date", "employee_outdate", 125) _
            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_placeofbirthid", "Place of Birth ID", "employee_placeofbirthid", 200) _
            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_dateofbirth", "Date of birth", "employee_dateofbirth", 200) _
            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_gender", "Gender", "employee_gender", 100) _
            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_religion", "Religion", "employee_religion", 100) _
            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_maritalstatus", "Marital Status", "employee_maritalstatus", 150) _
            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_bloodtype", "Blood type", "employee_bloodtype", 100) _
            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_citizenship", "Citizenship", "employee_citizenship", 100) _
            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_height", "Height", "employee_height", 100) _
            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_weight", "Weight", "employee_weight", 100) _
            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_jamsostek", "No Jamsostek", "employee_jamsostek", 100) _
            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_fingerid", "Finger ID", "employee_fingerid", 100) _
            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_idno", "Identity NUmber", "employee_idno", 100) _
            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_address1", "Address 1", "employee_address1", 100) _
            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_address2", "Address 2", "employee_address2", 100) _
            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_notelp1", "Notelp 1", "employee_notelp1", 100) _
            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_notelp2", "Notelp 2", "employee_notelp2", 100) _
            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_npwp", "Npwp", "employee_npwp", 100) _
            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "division_id", "Division", "division_id", 100) _
            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "department_id", "Department", "department_id", 100) _
            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "unit_id", "Unit", "unit_id", 100) _
            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "grade_id", "Grade", "grade_id", 100) _
            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "race_id", "Race ID", "race_id", 100) _
            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_photo", "Photo", "employee_photo", 100) _
            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "position_id", "Position", "position_id", 100) _
            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_deleted", "Deleted", "employee_deleted", 100) _
            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeetype_id", "Status", "employeetype_id", 100) _
            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeetypedetail_id", "Status Detail", "employeetypedetail_id", 100) _
            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "ptkp_id", "Ptkp", "ptkp_id", 100) _
            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "office_id", "Office", "office_id", 100) _
            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "company_id", "Company", "company_id", 100) _
            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_jamsostekflag", "Jamsostek", "employee_jamsostekflag", 100) _
            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_createdate", "Create date", "employee_createdate", 100) _
            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_modifyby", "Modify by", "employee_modifyby", 100) _
            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_modifydate", "Modify date", "employee_modifydate", 100) _
            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_createby", "Create by", "employee_createby", 100) _
            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "status_posisi", "Status Posisi", "status_posisi", 100) _
            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "obj_email", "E-mail", "employee_email", 100) _
             })
        End With
        ' From here on the list is display-only: centred headers, no user row adding, deleting or
        ' resizing, and selection of whole rows.
        objDgv.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False
        ' With AutoGenerateColumns off, binding a table does not add columns for fields missing
        ' from the list above; those fields stay out of the grid.
        objDgv.AutoGenerateColumns = False
        objDgv.ReadOnly = True
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
    End Function
    ''' <summary>
    ''' Builds the mutation detail grid. Organisation fields use combo-box columns and the effective
    ''' and end dates use calendar columns. Afterwards the key columns are hidden and the
    ''' organisation and audit columns are locked, leaving the SK number, dates, description and
    ''' type editable.
    ''' </summary>
    Private Function FormatDgvMstmutation(ByRef objDgv As DataGridView) As Boolean
        Dim ColDef As DataGridViewTextBoxColumn = CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeemutation_description", "employeemutation_description", "employeemutation_description", 100)

        objDgv.Columns.Clear()

        With objDgv.Columns
            .AddRange(New DataGridViewColumn() _
            {CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeemutation_id", "ID", "employeemutation_id", 100) _
            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_id", "employee_id", "employee_id", 100) _
            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeemutation_sk", "No SK", "employeemutation_sk", 100) _
            , CreateDataGridViewColumn(New DataGridViewComboBoxColumn, "office_id", "Office", "office_id", 100) _
            , CreateDataGridViewColumn(New DataGridViewComboBoxColumn, "division_id", "Division", "division_id", 100) _
            , CreateDataGridViewColumn(New DataGridViewComboBoxColumn, "department_id", "Department", "department_id", 100) _
            , CreateDataGridViewColumn(New DataGridViewComboBoxColumn, "unit_id", "Unit", "unit_id", 100) _
            , CreateDataGridViewColumn(New DataGridViewComboBoxColumn, "grade_id", "Grade", "grade_id", 100) _
            , CreateDataGridViewColumn(New DataGridViewComboBoxColumn, "position_id", "Position", "position_id", 100) _
            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeemutation_date", "Date", "employeemutation_date", 100) _
            , CreateDataGridViewColumn(New DataGridViewCalendarColumn, "employeemutation_effectivedate", "Effective Date", "employeemutation_effectivedate", 100) _
            , CreateDataGridViewColumn(New DataGridViewCalendarColumn, "employeemutation_enddate", "End Date", "employeemutation_enddate", 100) _
            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeemutation_description", "Description", "employeemutation_description", 100) _
            , CreateDataGridViewColumn(New DataGridViewComboBoxColumn, "employeemutation_type", "Type", "employeemutation_type", 100) _
            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeemutation_createby", "Createby", "employeemutation_createby", 100) _
            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeemutation_createdate", "Createdate", "employeemutation_createdate", 100) _
            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeemutation_modifyby", "Modifyby", "employeemutation_modifyby", 100) _
            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeemutation_modifydate", "Modifydate", "employeemutation_modifydate", 100) _
             })
        End With
        ' Rows cannot be added or deleted directly in the grid; the Add Row and Del Row toolbar
        ' buttons handle that.
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        ' The hidden columns still exist and can hold values; they are only not displayed.
        objDgv.Columns.Item("employeemutation_id").Visible = False
        objDgv.Columns.Item("employee_id").Visible = False
        objDgv.Columns.Item("employeemutation_date").Visible = False
        ' The organisation combos can display values but cannot be edited here.
        objDgv.Columns.Item("division_id").ReadOnly = True
        objDgv.Columns.Item("office_id").ReadOnly = True
        objDgv.Columns.Item("department_id").ReadOnly = True
        objDgv.Columns.Item("unit_id").ReadOnly = True
        objDgv.Columns.Item("grade_id").ReadOnly = True
        objDgv.Columns.Item("position_id").ReadOnly = True
        ' The create and modify audit columns are read-only in this grid.
        objDgv.Columns.Item("employeemutation_createby").ReadOnly = True
        objDgv.Columns.Item("employeemutation_createdate").ReadOnly = True
        objDgv.Columns.Item("employeemutation_modifyby").ReadOnly = True
        objDgv.Columns.Item("employeemutation_modifydate").ReadOnly = True
    End Function
    ''' <summary>
    ''' Builds the contract detail grid. Unlike the mutation grid, its own ID column stays visible
    ''' and its status combos remain editable; only employee_id is hidden and the audit columns are
    ''' locked.
    ''' </summary>
    Private Function FormatDgvMstEmployeecontract(ByRef objDgv As DataGridView) As Boolean
        Dim ColDef As DataGridViewTextBoxColumn = CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeecontract_no", "employeecontract_no", "employeecontract_no", 100)

        objDgv.Columns.Clear()

        With objDgv.Columns
            .AddRange(New DataGridViewColumn() _
             {CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeecontract_id", "ID", "employeecontract_id", 100) _
             , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_id", "EMP ID", "employee_id", 100) _
             , CreateDataGridViewColumn(New DataGridViewComboBoxColumn, "employeetype_id", "Status", "employeetype_id", 100) _
             , CreateDataGridViewColumn(New DataGridViewComboBoxColumn, "employeetypedetail_id", "Status Detail", "employeetypedetail_id", 100) _
             , CreateDataGridViewColumn(New DataGridViewCalendarColumn, "employeecontract_startdate", "Start Contract", "employeecontract_startdate", 100) _
             , CreateDataGridViewColumn(New DataGridViewCalendarColumn, "employeecontract_enddate", "End Contract", "employeecontract_enddate", 100) _
             , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeecontract_no", "Contract No", "employeecontract_no", 100) _
             , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeecontract_description", "Description", "employeecontract_description", 100) _
             , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeecontract_createby", "Createby", "employeecontract_createby", 100) _
             , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeecontract_createdate", "Createdate", "employeecontract_createdate", 100) _
             , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeecontract_modifyby", "Modifyby", "employeecontract_modifyby", 100) _
             , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeecontract_modifydate", "Modifydate", "employeecontract_modifydate", 100) _
             })
        End With
        ' As in the mutation grid, row adding and deleting go through the toolbar buttons only.
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.Columns.Item("employee_id").Visible = False
        ' The four audit columns are locked while all other visible columns stay editable.
        objDgv.Columns.Item("employeecontract_createby").ReadOnly = True
        objDgv.Columns.Item("employeecontract_createdate").ReadOnly = True
        objDgv.Columns.Item("employeecontract_modifyby").ReadOnly = True
        objDgv.Columns.Item("employeecontract_modifydate").ReadOnly = True
    End Function
    ''' <summary>
    ''' Sets up the whole form's appearance: toolbar captions, anchoring of both tab controls,
    ''' docking of the panels and list grid, and column layouts for all three grids.
    ''' </summary>
    Private Function InitLayoutUI() As Boolean
        ' Only the captions are set here; what each button does lives in the btn..._Click
        ' overrides above.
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

        'ftabMain
        ftabMain.Anchor = AnchorStyles.Bottom
        ' The anchor is built by adding one side at a time. The styles are distinct bit flags, so
        ' the sum anchors all four sides and the tab control stretches with the form.
        ftabMain.Anchor += AnchorStyles.Top
        ftabMain.Anchor += AnchorStyles.Right
        ftabMain.Anchor += AnchorStyles.Left
        ' The detail tab control gets the same four-sided anchoring, so it resizes together with
        ' the main tab control.
        ftabDataDetil.Anchor = AnchorStyles.Bottom
        ftabDataDetil.Anchor += AnchorStyles.Top
        ftabDataDetil.Anchor += AnchorStyles.Right
        ftabDataDetil.Anchor += AnchorStyles.Left
        ' This line requires ftabMain to have at least two pages. Index 1 is the page btnNew_Click
        ' switches to.
        ftabMain.TabPages(1).BackColor = Color.Gainsboro

        'PnlDfSearch
        PnlDfSearch.Dock = DockStyle.Top
        ' Starting hidden means the first Query click in btnQuery_Click shows the panel and turns
        ' filter mode on.
        PnlDfSearch.Visible = False

        'PnlDfMain
        PnlDfMain.Dock = DockStyle.Fill

        'DgvMstEmployee
        DgvMstEmployee.Dock = DockStyle.Fill
        ' The list grid is docked to fill its container before its columns are built.
        FormatDgvMstEmployee(DgvMstEmployee)

        ' Both detail grids are formatted here, once, so the toolbar routines can bind them
        ' without rebuilding columns.
        FormatDgvMstmutation(DgvMstmutation)
        FormatDgvMstEmployeecontract(DgvMstEmployeecontract)
        ' The row buttons and their separator are shown explicitly, enabling the Add Row and Del
        ' Row paths used by the detail grids.
        tbtnRowAdd.Visible = True
        tbtnRowDel.Visible = True
        ToolStripSeparator4.Visible = True

    End Function
#End Region
#Region " DECLARATION "
    Private bolConfirmSaveBeforeMove As Boolean = True ' Confirm when data has been changed and move before save
    ''' <summary>
    ''' Starts False; no code in this class changes or reads it.
    ''' </summary>
    Private bolCancelNewDialog As Boolean = False
    ''' <summary>
    ''' One ErrorProvider is created with the form and shared by every use of objFormError within
    ''' the class.
    ''' </summary>
    Dim objFormError As ErrorProvider = New ErrorProvider()

    ''' <summary>
    ''' Both tables come from the same clsDataset factory, so they have the employee table's schema.
    ''' </summary>
    Dim tbl_MstEmployee As DataTable = clsDataset.CreateTblMstEmployee
    Dim tbl_MstEmployee_Temp As DataTable = clsDataset.CreateTblMstEmployee

    ''' <summary>
    ''' Both mutation tables come from CreateTblMstEmployeemutation and so have matching columns.
    ''' The contract table on the next line uses its own factory.
    ''' </summary>
    Dim tbl_MstEmployeemutation As DataTable = clsDataset.CreateTblMstEmployeemutation
    Dim tbl_MstEmployeecontract As DataTable = clsDataset.CreateTblMstEmployeecontract
    Dim tbl_Mstmutation As DataTable = clsDataset.CreateTblMstEmployeemutation
    ''' <summary>
    ''' The tables created with New DataTable start with no columns or rows until something fills
    ''' them.
    ''' </summary>
    Dim tbl_MstEmployee_race As New DataTable
    Dim tbl_MstEmployee_company As New DataTable
    Dim tbl_Mstdirectorat As New DataTable
    Dim tbl_Mstlocation As New DataTable
    Dim tbl_MstEmployee_office As New DataTable
    Dim tbl_Mst_gradecode As New DataTable
    Dim tbl_dir As New DataTable

    ''' <summary>
    ''' Several lookups come in pairs (office, division, department, unit), with a separate _search
    ''' table alongside each main one.
    ''' </summary>
    Dim tbl_MstEmployee_office_search As New DataTable
    Dim tbl_MstEmployee_division As New DataTable
    Dim tbl_MstEmployee_division_search As New DataTable
    Dim tbl_MstEmployee_department As New DataTable
    Dim tbl_MstEmployee_department_search As New DataTable
    Dim tbl_MstEmployee_unit As New DataTable
    Dim tbl_MstEmployee_unit_search As New DataTable
    Dim tbl_MstEmployee_ptkp As New DataTable
    Dim tbl_MstEmployee_employeetype As New DataTable
    Dim tbl_MstEmployee_employeetypedetail As New DataTable
    Dim tbl_MstEmployee_grade As New DataTable
    Dim tbl_MstEmployee_position As New DataTable
    Dim tbl_MstEmployee_education As New DataTable
    Dim tbl_MstEmployee_family As New DataTable
    Dim tbl_MstEmployee_gender As New DataTable
    Dim tbl_MstEmployee_relation As New DataTable
    Dim tbl_MstEmployee_contract As New DataTable
    Dim tbl_MstEmployee_mutation As New DataTable

    Dim tbl_MstEmployeefamily_education As New DataTable
    Dim tbl_MstEmployeefamily_status As New DataTable
    Dim tbl_mutation As New DataTable
    Dim tbl_MstGrade_directorat As New DataTable
    Dim tbl_MstGrade_division As New DataTable
    Dim tbl_MstGrade_department As New DataTable
    Dim tbl_MstGrade_unit As New DataTable
    Dim tbl_MstSubUnit As New DataTable

    Dim tbl_employeetype As New DataTable
    Dim tbl_directorat As New DataTable
    Dim tbl_employeetypedetail As New DataTable
    Dim tbl_office As New DataTable
    Dim tbl_division As New DataTable
    Dim tbl_department As New DataTable
    Dim tbl_unit As New DataTable
    Dim tbl_subunit As New DataTable
    Dim tbl_grade As New DataTable
    Dim tbl_gradecode As New DataTable
    Dim tbl_position As New DataTable
    Dim tbl_location As New DataTable
    ''' <summary>
    ''' The service object is created once per form instance and kept for the form's lifetime.
    ''' </summary>
    Dim wsDataset As New wsHRMS.wsMUTASI
    ''' <summary>
    ''' WithEvents lets methods in this class handle the loading form's events through Handles
    ''' clauses.
    ''' </summary>
    Public WithEvents fLoadingIndicator As frmLoading = New frmLoading()
    Dim worker As Boolean = True
    Dim finish As Boolean = False
    Dim ext As String = ""
    Dim nmfl As String = ""
    Dim nmfoto As String = ""
    ''' <summary>
    ''' The program and session identifiers start empty.
    ''' </summary>
    Dim _PROGID As String = ""
    Dim _SESSIONID As String = ""
    Dim _company As String = "Northwind Foods"
    Dim _CHANNEL As String = "BR"
    ''' <summary>
    ''' Both company flags start False.
    ''' </summary>
    Dim _company_CANBE_CHANGED As Boolean = False
    Dim _company_CANBE_BROWSED As Boolean = False
#End Region
End Class
