' Toolbar handlers for the absence form, overriding the base form's handlers. Most of them follow
' one pattern: show the wait cursor, call the matching uiTrnAbsence_ routine, restore the arrow
' cursor, then return whatever the base handler returns. Query toggles the search panel and the
' filter-mode flag. New and Load first check a guard and can stop before the base handler runs.
' InitLayoutUI sets toolbar captions, anchoring and docking, builds the columns of the employee
' and absence grids, and leaves Load as the only enabled editing button. BindingStop detaches the
' employee detail controls from their data sources.
Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms
Imports ClsSrvSys
Imports clsTrnAbsence01
Imports clsDtlTrnAbsence
Imports clsSrvInterface
Imports DORDETRO.DORDETRO_SrvOpr
Imports System.Data.SqlClient

Partial Public Class uiTrnAbsence
    Inherits uiBase

#Region "Form Event"

#End Region

    ''' <summary>
    ''' Each click flips the search panel's visibility. FILTER_QUERY_MODE and the button's check
    ''' state are then set from the new visibility, so all three always agree. For example, the
    ''' panel starts visible after InitLayoutUI, so the first click hides it, sets the mode to False
    ''' and unchecks the button.
    ''' </summary>
    Public Overrides Function btnQuery_Click() As Boolean

        ' if filter mode is called by ui (by user), this part is added
        PnlDfSearch.Visible = Not PnlDfSearch.Visible
        If PnlDfSearch.Visible Then
            FILTER_QUERY_MODE = True
            tbtnQuery.CheckState = CheckState.Checked
        Else
            FILTER_QUERY_MODE = False
            tbtnQuery.CheckState = CheckState.Unchecked
        End If
        ' The flag and check state are already updated when the base handler runs.
        Return MyBase.btnQuery_Click()
    End Function
    ''' <summary>
    ''' Starts a new record. On the first tab, it just switches to the second tab. On any other tab,
    ''' the user is asked to save first, and a refusal stops the whole action.
    ''' </summary>
    Public Overrides Function btnNew_Click() As Boolean
        Dim strMsg As String
        Dim ReturnVal As Boolean
        Me.Cursor = Cursors.WaitCursor

        ' From tab 0 there is no pending edit to protect, so no prompt is shown; the form only
        ' moves to tab 1, where data is entered.
        If ftabMain.SelectedIndex = 0 Then
            ftabMain.SelectedIndex = 1
        Else
            strMsg = "Data has been changed. " & vbCrLf & _
                     "Save data changes ?"
            ' A False result ends the method here. The function then returns the Boolean default,
            ' False, and neither uiTrnAbsence_NewData nor the base handler runs.
            ReturnVal = uiTrnAbsence_ConfirmSaveBeforeMove(strMsg)
            If ReturnVal = False Then
                ' The cursor must be restored on this early exit, because the normal restore below
                ' is skipped.
                Me.Cursor = Cursors.Arrow
                Exit Function
            End If
        End If
        ' Both accepted paths reach this point, and by then the form is already showing tab 1.
        Call uiTrnAbsence_NewData()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNew_Click()
    End Function

    ''' <summary>
    ''' Loading is refused when uiTrnAbsence_FormError reports an error (True). In that case False
    ''' is returned, and neither retrieval nor the base handler runs.
    ''' </summary>
    Public Overrides Function btnLoad_Click() As Boolean
        If uiTrnAbsence_FormError() Then
            Return False : Exit Function
        End If
        ' The wait cursor covers only the retrieval; it is set after validation, so a rejected
        ' load never changes the cursor.
        Me.Cursor = Cursors.WaitCursor
        uiTrnAbsence_Retrieve()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLoad_Click()
    End Function
    ''' <summary>
    ''' Save, print, delete and the row handlers below all wrap their routine in the wait cursor and
    ''' always hand on to the base handler. None of them checks a result first.
    ''' </summary>
    Public Overrides Function btnSave_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiTrnAbsence_Save()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnSave_Click()
    End Function
    Public Overrides Function btnPrint_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiTrnAbsence_Print()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrint_Click()
    End Function
    Public Overrides Function btnDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiTrnAbsence_Delete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnDel_Click()
    End Function
    ''' <summary>
    ''' Adds a detail row through code, because the absence grid itself blocks user-added rows.
    ''' </summary>
    Public Overrides Function btnRowAdd_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiTrnAbsence_RowDetilAdd()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnRowAdd_Click()
    End Function
    Public Overrides Function btnRowDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiTrnAbsence_RowDetilDelete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnRowDel_Click()
    End Function

    ''' <summary>
    ''' First, previous, next and last move through records in the same way; the moving is done by
    ''' the matching uiTrnAbsence_ routine.
    ''' </summary>
    Public Overrides Function btnFirst_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiTrnAbsence_First()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function
    Public Overrides Function btnPrev_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiTrnAbsence_Prev()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrev_Click()
    End Function
    Public Overrides Function btnNext_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiTrnAbsence_Next()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNext_Click()
    End Function
    Public Overrides Function btnLast_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiTrnAbsence_Last()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLast_Click()
    End Function

#Region "Initialize Layout"

    ''' <summary>
    ''' Rebuilds the read-only employee list grid with twelve columns. Each column is made by
    ''' CreateDataGridViewColumn from a new text-box column, three strings and a width of 100.
    ''' </summary>
    Private Function FormatDgvMstEmployee(ByRef objDgv As DataGridView) As Boolean
        'Create Field employee_createby
        'Why? Because, employee_createby is HQ data
        'This is not necessary for bandung office
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                    "employee_createby", _
                                    "employee_createby", _
                                    "employee_createby", _
                                    100)

        ' Existing columns are removed first, so calling this again yields the same twelve columns
        ' instead of appending a second set.
        objDgv.Columns.Clear()
        With objDgv.Columns
            .AddRange( _
                       CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                                "employee_id", _
                                                "ID", _
                                                "employee_id", _
                                                100), _
                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                                "employee_name", _
                                                "Name", _
                                                "employee_name", _
                                                100), _
                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                                "employee_personalid", _
                                                "NIK", _
                                                "employee_personalid", _
                                                100), _
                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                                "employee_fingerid", _
                                                "Finger ID", _
                                                "employee_fingerid", _
                                                100), _
                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                                "employee_entrydate", _
                                                "Entry Date", _
                                                "employee_entrydate", _
                                                100), _
                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                                "company_id", _
                                                "Company", _
                                                "company_id", _
                                                100), _
                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                                "office_id", _
                                                "Office", _
                                                "office_id", _
                                                100), _
                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                                "division_id", _
                                                "Division", _
                                                "division_id", _
                                                100), _
                         CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                                "department_id", _
                                                "Department", _
                                                "department_id", _
                                                100), _
                       CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                                 "unit_id", _
                                                 "Unit", _
                                                 "unit_id", _
                                                 100), _
                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                                "grade_id", _
                                                "Grade", _
                                                "grade_id", _
                                                100), _
                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                                "position_id", _
                                                "Position", _
                                                "position_id", _
                                                100) _
                    )
        End With

        ' The grid is a view only: users cannot add, delete or resize rows, or edit cells.
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False
        ' With automatic column generation off, binding a data source that has more fields than
        ' these twelve adds no extra columns.
        objDgv.AutoGenerateColumns = False
        objDgv.ReadOnly = True

        ' The entry date column stays in each row but is hidden, so code can still read it by the
        ' name employee_entrydate while the user does not see it.
        objDgv.Columns("employee_entrydate").Visible = False
        objDgv.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
    End Function

    ''' <summary>
    ''' Rebuilds the absence detail grid with ten columns. The date column uses
    ''' DataGridViewCalendarColumn, and the reason and description columns are 200 wide instead of
    ''' 100. Unlike the employee grid, this grid is not set read-only, so cells stay editable.
    ''' </summary>
    Private Function FormatDgvAbsence(ByRef objDgv As DataGridView) As Boolean
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                    "absence_tout", _
                                    "absence_tout", _
                                    "absence_tout", _
                                    100)

        ' Clearing first keeps repeated calls from stacking duplicate columns.
        objDgv.Columns.Clear()
        With objDgv.Columns
            .AddRange( _
                       CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                                "absence_id", _
                                                "Absen ID", _
                                                "absence_id", _
                                                100), _
                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                                "employee_fingerid", _
                                                "Finger ID", _
                                                "employee_fingerid", _
                                                100), _
                       CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                                "employee_name", _
                                                "Employee Name", _
                                                "employee_name", _
                                                100), _
                        CreateDataGridViewColumn(New DataGridViewCalendarColumn, _
                                                "absence_date", _
                                                "Date", _
                                                "absence_date", _
                                                100), _
                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                                "absence_tin", _
                                                "Time In", _
                                                "absence_tin", _
                                                100), _
                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                                "absence_tout", _
                                                "Time Out", _
                                                "absence_tout", _
                                                100), _
                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                                "absence_code", _
                                                "Code", _
                                                "absence_code", _
                                                100), _
                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                                "overtime", _
                                                "Lembur", _
                                                "overtime", _
                                                100), _
                       CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                                 "absence_reason", _
                                                 "Reason", _
                                                 "absence_reason", _
                                                 200), _
                       CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                                "absence_description", _
                                                "Description", _
                                                "absence_description", _
                                                200) _
                      )
        End With

        ' Rows cannot be added or deleted through the grid itself; that is left to the Add Row and
        ' Del Row toolbar handlers.
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False

        ' Four of the ten columns are hidden, leaving six visible: date, time in, time out, code,
        ' reason and description. The hidden ID, finger ID, name and overtime values are still
        ' held on each row.
        objDgv.Columns("absence_id").Visible = False
        objDgv.Columns("employee_fingerid").Visible = False
        objDgv.Columns("employee_name").Visible = False
        objDgv.Columns("overtime").Visible = False
        ' Cells are centred here, while the employee list is left-aligned.
        objDgv.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
    End Function

    ''' <summary>
    ''' Sets up the form's layout once. It assigns toolbar captions, makes the main tabs and absence
    ''' grid resize with the form, docks the panels, builds both grids and sets which toolbar
    ''' buttons start enabled.
    ''' </summary>
    Private Function InitLayoutUI() As Boolean
        '-----------------------------------------------------------------------------
        '   please add specific application layout customization here
        '   alignment, visibility, ordering, positioning
        '-----------------------------------------------------------------------------

        'Change toolbar text
        tbtnNew.Text = "New Data"
        ' Navigation captions are set below; the enabled state of the navigation buttons is not
        ' changed anywhere in this method.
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

        ' AnchorStyles values are separate bits (Top 1, Bottom 2, Left 4, Right 8). Adding each
        ' one once gives 15, the same as combining them with Or, so the control stretches with all
        ' four edges. Adding any flag twice would produce a wrong value.
        ftabMain.Anchor = AnchorStyles.Bottom
        ftabMain.Anchor += AnchorStyles.Top
        ftabMain.Anchor += AnchorStyles.Right
        ftabMain.Anchor += AnchorStyles.Left

        ' Same four-sided anchoring, giving 15, for the detail tab control.
        ftabDataDetil.Anchor = AnchorStyles.Bottom
        ftabDataDetil.Anchor += AnchorStyles.Top
        ftabDataDetil.Anchor += AnchorStyles.Right
        ftabDataDetil.Anchor += AnchorStyles.Left

        ' Same four-sided anchoring for the absence grid, so it grows with its tab.
        DgvAbsence.Anchor = AnchorStyles.Bottom
        DgvAbsence.Anchor += AnchorStyles.Top
        DgvAbsence.Anchor += AnchorStyles.Right
        DgvAbsence.Anchor += AnchorStyles.Left

        'Hide header of tabMain
        ftabMain.TabPages(1).BackColor = Color.Gainsboro

        '-----------------------------------------------------------------------------
        'Filter
        '-----------------------------------------------------------------------------

        'Dock Panel on search tab
        PnlDfSearch.Dock = DockStyle.Top
        ' The search panel starts visible, so btnQuery_Click's toggle hides it on the first click.
        PnlDfSearch.Visible = True

        'Dock Panel on data tab
        PnlDfMain.Dock = DockStyle.Fill

        'Dock grid employee on absence tab
        DgvMstEmployee.Dock = DockStyle.Fill

        'Column grid, initiate on absence tab
        FormatDgvMstEmployee(DgvMstEmployee)

        'Column grid, initiate on absence tab
        FormatDgvAbsence(DgvAbsence)

        'Disabled button toolbar
        tbtnSave.Enabled = False
        tbtnDel.Enabled = False 'Not used
        ' Load is the only button in this group left enabled. Save, New, row editing, print,
        ' preview, query and refresh start disabled and stay that way unless their Enabled
        ' property is set again later.
        tbtnLoad.Enabled = True ' On MDI
        tbtnRowAdd.Enabled = False
        tbtnRowDel.Enabled = False
        tbtnNew.Enabled = False
        tbtnPrint.Enabled = False
        tbtnPrintPreview.Enabled = False
        tbtnQuery.Enabled = False
        tbtnRefresh.Enabled = False

        'Hide unnecessary component on toolstrip
        ToolStripSeparator4.Visible = False

    End Function

#End Region

#Region "Data Binding"

    ''' <summary>
    ''' Clears every data binding on the employee detail controls so they no longer follow a binding
    ''' source. Clearing an already empty DataBindings collection does nothing, so calling this more
    ''' than once is harmless.
    ''' </summary>
    Private Function BindingStop() As Boolean
        '-----------------------------------------------------------------------------
        '   this function was called when data is not found, from binding manager
        '   remove data binding from all control on the screen
        '   (data binding is created automatically or manually at form / object
        '   design time/ run time )
        '------------------------------------------------------------------------------
        'Remove control data binding
        obj_Employee_id.DataBindings.Clear()
        ' Name, ID numbers, dates, personal data, contact details, organisation IDs and audit
        ' fields are all cleared alike. A control missing from this list would keep its old
        ' binding.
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

        ' The result is always True, so callers cannot learn of a failure from the return value.
        Return True
    End Function

#End Region
End Class
