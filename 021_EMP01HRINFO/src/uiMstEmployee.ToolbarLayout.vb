' Builds and drives an employee master-data form. The constructor fills every shared field before
' `InitializeComponent` runs: typed tables from the `clsDataset` factories, empty untyped lookup
' tables, the web-service client, the loading form and fixed defaults. Each toolbar override shows
' a wait cursor, calls the matching `uiMstEmployee_*` routine and then returns the `uiBase`
' implementation's result; New and Save may stop before reaching the base call. The grid-format
' functions clear a `DataGridView` and rebuild a fixed set of columns: one for the employee list,
' and one each for the education and training detail grids.
Imports System.Data
Imports System.Data.SqlClient
Imports Microsoft.Reporting.WinForms
Imports System.Drawing.Printing

Partial Public Class uiMstEmployee
    Inherits uiBase

    ''' <summary>
    ''' Declared `WithEvents` so this class can handle the loading form's events. The constructor
    ''' creates it, so it is never Nothing once the form exists.
    ''' </summary>
    Public WithEvents fLoadingIndicator As EMP01HRINFO.frmLoading

    ''' <summary>
    ''' Every field is assigned before `InitializeComponent`, so code that runs during designer
    ''' initialization and reads these fields finds objects in place rather than Nothing.
    ''' </summary>
    Sub New()
        bolConfirmSaveBeforeMove = True
        bolCancelNewDialog = False
        objFormError = New System.Windows.Forms.ErrorProvider()
        ' The employee table and each detail table get their schema from a `clsDataset` factory
        ' method. `tbl_MstEmployee_Temp` comes from a second call to the same factory, so it has
        ' the employee table's layout and is held in its own field.
        tbl_MstEmployee = clsDataset.CreateTblMstEmployee()
        tbl_MstEmployee_Temp = clsDataset.CreateTblMstEmployee()
        tbl_MstEmployeeeducation = clsDataset.CreateTblMstEmployeeeducation()
        tbl_MstEmployeetrainingexp = clsDataset.CreateTblMstEmployeetrainingexp()
        tbl_MstEmployeefamily = clsDataset.CreateTblMstEmployeefamily()
        tbl_MstEmployeeworkexp = clsDataset.CreateTblMstEmployeeworkexp()
        tbl_MstEmployeerelation = clsDataset.CreateTblMstEmployeerelation()
        tbl_MstEmployeecontract = clsDataset.CreateTblMstEmployeecontract()
        tbl_MstEmployeemutation = clsDataset.CreateTblMstEmployeemutation()
        tbl_MstEmployeerekening = clsDataset.CreateTblMstEmployeerekening()
        ' The lookup tables start as plain `DataTable`s with no columns, so their columns come
        ' from whatever later fills them. The `_search` variants are held in separate fields from
        ' their non-search counterparts, so each pair can carry different rows.
        tbl_MstEmployee_race = New System.Data.DataTable()
        tbl_MstEmployee_company = New System.Data.DataTable()
        tbl_MstEmployee_office = New System.Data.DataTable()
        tbl_MstEmployee_office_search = New System.Data.DataTable()
        tbl_MstEmployee_division = New System.Data.DataTable()
        tbl_MstEmployee_division_search = New System.Data.DataTable()
        tbl_MstEmployee_department = New System.Data.DataTable()
        tbl_MstEmployee_department_search = New System.Data.DataTable()
        tbl_MstEmployee_unit = New System.Data.DataTable()
        tbl_MstEmployee_unit_search = New System.Data.DataTable()
        tbl_MstEmployee_ptkp = New System.Data.DataTable()
        tbl_MstEmployee_employeetype = New System.Data.DataTable()
        tbl_MstEmployee_employeetypedetail = New System.Data.DataTable()
        tbl_MstEmployee_grade = New System.Data.DataTable()
        tbl_MstEmployee_position = New System.Data.DataTable()
        tbl_MstEmployee_education = New System.Data.DataTable()
        tbl_MstEmployee_family = New System.Data.DataTable()
        tbl_MstEmployee_gender = New System.Data.DataTable()
        tbl_MstEmployee_relation = New System.Data.DataTable()
        tbl_MstEmployee_contract = New System.Data.DataTable()
        tbl_MstEmployee_mutation = New System.Data.DataTable()
        tbl_employeetype = New System.Data.DataTable()
        tbl_employeetypedetail = New System.Data.DataTable()
        tbl_office = New System.Data.DataTable()
        tbl_division = New System.Data.DataTable()
        tbl_department = New System.Data.DataTable()
        tbl_unit = New System.Data.DataTable()
        tbl_grade = New System.Data.DataTable()
        tbl_position = New System.Data.DataTable()
        ' One web-service client is created per form instance and kept for the form's lifetime.
        wsDataset = New wsHRMS.wsHRMS02()
        fLoadingIndicator = New frmLoading()
        worker = True
        finish = False
        ' Program and session identifiers start empty, and the company and channel get fixed
        ' defaults. Both company flags start False.
        _PROGID = ""
        _SESSIONID = ""
        _company = "Contoso"
        _CHANNEL = "BR"
        _company_CANBE_CHANGED = False
        _company_CANBE_BROWSED = False

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Each click flips the search panel's visibility, then sets `FILTER_QUERY_MODE` and the
    ''' toolbar button's check state to match. For example, if the panel is hidden, one click shows
    ''' it, sets the mode True and checks the button; a second click reverses all three.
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

        ' The base handler runs after the mode flag is updated, so it sees the new filter state.
        Return MyBase.btnQuery_Click()
    End Function

    ''' <summary>
    ''' The save prompt depends on which tab is selected. On tab 0 the form switches to tab 1 with
    ''' no prompt. On any other tab the user is asked whether to save first, and cancelling that
    ''' prompt leaves the form unchanged.
    ''' </summary>
    Public Overrides Function btnNew_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Dim strTextSave As String
        Dim cancelsave As Boolean
        Dim cancelsave_tab As Boolean

        ' Despite its name, this flag only records whether tab 0 is the selected tab.
        cancelsave_tab = (Me.ftabMain.SelectedIndex = 0)
        If cancelsave_tab Then
            Me.ftabMain.SelectedIndex = 1
        Else
            strTextSave = "Data has been changed. " & _
                                ControlChars.NewLine & _
                                "Save data changes ?"
            ' `uiMstEmployee_ConfirmSaveBeforeMove` returning False is treated as a cancel.
            cancelsave = Not uiMstEmployee_ConfirmSaveBeforeMove(strTextSave)
            If cancelsave Then
                Me.Cursor = Cursors.Arrow
                ' `Exit Function` returns the Boolean default, False. It skips both
                ' `uiMstEmployee_NewData` and the base handler, so nothing about the current
                ' record changes.
                Exit Function
            End If
        End If

        ' A new record is prepared only after the tab switch or a confirmed prompt. The base
        ' handler then runs with the arrow cursor already restored.
        uiMstEmployee_NewData()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNew_Click()
    End Function

    ''' <summary>
    ''' Reloads data through `uiMstEmployee_Retrieve` under a wait cursor, then defers to the base
    ''' handler.
    ''' </summary>
    Public Overrides Function btnLoad_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstEmployee_Retrieve()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLoad_Click()
    End Function
    ''' <summary>
    ''' Validation runs first. If `uiMstEmployee_FormError` reports errors, the function returns
    ''' True without saving, without changing the cursor and without calling the base handler.
    ''' Otherwise it saves and returns whatever the base handler returns.
    ''' </summary>
    Public Overrides Function btnSave_Click() As Boolean
        If uiMstEmployee_FormError() = True Then
            Return True
        End If

        Me.Cursor = Cursors.WaitCursor
        uiMstEmployee_Save()
        Me.Cursor = Cursors.Arrow

        Return MyBase.btnSave_Click()
    End Function

    ''' <summary>
    ''' Printing always passes True to `uiMstEmployee_Print`; the toolbar offers no way to pass
    ''' False.
    ''' </summary>
    Public Overrides Function btnPrint_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstEmployee_Print(True)
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrint_Click()
    End Function

    ''' <summary>
    ''' Deletes through `uiMstEmployee_Delete` under a wait cursor, then always calls the base
    ''' handler. Whatever `uiMstEmployee_Delete` does or asks, it has no effect on whether the base
    ''' runs.
    ''' </summary>
    Public Overrides Function btnDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstEmployee_Delete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnDel_Click()
    End Function

    ''' <summary>
    ''' The row buttons act on detail rows through `uiMstEmployee_RowDetilAdd` and
    ''' `uiMstEmployee_RowDetilDelete`, not on the employee record itself.
    ''' </summary>
    Public Overrides Function btnRowAdd_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstEmployee_RowDetilAdd()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnRowAdd_Click()
    End Function

    Public Overrides Function btnRowDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstEmployee_RowDetilDelete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnRowDel_Click()
    End Function

    ''' <summary>
    ''' The four navigation buttons follow one pattern: wait cursor, the matching
    ''' `uiMstEmployee_First`, `_Prev`, `_Next` or `_Last` routine, arrow cursor, then the base
    ''' handler. Unlike New, none of them asks about saving changes here.
    ''' </summary>
    Public Overrides Function btnFirst_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstEmployee_First()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnPrev_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstEmployee_Prev()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrev_Click()
    End Function

    Public Overrides Function btnNext_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstEmployee_Next()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNext_Click()
    End Function

    Public Overrides Function btnLast_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstEmployee_Last()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLast_Click()
    End Function

    ''' <summary>
    ''' Sets up the employee list grid. Columns are created by hand and automatic generation is
    ''' turned off, so the grid shows only the fields listed, in array order, whatever columns the
    ''' bound table holds.
    ''' </summary>
    Private Function FormatDgvMstEmployee(ByRef objDgv As DataGridView) As Boolean
        'this is just to hold Intellisense.
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                "department_createby", "department_createby", _
                                "department_createby", 100)
        ' Clearing first means a repeated call rebuilds the same column set instead of appending a
        ' second copy after the first.
        objDgv.Columns.Clear()
        With objDgv.Columns
            ' `AddRange` keeps array order, so the order of the `CreateDataGridViewColumn` calls
            ' below is the left-to-right order on screen. Each call passes a new column object,
            ' three strings and a width.
            .AddRange(New DataGridViewColumn() { _
                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "employee_id", "ID", _
                                             "employee_id", 100), _
                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "employee_name", "Name", _
                                             "employee_name", 100), _
                      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "employee_personalid", "NIK", _
                                             "employee_personalid", 100), _
                      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "employee_entrydate", "Entry Date", _
                                             "employee_entrydate", 125), _
                      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "employee_outdate", "Out date", _
                                             "employee_outdate", 125), _
                      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "employeeexit_reason", "Exit Reason", _
                                             "employeeexit_reason", 125), _
                      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "employee_placeofbirthid", "Place of Birth ID", _
                                             "employee_placeofbirthid", 200), _
                      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "employee_dateofbirth", "Date of birth", _
                                             "employee_dateofbirth", 200), _
                      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "employee_gender", "Gender", _
                                             "employee_gender", 100), _
                      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "employee_religion", "Religion", _
                                             "employee_religion", 100), _
                      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "employee_maritalstatus", "Marital Status", _
                                             "employee_maritalstatus", 150), _
                      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "employee_bloodtype", "Blood type", _
                                             "employee_bloodtype", 100), _
                      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "employee_citizenship", "Citizenship", _
                                             "employee_citizenship", 100), _
                      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "employee_height", "Height", _
                                             "employee_height", 100), _
                      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "employee_weight", "Weight", _
                                             "employee_weight", 100), _
                      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "employee_jamsostek", "No Jamsostek", _
                                             "employee_jamsostek", 100), _
                      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "employee_fingerid", "Finger ID", _
                                             "employee_fingerid", 100), _
                      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "employee_idno", "Identity NUmber", _
                                             "employee_idno", 100), _
                      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "employee_address1", "Address 1", _
                                             "employee_address1", 100), _
                      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "employee_address2", "Address 2", _
                                             "employee_address2", 100), _
                      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "employee_notelp1", "Notelp 1", _
                                             "employee_notelp1", 100), _
                      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "employee_notelp2", "Notelp 2", _
                                             "employee_notelp2", 100), _
                      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "employee_npwp", "Npwp", _
                                             "employee_npwp", 100), _
                      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "division_id", "Division", _
                                             "division_id", 100), _
                       CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "department_id", "Department", _
                                             "department_id", 100), _
                       CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "unit_id", "Unit", _
                                             "unit_id", 100), _
                       CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "grade_id", "Grade", _
                                             "grade_id", 100), _
                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "race_id", "Race ID", _
                                             "race_id", 100), _
                      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "employee_photo", "Photo", _
                                             "employee_photo", 100), _
                      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "position_id", "Position", _
                                             "position_id", 100), _
                       CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "employee_deleted", "Deleted", _
                                             "employee_deleted", 100), _
                         CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "employeetype_id", "Status", _
                                             "employeetype_id", 100), _
                          CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "employeetypedetail_id", "Status Detail", _
                                             "employeetypedetail_id", 100), _
                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "ptkp_id", "Ptkp", _
                                             "ptkp_id", 100), _
                         CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "office_id", "Office", _
                                             "office_id", 100), _
                          CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "company_id", "Company", _
                                             "company_id", 100), _
                       CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "employee_jamsostekflag", "Jamsostek", _
                                             "employee_jamsostekflag", 100), _
                       CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "employee_createdate", "Create date", _
                                             "employee_createdate", 100), _
                       CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "employee_modifyby", "Modify by", _
                                             "employee_modifyby", 100), _
                       CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "employee_modifydate", "Modify date", _
                                             "employee_modifydate", 100), _
                       CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "employee_createby", "Create by", _
                                             "employee_createby", 100) _
                    })
        End With

        ' The list is display-only: users cannot add, delete or resize rows, and cannot edit
        ' cells. Clicking any cell selects the whole row.
        objDgv.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False
        ' With automatic generation off, binding a table that has more columns than listed above
        ' adds none of the extras to the grid.
        objDgv.AutoGenerateColumns = False
        objDgv.ReadOnly = True
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
    End Function

    ''' <summary>
    ''' Sets up the education detail grid. The level column is a combo-box column, but this method
    ''' gives it no items or data source.
    ''' </summary>
    Private Function FormatDgvMstEmployeeeducation(ByRef objDgv As DataGridView) As Boolean
        'this is just to hold Intellisense.
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                "employeeeducation_city", "employeeeducation_city", _
                                "employeeeducation_city", 100)
        ' Clearing first means a repeated call rebuilds the same column set instead of appending a
        ' second copy.
        objDgv.Columns.Clear()
        With objDgv.Columns
            .AddRange(New DataGridViewColumn() { _
                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "employee_id", "Employee ID", _
                                             "employee_id", 100), _
                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "employeeeducation_id", "ID", _
                                             "employeeeducation_id", 50), _
                      CreateDataGridViewColumn(New DataGridViewComboBoxColumn, _
                                             "employeeeducation_level", "Level", _
                                             "employeeeducation_level", 100), _
                      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "employeeeducation_name", "Scholl/College Name", _
                                             "employeeeducation_name", 200), _
                       CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "employeeeducation_startyear", "employeeeducation_startyear", _
                                             "employeeeducation_startyear", 100), _
                       CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "employeeeducation_endyear", "Graduated", _
                                             "employeeeducation_endyear", 100), _
                       CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "employeeeducation_city", "City", _
                                             "employeeeducation_city", 100) _
                    })

        End With

        ' Only header alignment, the row add/delete switches and read-only are set here. Selection
        ' mode, row resizing and automatic column generation keep whatever values the grid already
        ' has.
        objDgv.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        ' The whole grid is read-only, so even the combo-box level column cannot be edited from
        ' the grid.
        objDgv.ReadOnly = True

        ' The column stays in the grid so each row keeps its employee id, but it is hidden. The
        ' lookup goes by column name, so if the name given to `CreateDataGridViewColumn` changes,
        ' `Columns("employee_id")` returns Nothing and this line throws.
        objDgv.Columns("employee_id").Visible = False

        ' Start year is bound but hidden, so only the end year shows, under the "Graduated"
        ' caption.
        objDgv.Columns("employeeeducation_startyear").Visible = False


    End Function

    ''' <summary>
    ''' Sets up the training-experience detail grid. The start and end periods use
    ''' `DataGridViewCalendarColumn` rather than text columns, and the vendor and place fields
    ''' appear as "Company" and "Venue".
    ''' </summary>
    Private Function FormatDgvMstEmployeetrainingexp(ByRef objDgv As DataGridView) As Boolean
        'this is just to hold Intellisense.
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                "employeetrainingexp_place", "employeetrainingexp_place", _
                                "employeetrainingexp_place", 100)
        ' Clearing first means a repeated call rebuilds the same column set instead of appending a
        ' second copy.
        objDgv.Columns.Clear()
        With objDgv.Columns
            .AddRange(New DataGridViewColumn() { _
                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "employee_id", "Employee ID", _
                                             "employee_id", 100), _
                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "employeetrainingexp_id", "ID", _
                                             "employeetrainingexp_id", 50), _
                      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "employeetrainingexp_name", "Training Name", _
                                             "employeetrainingexp_name", 100), _
                      CreateDataGridViewColumn(New DataGridViewCalendarColumn, _
                                             "employeetrainingexp_startperiod", "Start Period", _
                                             "employeetrainingexp_startperiod", 100), _
                       CreateDataGridViewColumn(New DataGridViewCalendarColumn, _
                                             "employeetrainingexp_endperiod", "End Period", _
                                             "employeetrainingexp_endperiod", 100), _
                       CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "employeetrainingexp_vendor", "Company", _
                                             "employeetrainingexp_vendor", 100), _
                       CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "employeetrainingexp_place", "Venue", _
                                             "employeetrainingexp_place", 100) _
                    })

        End With

        ' As in the education grid, only header alignment, the add/delete switches and read-only
        ' are set here. The other grid behaviour stays as it was before the call.
        objDgv.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.ReadOnly = True

        ' The employee id is kept per row but hidden, and it is looked up by name. If the column
        ' name changes, this line throws a null reference.
        objDgv.Columns("employee_id").Visible = False

    End Function
End Class
