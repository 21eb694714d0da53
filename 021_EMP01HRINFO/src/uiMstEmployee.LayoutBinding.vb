' Lays out the employee master form and ties its header controls to the current employee record.
' InitLayoutUI sets the toolbar captions, makes the two tab controls stretch with the form, docks
' the search and main panels, and calls one formatter per grid. Each formatter shown here clears
' its grid, builds a fixed column set, makes the grid view-only and hides the employee_id column.
' BindingStart binds every header control to a column of tbl_MstEmployee_Temp, and BindingStop
' clears those same controls. The two methods must therefore list the same controls, and
' BindingStop must run before BindingStart is repeated on them.
Partial Public Class uiMstEmployee
    Inherits uiBase

#Region "Deklarasi Variabel"

#End Region

#Region "Layouting UI"

    ''' <summary>
    ''' Builds the family grid with six columns. Relation and gender are combo box columns and the
    ''' rest are text columns, and employee_id is the only hidden one.
    ''' </summary>
    Private Function FormatDgvMstEmployeefamily(ByRef objDgv As DataGridView) As Boolean
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeefamily_job", "employeefamily_job", "employeefamily_job", 100)

        ' Clearing first makes the formatter repeatable: a second call rebuilds the same set
        ' instead of appending a second copy of every column.
        objDgv.Columns.Clear()

        ' A combo box column shows a cell only when its value is among that column's items; a
        ' bound value outside them raises the grid's DataError event instead of being displayed.
        objDgv.Columns.AddRange( _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_id", "Employee ID", "employee_id", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeefamily_id", "ID", "employeefamily_id", 50), _
            CreateDataGridViewColumn(New DataGridViewComboBoxColumn, "employeefamily_type", "Family Relation", "employeefamily_type", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeefamily_name", "Name", "employeefamily_name", 200), _
            CreateDataGridViewColumn(New DataGridViewComboBoxColumn, "employeefamily_gender", "Gender", "employeefamily_gender", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeefamily_job", "Jobs", "employeefamily_job", 100) _
                )

        ' Only this grid and the work experience grid center their header text; the other
        ' formatters leave header alignment at the grid's default.
        objDgv.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' With adding, deleting and editing all switched off, users cannot change this grid in
        ' place; any change to its rows has to come from code.
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.ReadOnly = True
        ' The column stays in the grid and keeps its value per row, but is not shown.
        ' Columns("employee_id") returns Nothing if no column of that name was added above, and
        ' setting Visible on it would then throw.
        objDgv.Columns("employee_id").Visible = False
    End Function

    ''' <summary>
    ''' Builds the work experience grid. Start and end period use DataGridViewCalendarColumn, while
    ''' company, last position and last salary are plain text columns, so this formatter applies no
    ''' numeric format to the salary.
    ''' </summary>
    Private Function FormatDgvMstEmployeeworkexp(ByRef objDgv As DataGridView) As Boolean
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeworkexp_lastposition", "employeeworkexp_lastposition", "employeeworkexp_lastposition", 100)
        objDgv.Columns.Clear()

        objDgv.Columns.AddRange( _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_id", "Employee ID", "employee_id", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeworkexp_id", "ID", "employeeworkexp_id", 50), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeworkexp_company", "Company Name", "employeeworkexp_company", 150), _
            CreateDataGridViewColumn(New DataGridViewCalendarColumn, "employeeworkexp_startperiod", "Start Period", "employeeworkexp_startperiod", 100), _
            CreateDataGridViewColumn(New DataGridViewCalendarColumn, "employeeworkexp_endperiod", "End Period", "employeeworkexp_endperiod", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeworkexp_lastposition", "Last Position", "employeeworkexp_lastposition", 150), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeworkexp_lastsalary", "Last Salary", "employeeworkexp_lastsalary", 150) _
                )

        objDgv.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.ReadOnly = True
        objDgv.Columns("employee_id").Visible = False
    End Function

    ''' <summary>
    ''' Builds the relation grid: name, a combo box column for the relation, then address, phone and
    ''' cell phone. It sets no header alignment, unlike the family and work experience grids.
    ''' </summary>
    Private Function FormatDgvMstEmployeerelation(ByRef objDgv As DataGridView) As Boolean
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeerelation_phonenumber", "employeerelation_phonenumber", "employeerelation_phonenumber", 100)
        objDgv.Columns.Clear()

        objDgv.Columns.AddRange( _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_id", "Employee ID", "employee_id", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeerelation_id", "ID", "employeerelation_id", 50), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeerelation_name", "Name", "employeerelation_name", 100), _
            CreateDataGridViewColumn(New DataGridViewComboBoxColumn, "employeerelation_relation", "Reference Relation", "employeerelation_relation", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeerelation_address", "Address", "employeerelation_address", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeerelation_phone", "Phone", "employeerelation_phone", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeerelation_phonenumber", "Cell Phone", "employeerelation_phonenumber", 100) _
                )

        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.ReadOnly = True
        objDgv.Columns("employee_id").Visible = False
    End Function

    ''' <summary>
    ''' Builds the contract grid. Here the ID column comes before employee_id, both status columns
    ''' are combo box columns, and the start and end contract dates use the calendar column type.
    ''' </summary>
    Private Function FormatDgvMstEmployeecontract(ByRef objDgv As DataGridView) As Boolean
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeecontract_no", "employeecontract_no", "employeecontract_no", 100)
        objDgv.Columns.Clear()

        objDgv.Columns.AddRange( _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeecontract_id", "ID", "employeecontract_id", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_id", "EMP ID", "employee_id", 100), _
            CreateDataGridViewColumn(New DataGridViewComboBoxColumn, "employeetype_id", "Status", "employeetype_id", 100), _
            CreateDataGridViewColumn(New DataGridViewComboBoxColumn, "employeetypedetail_id", "Status Detail", "employeetypedetail_id", 100), _
            CreateDataGridViewColumn(New DataGridViewCalendarColumn, "employeecontract_startdate", "Start Contract", "employeecontract_startdate", 100), _
            CreateDataGridViewColumn(New DataGridViewCalendarColumn, "employeecontract_enddate", "End Contract", "employeecontract_enddate", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeecontract_no", "Contract No", "employeecontract_no", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeecontract_description", "Description", "employeecontract_description", 100) _
                )

        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.ReadOnly = True
        objDgv.Columns("employee_id").Visible = False
    End Function

    ''' <summary>
    ''' Builds the mutation grid with six combo box columns for office, division, department, unit,
    ''' grade and position. Its three dates are text columns rather than calendar columns, so they
    ''' show whatever text the bound values convert to.
    ''' </summary>
    Private Function FormatDgvMstEmployeemutation(ByRef objDgv As DataGridView) As Boolean
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeemutation_description", "employeemutation_description", "employeemutation_description", 100)
        objDgv.Columns.Clear()
        objDgv.Columns.AddRange( _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeemutation_id", "ID", "employeemutation_id", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_id", "employee_id", "employee_id", 100), _
            CreateDataGridViewColumn(New DataGridViewComboBoxColumn, "office_id", "OFFICE", "office_id", 100), _
            CreateDataGridViewColumn(New DataGridViewComboBoxColumn, "division_id", "Division", "division_id", 100), _
            CreateDataGridViewColumn(New DataGridViewComboBoxColumn, "department_id", "Department", "department_id", 100), _
            CreateDataGridViewColumn(New DataGridViewComboBoxColumn, "unit_id", "Unit", "unit_id", 100), _
            CreateDataGridViewColumn(New DataGridViewComboBoxColumn, "grade_id", "Grade", "grade_id", 100), _
            CreateDataGridViewColumn(New DataGridViewComboBoxColumn, "position_id", "Position", "position_id", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeemutation_date", "Date", "employeemutation_date", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeemutation_effectivedate", "Effective Date", "employeemutation_effectivedate", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeemutation_enddate", "End Date", "employeemutation_enddate", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeemutation_description", "Description", "employeemutation_description", 100) _
                )

        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.ReadOnly = True
        ' This grid hides three columns: employee_id, the mutation ID and the mutation date. The
        ' effective date and end date remain as the visible dates.
        objDgv.Columns("employee_id").Visible = False
        objDgv.Columns("employeemutation_date").Visible = False
        objDgv.Columns("employeemutation_id").Visible = False
    End Function

    ''' <summary>
    ''' Builds the bank account grid from text columns only. Because bank_id and bank_name are
    ''' separate text columns, the bank name must arrive as its own field in the bound data rather
    ''' than being looked up through a combo box.
    ''' </summary>
    Private Function FormatDgvMstEmployeeRekening(ByRef objDgv As DataGridView) As Boolean
        objDgv.Columns.Clear()

        objDgv.Columns.AddRange( _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_id", "Employee ID", "employee_id", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeerekening_id", "ID", "employeerekening_id", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "bank_id", "Bank ID", "bank_id", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "bank_name", "Bank Name", "bank_name", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeerekening_no", "No Rekening", "employeerekening_no", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeerekening_cabangbank", "Cabang Bank", "employeerekening_cabangbank", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeerekening_descr", "Descr", "employeerekening_descr", 100) _
                )

        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.ReadOnly = True
        objDgv.Columns("employee_id").Visible = False
    End Function

    ''' <summary>
    ''' Prepares the form in a fixed order: toolbar captions, then how the tabs and panels size,
    ''' then the columns of every grid, and last which toolbar buttons are visible.
    ''' </summary>
    Private Function InitLayoutUI() As Boolean
        '------ Seting Caption Toolbars -----------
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

        '------ Seting Layout Control -----------
        ftabMain.Anchor = AnchorStyles.Bottom
        ' Adding the flags works only because each side is added once: Bottom 2 + Top 1 + Right 8
        ' + Left 4 = 15, the same as combining them with Or. The control is therefore anchored on
        ' all four sides and stretches with the form. Adding a flag a second time would carry into
        ' another bit.
        ftabMain.Anchor += AnchorStyles.Top
        ftabMain.Anchor += AnchorStyles.Right
        ftabMain.Anchor += AnchorStyles.Left

        ftabDataDetil.Anchor = AnchorStyles.Bottom
        ftabDataDetil.Anchor += AnchorStyles.Top
        ftabDataDetil.Anchor += AnchorStyles.Right
        ftabDataDetil.Anchor += AnchorStyles.Left

        ' TabPages is zero-based, so index 1 is the second page; this line throws if ftabMain has
        ' fewer than two pages.
        ftabMain.TabPages(1).BackColor = Color.Gainsboro

        ' The search panel is docked at the top but starts hidden. A hidden docked control takes
        ' no space, so the filling main panel covers the whole area until the search panel is made
        ' visible.
        PnlDfSearch.Dock = DockStyle.Top
        PnlDfSearch.Visible = False
        PnlDfMain.Dock = DockStyle.Fill

        DgvMstEmployee.Dock = DockStyle.Fill

        ' Each formatter defined in this part works only on the grid passed to it, so their
        ' calling order among themselves has no effect on the result.
        Me.FormatDgvMstEmployee(DgvMstEmployee)
        Me.FormatDgvMstEmployeeeducation(DgvMstEmployeeeducation)
        Me.FormatDgvMstEmployeetrainingexp(DgvMstEmployeetrainingexp)
        Me.FormatDgvMstEmployeefamily(DgvMstEmployeefamily)
        Me.FormatDgvMstEmployeeworkexp(DgvMstEmployeeworkexp)
        Me.FormatDgvMstEmployeerelation(DgvMstEmployeerelation)
        Me.FormatDgvMstEmployeecontract(DgvMstEmployeecontract)
        Me.FormatDgvMstEmployeemutation(DgvMstEmployeemutation)
        Me.FormatDgvMstEmployeeRekening(DgvMstEmployeeRekening)

        '------ Seting Hidden/Unhidden Fitur Toolbar ----------- 
        'Detail Toolbars
        tbtnRowAdd.Visible = False
        ' These buttons are hidden because the detail grids are set up above with user adding and
        ' deleting turned off.
        tbtnRowDel.Visible = False

        ToolStripSeparator4.Visible = True
    End Function

#End Region

#Region "Binding"

    ''' <summary>
    ''' Removes the bindings from the same 46 controls that BindingStart binds, in the same order.
    ''' Clearing a binding does not reset the property, so each control keeps showing its last value
    ''' until it is rebound or reset. Always returns True.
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
        obj_employee_fingerid.DataBindings.Clear()
        obj_Employee_Idno.DataBindings.Clear()
        obj_Employee_address1.DataBindings.Clear()
        obj_Employee_address2.DataBindings.Clear()
        obj_Employee_notelp1.DataBindings.Clear()
        obj_Employee_notelp2.DataBindings.Clear()
        obj_Employee_npwp.DataBindings.Clear()
        obj_Division_id.DataBindings.Clear()
        obj_Department_id.DataBindings.Clear()
        obj_Unit_id.DataBindings.Clear()
        obj_Grade_id.DataBindings.Clear()
        obj_Race_id.DataBindings.Clear()
        obj_Employee_photo.DataBindings.Clear()
        obj_Position_id.DataBindings.Clear()
        obj_Employee_deleted.DataBindings.Clear()
        obj_employeetype_id.DataBindings.Clear()
        obj_employeetypedetail_id.DataBindings.Clear()
        obj_Ptkp_id.DataBindings.Clear()
        obj_Office_id.DataBindings.Clear()
        obj_Company_id.DataBindings.Clear()
        obj_Employee_jamsostekflag.DataBindings.Clear()
        obj_employee_CostCenter.DataBindings.Clear()
        obj_employee_createdate.DataBindings.Clear()
        obj_employee_modifyby.DataBindings.Clear()
        obj_employee_modifydate.DataBindings.Clear()
        obj_employee_createby.DataBindings.Clear()
        Me.Obj_KK.DataBindings.Clear()
        Me.obj_email.DataBindings.Clear()
        Me.Obj_cug.DataBindings.Clear()
        Me.obj_bpjs.DataBindings.Clear()
        Me.bpjs_kesehatan_no.DataBindings.Clear()

        Return True
    End Function

    ''' <summary>
    ''' Binds each header control to one column of tbl_MstEmployee_Temp, and every named column must
    ''' exist there for its binding to work. All bindings use the same data source with no data
    ''' member, so they share one position in the form's binding context, and moving that position
    ''' updates every control together. Adding a second binding to a property that is already bound
    ''' throws ArgumentException, so BindingStop must run before this method is called again.
    ''' </summary>
    Private Function BindingStart() As Boolean
        ' These three-argument bindings leave formatting off and write back to the row when the
        ' control is validated, which is the default update mode.
        obj_Employee_id.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_id"))
        obj_Employee_name.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_name"))
        obj_Employee_personalid.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_personalid"))
        obj_Employee_entrydate.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_entrydate"))
        obj_Employee_outdate.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_outdate"))
        obj_Employee_placeofbirthid.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_placeofbirthid"))
        obj_Employee_dateofbirth.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_dateofbirth"))
        obj_Employee_gender.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_gender"))
        obj_Employee_religion.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_religion"))
        obj_Employee_maritalstatus.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_maritalstatus"))
        obj_Employee_bloodtype.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_bloodtype"))
        obj_Employee_citizenship.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_citizenship"))
        ' Height and weight turn formatting on and write back on every change of Text. With the
        ' format "#,##0.00", 1234.5 shows as 1,234.50 and 170 as 170.00, using the current
        ' culture's separators. The NullValue argument 0 stands in for DBNull.
        obj_Employee_height.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_height", True, DataSourceUpdateMode.OnPropertyChanged, 0, "#,##0.00"))
        obj_Employee_weight.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_weight", True, DataSourceUpdateMode.OnPropertyChanged, 0, "#,##0.00"))
        obj_Employee_jamsostek.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_jamsostek"))
        obj_employee_fingerid.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_fingerid"))
        obj_Employee_Idno.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_idno"))
        obj_Employee_address1.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_address1"))
        obj_Employee_address2.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_address2"))
        obj_Employee_notelp1.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_notelp1"))
        obj_Employee_notelp2.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_notelp2"))
        obj_Employee_npwp.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_npwp"))
        ' A SelectedValue binding matches the column value against the combo box's value member.
        ' The combo box must already hold its items for the stored key to be selected, and
        ' choosing another item writes that item's value back to the column.
        obj_Division_id.DataBindings.Add(New Binding("SelectedValue", tbl_MstEmployee_Temp, "division_id"))
        obj_Department_id.DataBindings.Add(New Binding("SelectedValue", tbl_MstEmployee_Temp, "department_id"))
        obj_Unit_id.DataBindings.Add(New Binding("SelectedValue", tbl_MstEmployee_Temp, "unit_id"))
        obj_Grade_id.DataBindings.Add(New Binding("SelectedValue", tbl_MstEmployee_Temp, "grade_id"))
        ' Race is bound through Text, not SelectedValue, so race_id receives the control's text
        ' itself.
        obj_Race_id.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "race_id"))
        obj_Employee_photo.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_photo"))
        obj_Position_id.DataBindings.Add(New Binding("SelectedValue", tbl_MstEmployee_Temp, "position_id"))
        ' A Checked binding needs its column to hold values that convert to Boolean; the same
        ' applies to the jamsostek flag and bpjs bindings below.
        obj_Employee_deleted.DataBindings.Add(New Binding("Checked", tbl_MstEmployee_Temp, "employee_deleted"))
        obj_employeetype_id.DataBindings.Add(New Binding("SelectedValue", tbl_MstEmployee_Temp, "employeetype_id"))
        obj_employeetypedetail_id.DataBindings.Add(New Binding("SelectedValue", tbl_MstEmployee_Temp, "employeetypedetail_id"))
        obj_Ptkp_id.DataBindings.Add(New Binding("SelectedValue", tbl_MstEmployee_Temp, "ptkp_id"))
        obj_Office_id.DataBindings.Add(New Binding("SelectedValue", tbl_MstEmployee_Temp, "office_id"))
        obj_Company_id.DataBindings.Add(New Binding("SelectedValue", tbl_MstEmployee_Temp, "company_id"))
        obj_Employee_jamsostekflag.DataBindings.Add(New Binding("Checked", tbl_MstEmployee_Temp, "employee_jamsostekflag"))
        obj_employee_CostCenter.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_costcenter"))
        obj_employee_createdate.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_createdate"))
        obj_employee_modifyby.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_modifyby"))
        obj_employee_modifydate.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_modifydate"))
        obj_employee_createby.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_createby"))

        ' System.Windows.Forms.Binding, written out in full here, is the same type as the Binding
        ' used in the lines above, because DataBindings.Add accepts only that type.
        Me.Obj_KK.DataBindings.Add(New System.Windows.Forms.Binding("Text", tbl_MstEmployee_Temp, "employee_kkno"))
        Me.obj_email.DataBindings.Add(New System.Windows.Forms.Binding("Text", tbl_MstEmployee_Temp, "employee_mail"))
        Me.Obj_cug.DataBindings.Add(New System.Windows.Forms.Binding("Text", tbl_MstEmployee_Temp, "employee_cug"))
        Me.obj_bpjs.DataBindings.Add(New System.Windows.Forms.Binding("Checked", tbl_MstEmployee_Temp, "employee_bpjs"))
        Me.bpjs_kesehatan_no.DataBindings.Add(New Binding("text", tbl_MstEmployee_Temp, "bpjs_kesehatan_no"))

        Return True
    End Function
#End Region

End Class
