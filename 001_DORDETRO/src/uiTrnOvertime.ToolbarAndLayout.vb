' Connects the overtime form's toolbar buttons to its own uiTrnOvertime_ routines and sets up the
' form's starting layout. Most button overrides show a wait cursor, run the matching routine,
' restore the arrow cursor and then return the result of the base class handler, so the base logic
' runs after the form's own work. The New and Load buttons can leave early without calling the
' base handler. InitLayoutUI sets the toolbar captions and which buttons are enabled, docks the
' panels, and builds both grids' columns through the two FormatDgv functions. BindingStop removes
' the data bindings from the employee detail controls.
Option Explicit On
Imports System.Data.SqlClient
Partial Public Class uiTrnOvertime
    Inherits uiBase

#Region "Layout"

#Region "   Private Function"

    ''' <summary>
    ''' Toggles the search panel, then sets FILTER_QUERY_MODE and the button's check state to match
    ''' its new visibility before the base handler runs. For example, a hidden panel becomes
    ''' visible, the mode becomes True and the button shows Checked.
    ''' </summary>
    Public Overrides Function btnQuery_Click() As Boolean
        PnlDfSearch.Visible = Not PnlDfSearch.Visible
        If (PnlDfSearch.Visible) Then
            FILTER_QUERY_MODE = True
            Me.tbtnQuery.CheckState = CheckState.Checked
        Else
            FILTER_QUERY_MODE = False
            Me.tbtnQuery.CheckState = CheckState.Unchecked
        End If
        Return MyBase.btnQuery_Click()
    End Function

    Public Overrides Function btnNew_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        ' On the first tab, New only switches to tab 1 and asks nothing. On any other tab the user
        ' is first offered a chance to save changes, and a False answer from that routine cancels
        ' the New action.
        If ftabMain.SelectedIndex = 0 Then
            ftabMain.SelectedIndex = 1
        Else
            If Not uiTrnOvertime_ConfirmSaveBeforeMove( _
                "Data has been changed. " & vbCrLf & "Save data changes ?") Then
                Me.Cursor = Cursors.Arrow
                ' Exit Function here returns the Boolean default False and skips
                ' MyBase.btnNew_Click, so the base New logic does not run when the user cancels.
                Exit Function
            End If
        End If
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNew_Click()

    End Function

    Public Overrides Function btnLoad_Click() As Boolean
        ' When the form-error check reports True, nothing is retrieved. Return Nothing in a
        ' Boolean function yields False, and the base load handler is skipped.
        If uiTrnOvertime_FormError() Then
            Return Nothing
        End If
        Me.Cursor = Cursors.WaitCursor
        Call uiTrnOvertime_Retrieve()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLoad_Click()
    End Function

    Public Overrides Function btnSave_Click() As Boolean

        Me.Cursor = Cursors.WaitCursor
        Call uiTrnOvertime_Save()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnSave_Click()
    End Function

    Public Overrides Function btnPrint_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiTrnOvertime_Print()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrint_Click()
    End Function


    Public Overrides Function btnDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiTrnOvertime_Delete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnDel_Click()
    End Function

    ''' <summary>
    ''' Add Row and Del Row use the same pattern as the other buttons: the form's detail-row routine
    ''' runs first, then the base handler.
    ''' </summary>
    Public Overrides Function btnRowAdd_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiTrnOvertime_RowDetilAdd()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnRowAdd_Click()
    End Function

    Public Overrides Function btnRowDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiTrnOvertime_RowDetilDelete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnRowDel_Click()
    End Function

    ''' <summary>
    ''' Each navigation button moves through its own routine before the base handler runs. The four
    ''' handlers differ only in which routine they call.
    ''' </summary>
    Public Overrides Function btnFirst_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiTrnOvertime_First()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnPrev_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiTrnOvertime_Prev()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrev_Click()
    End Function

    Public Overrides Function btnNext_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiTrnOvertime_Next()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNext_Click()
    End Function

    Public Overrides Function btnLast_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiTrnOvertime_Last()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLast_Click()
    End Function

    Private Function FormatDgvMstEmployee(ByRef objDgv As DataGridView) As Boolean
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_createby", "employee_createby", "employee_createby", 100)
        ' The grid's columns are cleared before AddRange, so calling this again rebuilds them
        ' instead of adding duplicates. Later lookups such as Columns.Item("employee_entrydate")
        ' depend on these columns being found by those exact strings, so renaming one means
        ' updating every lookup.
        objDgv.Columns.Clear()
        objDgv.Columns.AddRange(New DataGridViewColumn() { _
         CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_id", "ID", "employee_id", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_name", "Name", "employee_name", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_personalid", "NIK", "employee_personalid", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_fingerid", "Finger ID", "employee_fingerid", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_entrydate", "Entry Date", "employee_entrydate", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "company_id", "Company", "company_id", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "office_id", "Office", "office_id", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "division_id", "Division", "division_id", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "department_id", "Department", "department_id", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "unit_id", "Unit", "unit_id", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "grade_id", "Grade", "grade_id", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "position_id", "Position", "position_id", 100), _
        CreateDataGridViewColumn(New DataGridViewCalendarColumn, "absence_date", "Date", "absence_date", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "absence_tin", "Time In", "absence_tin", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "absence_tout", "Time Out", "absence_tout", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "absence_code", "Code", "absence_code", 100)})
        ' The employee grid is display-only: no adding, deleting or resizing rows, and no cell
        ' editing. With AutoGenerateColumns off, binding a data source does not add extra columns
        ' beyond the defined ones.
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False
        objDgv.AutoGenerateColumns = False
        objDgv.ReadOnly = True
        ' The entry date column is defined but hidden, so its value stays in each row without
        ' being shown.
        objDgv.Columns.Item("employee_entrydate").Visible = False
        objDgv.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

    End Function

    Private Function FormatDgvAbsenceovertime(ByRef objDgv As DataGridView) As Boolean
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "absenceovertime_durationovertime", "absenceovertime_durationovertime", "absenceovertime_durationovertime", 100)
        objDgv.Columns.Clear()
        ' Unlike the employee grid, this grid uses check box columns for the holiday, manual and
        ' verified flags.
        objDgv.Columns.AddRange(New DataGridViewColumn() { _
         CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "absenceovertime_id", "ID", "absenceovertime_id", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "absence_id", "Absence ID", "absence_id", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_fingerid", "Finger ID", "employee_fingerid", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "absenceovertime_date", "Date", "absenceovertime_date", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "absenceovertime_tin", "Time In", "absenceovertime_tin", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "absenceovertime_tout", "Time Out", "absenceovertime_tout", 100), _
        CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "absenceovertime_isholiday", "Is Holiday", "absenceovertime_isholiday", 100), _
        CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "absenceovertime_ismanual", "Is Manual", "absenceovertime_ismanual", 100), _
        CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "absenceovertime_isverify", "Verified", "absenceovertime_isverify", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "absenceovertime_totalovertime", "Total Overtime", "absenceovertime_totalovertime", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "absenceovertime_durationovertime", "Duration Overtime", "absenceovertime_durationovertime", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "absenceovertime_amountovertime", "Amount", "absenceovertime_amountovertime", 100)})
        ' This grid is not made read-only as a whole, so cells can be edited. However, users
        ' cannot add or delete rows directly in the grid.
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        ' The ID, absence ID, finger ID and amount columns are hidden but kept in the grid. This
        ' keeps their values available in each row while keeping them out of view.
        objDgv.Columns.Item("absenceovertime_id").Visible = False
        objDgv.Columns.Item("absence_id").Visible = False
        objDgv.Columns.Item("employee_fingerid").Visible = False
        objDgv.Columns.Item("absenceovertime_amountovertime").Visible = False
        ' The total and duration columns are shaded and made read-only, so the user cannot change
        ' them while the other cells stay editable.
        objDgv.Columns("absenceovertime_totalovertime").DefaultCellStyle.BackColor = Drawing.Color.Gainsboro
        objDgv.Columns("absenceovertime_durationovertime").DefaultCellStyle.BackColor = Drawing.Color.Gainsboro
        objDgv.Columns("absenceovertime_totalovertime").ReadOnly = True
        objDgv.Columns("absenceovertime_durationovertime").ReadOnly = True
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

        ' The anchor is built by adding flags together. This works because the AnchorStyles values
        ' are distinct bits, so adding each flag once gives the same result as Or; adding the same
        ' flag twice would produce a wrong value. The result anchors all four sides, so the tab
        ' control resizes with the form.
        Me.ftabMain.Anchor = AnchorStyles.Bottom
        Me.ftabMain.Anchor += AnchorStyles.Top
        Me.ftabMain.Anchor += AnchorStyles.Right
        Me.ftabMain.Anchor += AnchorStyles.Left
        ' Index 1 is the second tab page, so this line needs at least two pages to exist.
        Me.ftabMain.TabPages.Item(1).BackColor = Drawing.Color.Gainsboro
        ' The search panel starts docked at the top and visible, but FILTER_QUERY_MODE is not set
        ' here. The first Query click therefore hides the panel and sets the mode to False.
        Me.PnlDfSearch.Dock = DockStyle.Top
        Me.PnlDfSearch.Visible = True

        Me.PnlDfMain.Dock = DockStyle.Fill
        Me.DgvMstEmployee.Dock = DockStyle.Fill

        ' The grids are formatted once here, after docking, so both have their full column sets
        ' before any data is loaded.
        FormatDgvMstEmployee(Me.DgvMstEmployee)
        FormatDgvAbsenceovertime(Me.DgvAbsenceovertime)
        ' At start-up only Load Data is enabled among the data actions. Save, Delete, the row
        ' buttons, New, Print, Preview, Query and Refresh all start disabled, even though the
        ' search panel is visible.
        tbtnSave.Enabled = False
        tbtnDel.Enabled = False
        tbtnLoad.Enabled = True
        tbtnRowAdd.Enabled = False
        tbtnRowDel.Enabled = False

        tbtnNew.Enabled = False
        tbtnPrint.Enabled = False
        tbtnPrintPreview.Enabled = False
        tbtnQuery.Enabled = False
        tbtnRefresh.Enabled = False
        ToolStripSeparator4.Visible = False
    End Function

    ''' <summary>
    ''' Clears the existing bindings on each employee detail control, so the controls can be bound
    ''' again later without failing. Binding a control property a second time throws an
    ''' ArgumentException while an old binding remains. The function always returns True.
    ''' </summary>
    Private Function BindingStop() As Boolean
        obj_Employee_id.DataBindings.Clear()
        obj_Employee_name.DataBindings.Clear()
        obj_Employee_personalid.DataBindings.Clear()
        obj_Employee_entrydate.DataBindings.Clear()
        obj_Employee_outdate.DataBindings.Clear()
        obj_Employee_placeofbirthid.DataBindings.Clear()
        obj_Employee_dateofbirth.DataBindings.Clear()
        obj_Employee_gender.DataBindings.Clear()
        obj_Employee_religion.DataBindings.Clear()
        obj_Employee_maritalstatus.DataBindings.Clear()
        obj_Employee_bloodtype.DataBindings.Clear()
        obj_Employee_citizenship.DataBindings.Clear()
        obj_Employee_height.DataBindings.Clear()
        obj_Employee_weight.DataBindings.Clear()
        obj_Employee_jamsostek.DataBindings.Clear()
        obj_Employee_fingerid.DataBindings.Clear()
        obj_Employee_idno.DataBindings.Clear()
        obj_Employee_address1.DataBindings.Clear()
        obj_Employee_address2.DataBindings.Clear()
        obj_Employee_notelp1.DataBindings.Clear()
        obj_Employee_notelp2.DataBindings.Clear()
        obj_Employee_npwp.DataBindings.Clear()
        obj_division_id.DataBindings.Clear()
        obj_department_id.DataBindings.Clear()
        obj_unit_id.DataBindings.Clear()
        obj_grade_id.DataBindings.Clear()
        obj_Race_id.DataBindings.Clear()
        obj_Employee_photo.DataBindings.Clear()
        obj_position_id.DataBindings.Clear()
        obj_Employee_deleted.DataBindings.Clear()
        obj_Employeetype_id.DataBindings.Clear()
        obj_Employeetypedetail_id.DataBindings.Clear()
        obj_Ptkp_id.DataBindings.Clear()
        obj_office_id.DataBindings.Clear()
        obj_company_id.DataBindings.Clear()
        obj_Employee_jamsostekflag.DataBindings.Clear()
        obj_Employee_createdate.DataBindings.Clear()
        obj_Employee_modifyby.DataBindings.Clear()
        obj_Employee_modifydate.DataBindings.Clear()
        obj_Employee_createby.DataBindings.Clear()
        Return True
    End Function

#End Region

#End Region

End Class
