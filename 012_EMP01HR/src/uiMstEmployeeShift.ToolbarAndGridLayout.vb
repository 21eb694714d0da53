' Handles the toolbar commands of the employee shift form and builds the column layouts of its two
' grids. Most toolbar overrides show a wait cursor, run the matching uiMstEmployeeShift_ routine
' defined elsewhere in the class, restore the arrow cursor and then return what the base class
' handler returns, so the form's own work runs before the base behaviour. New and Save can stop
' before reaching the base handler. The query button instead toggles the search panel and keeps
' FILTER_QUERY_MODE and the button's check state matched to it. The two Format routines clear a
' grid and rebuild its columns: a read-only, full-row-select employee list, and a shift list of
' year and month rows with grey, read-only audit columns.
Imports VB = Microsoft.VisualBasic

Partial Public Class uiMstEmployeeShift
    Inherits uiBase

    ''' <summary>
    ''' Toggles the search panel rather than running a query directly, and records the mode in
    ''' FILTER_QUERY_MODE for the rest of the form to read.
    ''' </summary>
    Public Overrides Function btnQuery_Click() As Boolean
        ' Visibility is flipped first and then read back, so the first click shows the panel,
        ' turns filter mode on and checks the button, and the next click reverses all three.
        PnlDfSearch.Visible = Not PnlDfSearch.Visible
        If PnlDfSearch.Visible = True Then
            FILTER_QUERY_MODE = True
            tbtnQuery.CheckState = CheckState.Checked
        Else
            FILTER_QUERY_MODE = False
            tbtnQuery.CheckState = CheckState.Unchecked
        End If
        ' The base handler runs only after the panel, flag and button state have been updated.
        Return MyBase.btnQuery_Click()
    End Function

    ''' <summary>
    ''' Starting a new record from tab index 0 just switches to tab 1. From any other tab the user
    ''' is first asked whether pending changes should be saved.
    ''' </summary>
    Public Overrides Function btnNew_Click() As Boolean

        Me.Cursor = Cursors.WaitCursor
        If ftabMain.SelectedIndex = 0 Then
            ftabMain.SelectedIndex = 1
        Else
            Dim strMsg As String
            Dim fConfirmSave As Boolean

            strMsg = "Data has been changed. " & vbCrLf & "Save data changes ?"
            ' A False answer from the confirmation routine means the new record is abandoned.
            fConfirmSave = uiMstEmployeeShift_ConfirmSaveBeforeMove(strMsg)
            If fConfirmSave = False Then
                ' The cursor is restored before leaving. Otherwise the early exit would leave it
                ' in the wait state.
                Me.Cursor = Cursors.Arrow 'Make Cursor Normal
                ' Exit Function leaves the return value at its default of False, and neither
                ' uiMstEmployeeShift_NewData nor the base handler runs.
                Exit Function
            End If
        End If

        ' Both paths that reach here, the tab switch or a confirmed prompt, start the new record
        ' the same way.
        uiMstEmployeeShift_NewData()
        Me.Cursor = Cursors.Arrow 'Make Cursor Normal
        Return MyBase.btnNew_Click()

    End Function

    Public Overrides Function btnLoad_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstEmployeeShift_Retrieve()
        Me.Cursor = Cursors.Arrow 'Make Cursor Normal
        Return MyBase.btnLoad_Click()
    End Function

    Public Overrides Function btnSave_Click() As Boolean
        ' Validation comes before the cursor change. When uiMstEmployeeShift_FormError reports
        ' True, the handler returns True at once, with no save and no base call.
        If uiMstEmployeeShift_FormError() = True Then Return True
        Me.Cursor = Cursors.WaitCursor
        uiMstEmployeeShift_Save()
        Me.Cursor = Cursors.Arrow 'Make Cursor Normal
        Return MyBase.btnSave_Click()
    End Function

    Public Overrides Function btnPrint_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        ' The print routine gets a fixed True argument on every toolbar print.
        uiMstEmployeeShift_Print(True)
        Me.Cursor = Cursors.Arrow 'Make Cursor Normal
        Return MyBase.btnPrint_Click()
    End Function

    Public Overrides Function btnDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstEmployeeShift_Delete()
        Me.Cursor = Cursors.Arrow 'Make Cursor Normal
        Return MyBase.btnDel_Click()
    End Function

    Public Overrides Function btnRowAdd_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstEmployeeShift_RowDetilAdd()
        Me.Cursor = Cursors.Arrow 'Make Cursor Normal
        ' Unlike the other handlers, this one returns the result of the base first-record handler
        ' rather than a row-specific base handler.
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnRowDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstEmployeeShift_RowDetilDelete()
        Me.Cursor = Cursors.Arrow 'Make Cursor Normal
        ' As with row add, the return value comes from the base first-record handler.
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnFirst_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstEmployeeShift_First()
        Me.Cursor = Cursors.Arrow 'Make Cursor Normal
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnPrev_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstEmployeeShift_Prev()
        Me.Cursor = Cursors.Arrow 'Make Cursor Normal
        Return MyBase.btnPrev_Click()
    End Function

    Public Overrides Function btnNext_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstEmployeeShift_Next()
        Me.Cursor = Cursors.Arrow 'Make Cursor Normal
        Return MyBase.btnNext_Click()
    End Function

    Public Overrides Function btnLast_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstEmployeeShift_Last()
        Me.Cursor = Cursors.Arrow 'Make Cursor Normal
        Return MyBase.btnLast_Click()
    End Function

    ''' <summary>
    ''' Rebuilds the employee grid as a read-only list whose columns are tied to employee table
    ''' field names. Each entry passes the field name as both the first and the last string, with a
    ''' display caption between them and a number ending the call.
    ''' </summary>
    Private Function FormatDgvMstEmployee(ByRef objDgv As DataGridView) As Boolean

        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_createby", "employee_createby", "employee_createby", 100)
        ' Clearing first means that calling this routine again replaces the column set instead of
        ' adding a second copy of every column.
        objDgv.Columns.Clear()
        With objDgv.Columns
            .AddRange(New DataGridViewColumn() {CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_id", "ID", "employee_id", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_name", "Name", "employee_name", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_personalid", "NIK", "employee_personalid", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_entrydate", "Entry Date", "employee_entrydate", 125), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_outdate", "Out date", "employee_outdate", 125), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_placeofbirthid", "Place of Birth ID", "employee_placeofbirthid", 200), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_dateofbirth", "Date of birth", "employee_dateofbirth", 200), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_gender", "Gender", "employee_gender", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_religion", "Religion", "employee_religion", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_maritalstatus", "Marital Status", "employee_maritalstatus", 150), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_bloodtype", "Blood type", "employee_bloodtype", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_citizenship", "Citizenship", "employee_citizenship", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_height", "Height", "employee_height", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_weight", "Weight", "employee_weight", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_jamsostek", "No Jamsostek", "employee_jamsostek", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_address1", "Address 1", "employee_address1", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_address2", "Address 2", "employee_address2", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_notelp1", "Notelp 1", "employee_notelp1", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_notelp2", "Notelp 2", "employee_notelp2", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_npwp", "Npwp", "employee_npwp", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "division_id", "Division", "division_id", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "department_id", "Department", "department_id", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "unit_id", "Unit", "unit_id", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "grade_id", "Grade", "grade_id", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "race_id", "Race ID", "race_id", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_photo", "Photo", "employee_photo", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "position_id", "Position", "position_id", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_deleted", "Deleted", "employee_deleted", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeetype_id", "Status", "employeetype_id", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeetypedetail_id", "Status Detail", "employeetypedetail_id", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "ptkp_id", "Ptkp", "ptkp_id", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "office_id", "Office", "office_id", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "company_id", "Company", "company_id", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_jamsostekflag", "Jamsostek", "employee_jamsostekflag", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_createdate", "Create date", "employee_createdate", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_modifyby", "Modify by", "employee_modifyby", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_modifydate", "Modify date", "employee_modifydate", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_createby", "Create by", "employee_createby", 100)})
        End With

        ' Together these settings make the grid display-only: no blank new row, no row deletion or
        ' resizing, and no cell editing.
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False
        ' With auto-generation off, binding a data source fills only the columns defined above.
        ' Extra source fields are not appended as new columns.
        objDgv.AutoGenerateColumns = False
        objDgv.ReadOnly = True
        ' Clicking any cell selects the whole row, so the current employee is read from a row
        ' rather than a single cell.
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
    End Function

    ''' <summary>
    ''' Rebuilds the shift grid. Year and month stay editable, while the create and modify audit
    ''' columns are locked and shaded.
    ''' </summary>
    Private Function FormatDgvMstEmployeeShift(ByRef objDgv As DataGridView) As Boolean

        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeshift_createby", "employee_createby", "employee_createby", 100)
        objDgv.Columns.Clear()
        With objDgv.Columns
            .AddRange(New DataGridViewColumn() {CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeshift_year", "Year", "employeeshift_year", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeshift_month", "Month", "employeeshift_month", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeshift_createdate", "Create date", "employeeshift_createdate", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeshift_createby", "Create by", "employeeshift_createby", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeshift_modifydate", "Modify date", "employeeshift_modifydate", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeshift_modifyby", "Modify by", "employeeshift_modifyby", 100)})

        End With

        ' These lookups use the names given in AddRange. If a name there is changed without
        ' changing it here, the lookup returns Nothing and the property assignment throws.
        objDgv.Columns("employeeshift_createdate").ReadOnly = True
        objDgv.Columns("employeeshift_createby").ReadOnly = True
        objDgv.Columns("employeeshift_modifydate").ReadOnly = True
        objDgv.Columns("employeeshift_modifyby").ReadOnly = True

        ' The Gainsboro background visually marks the four audit columns as not editable, matching
        ' their ReadOnly setting above.
        objDgv.Columns("employeeshift_createdate").DefaultCellStyle.BackColor = Color.Gainsboro
        objDgv.Columns("employeeshift_createby").DefaultCellStyle.BackColor = Color.Gainsboro
        objDgv.Columns("employeeshift_modifydate").DefaultCellStyle.BackColor = Color.Gainsboro
        objDgv.Columns("employeeshift_modifyby").DefaultCellStyle.BackColor = Color.Gainsboro
        ' Centring applies to every cell in the grid, not only the audit columns.
        objDgv.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' The grid shows no blank new-row line and ignores the Delete key for rows, although cells
        ' in the year and month columns can still be edited.
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False


    End Function

End Class
