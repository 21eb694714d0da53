' Builds the column layouts for the employee list grid and its detail grids, sets up the toolbar
' and tab controls, and detaches the employee field controls from their data bindings. Each
' FormatDgv routine follows the same order: clear the grid's columns, add a fixed list built by
' CreateDataGridViewColumn, then restrict row editing and hide key columns by looking them up by
' name. InitLayoutUI sets toolbar captions and enabled states, anchors both tab controls, and
' formats four of the detail grids. BindingStop clears the DataBindings of every employee field
' control, which has to happen before those controls are bound to a data source again.
Imports Microsoft.Reporting.WinForms
Partial Public Class uiMstEmployee
    Inherits ESSADM_employee.uiBase


#Region "Format Grid"

    ''' <summary>
    ''' Lays out the employee list grid with one text column per employee field, then makes it a
    ''' browse-only list. Each column is a plain text box column, including dates, flags and the
    ''' foreign-key fields such as division, department and position, so those show their stored
    ''' values and not looked-up names.
    ''' </summary>
    Private Function FormatDgvMstEmployee(ByRef objDgv As DataGridView) As Boolean

        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "department_createby", _
"department_createby", "department_createby", 100)

        ' Clearing first lets this routine run more than once on the same grid: a second call
        ' replaces the column set instead of appending another copy of every column, which would
        ' also leave two columns with each name.
        objDgv.Columns.Clear()

        ' Columns show left to right in the order listed here. The readable caption is the third
        ' argument, and the field name passed around it must match the employee data field,
        ' because automatic column generation is switched off below and nothing else links a
        ' column to its data. Most widths are 100; the two employee date columns use 125 and place
        ' and date of birth use 200.
        objDgv.Columns.AddRange( _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_id", "ID", "employee_id", 100), _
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
                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_fingerid", "Finger ID", "employee_fingerid", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_idno", "Identity NUmber", "employee_idno", 100), _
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
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_createby", "Create by", "employee_createby", 100) _
            )


        objDgv.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False
        ' With automatic generation off, assigning a DataSource later fills only the columns added
        ' above and adds no generated ones for the source's fields. The setting is applied after
        ' the columns are added, and it only matters once data is bound.
        objDgv.AutoGenerateColumns = False
        ' ReadOnly together with full-row selection makes a click pick a whole employee row, and
        ' no cell can be edited in place in this grid.
        objDgv.ReadOnly = True
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect


    End Function

    ''' <summary>
    ''' Lays out the education detail grid. Unlike the list grid it is not made read-only, so its
    ''' cells stay editable, but the grid's own blank new row and Delete key are turned off, so rows
    ''' can only be added or removed by code.
    ''' </summary>
    Private Function FormatDgvMstEmployeeeducation(ByRef objDgv As DataGridView) As Boolean

        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeeducation_city", _
          "employeeeducation_city", "employeeeducation_city", 100)
        objDgv.Columns.Clear()

        objDgv.Columns.AddRange( _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_id", "Employee ID", "employee_id", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeeducation_id", "ID", "employeeeducation_id", 50), _
            CreateDataGridViewColumn(New DataGridViewComboBoxColumn, "employeeeducation_level", "Level", "employeeeducation_level", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeeducation_name", "Scholl/College Name", "employeeeducation_name", 200), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeeducation_startyear", "employeeeducation_startyear", "employeeeducation_startyear", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeeducation_endyear", "Graduated", "employeeeducation_endyear", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeeducation_city", "City", "employeeeducation_city", 100) _
            )

        objDgv.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        ' Both lookups are by column name, so they depend on the columns added above carrying
        ' exactly these names. If a name is changed in one place only, the indexer returns Nothing
        ' and setting Visible throws a NullReferenceException. Hidden columns stay in the grid and
        ' keep their cell values.
        objDgv.Columns("employee_id").Visible = False
        ' The start year column is hidden as well, which is why its caption was left as the raw
        ' field name; only the end year is shown, under the caption Graduated.
        objDgv.Columns("employeeeducation_startyear").Visible = False
    End Function

    ''' <summary>
    ''' Lays out the training experience grid with the same pattern as the education grid. The start
    ''' and end periods use DataGridViewCalendarColumn rather than text columns, while name, vendor
    ''' and place stay as text.
    ''' </summary>
    Private Function FormatDgvMstEmployeetrainingexp(ByRef objDgv As DataGridView) As Boolean

        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeetrainingexp_place", _
        "employeetrainingexp_place", "employeetrainingexp_place", 100)
        objDgv.Columns.Clear()

        objDgv.Columns.AddRange( _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_id", "Employee ID", "employee_id", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeetrainingexp_id", "ID", "employeetrainingexp_id", 50), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeetrainingexp_name", "Training Name", "employeetrainingexp_name", 100), _
            CreateDataGridViewColumn(New DataGridViewCalendarColumn, "employeetrainingexp_startperiod", "Start Period", "employeetrainingexp_startperiod", 100), _
            CreateDataGridViewColumn(New DataGridViewCalendarColumn, "employeetrainingexp_endperiod", "End Period", "employeetrainingexp_endperiod", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeetrainingexp_vendor", "Company", "employeetrainingexp_vendor", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeetrainingexp_place", "Venue", "employeetrainingexp_place", 100) _
            )


        objDgv.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        ' Only the employee key is hidden here; the training ID column stays visible at width 50.
        objDgv.Columns("employee_id").Visible = False
    End Function

    ''' <summary>
    ''' Lays out the family grid. Relation type and gender are combo columns, so both need their
    ''' item lists filled before rows are displayed, for the same DataError reason as the education
    ''' level column.
    ''' </summary>
    Private Function FormatDgvMstEmployeefamily(ByRef objDgv As DataGridView) As Boolean

        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeefamily_job", _
         "employeefamily_job", "employeefamily_job", 100)

        objDgv.Columns.Clear()

        objDgv.Columns.AddRange( _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_id", "Employee ID", "employee_id", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeefamily_id", "ID", "employeefamily_id", 50), _
            CreateDataGridViewColumn(New DataGridViewComboBoxColumn, "employeefamily_type", "Family Relation", "employeefamily_type", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeefamily_name", "Name", "employeefamily_name", 200), _
            CreateDataGridViewColumn(New DataGridViewComboBoxColumn, "employeefamily_gender", "Gender", "employeefamily_gender", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeefamily_job", "Jobs", "employeefamily_job", 100) _
        )
        objDgv.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        ' Hiding by name again depends on the employee_id column added above keeping that exact
        ' name.
        objDgv.Columns("employee_id").Visible = False
    End Function

    ''' <summary>
    ''' Lays out the work experience grid: company, calendar columns for the start and end periods,
    ''' last position and last salary. Last salary is a text column, so no numeric formatting is
    ''' applied by this layout.
    ''' </summary>
    Private Function FormatDgvMstEmployeeworkexp(ByRef objDgv As DataGridView) As Boolean

        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeworkexp_lastposition", _
        "employeeworkexp_lastposition", "employeeworkexp_lastposition", 100)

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
        objDgv.Columns("employee_id").Visible = False
    End Function

    ''' <summary>
    ''' Lays out the references grid. Unlike the routines above, it does not center the header text,
    ''' so its headers keep the grid's default alignment.
    ''' </summary>
    Private Function FormatDgvMstEmployeerelation(ByRef objDgv As DataGridView) As Boolean

        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeerelation_phonenumber", _
        "employeerelation_phonenumber", "employeerelation_phonenumber", 100)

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
        objDgv.Columns("employee_id").Visible = False
    End Function
    ''' <summary>
    ''' Lays out the contract grid. Here the contract ID is the first column and stays visible at
    ''' width 100, while employee_id is hidden below. Status and status detail are combo columns,
    ''' whereas the list grid shows the same two fields as plain text.
    ''' </summary>
    Private Function FormatDgvMstEmployeecontract(ByRef objDgv As DataGridView) As Boolean

        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeecontract_no", _
        "employeecontract_no", "employeecontract_no", 100)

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
        objDgv.Columns("employee_id").Visible = False
    End Function
    ''' <summary>
    ''' Lays out the mutation grid, one row per change of office, division, department, unit, grade
    ''' or position. All six organisational fields are combo columns, so each needs its own item
    ''' list before data is bound.
    ''' </summary>
    Private Function FormatDgvMstEmployeemutation(ByRef objDgv As DataGridView) As Boolean

        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeemutation_description", _
        "employeemutation_description", "employeemutation_description", 100)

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
        ' Three columns are hidden here: the employee key, the mutation date and the mutation ID.
        ' The user sees the organisational fields, the effective and end dates and the
        ' description.
        objDgv.Columns("employee_id").Visible = False
        objDgv.Columns("employeemutation_date").Visible = False
        objDgv.Columns("employeemutation_id").Visible = False
    End Function
#End Region


    ''' <summary>
    ''' Sets the form's starting toolbar state and layout. It touches designer-created controls, so
    ''' it must run after they exist. It formats the education, family, work-experience and relation
    ''' grids.
    ''' </summary>
    Private Function InitLayoutUI() As Boolean

        ' The New and Load Data buttons start disabled and Save starts enabled; the other buttons
        ' only get their captions and keep whatever enabled state they already had.
        tbtnNew.Text = "New Data"
        tbtnNew.Enabled = False
        tbtnSave.Text = "Save"
        tbtnSave.Enabled = True
        tbtnPrint.Text = "Print"
        tbtnPrintPreview.Text = "Preview"
        tbtnDel.Text = "Delete"

        tbtnLoad.Text = "Load Data"
        tbtnLoad.Enabled = False

        tbtnQuery.Text = "Query"
        tbtnRefresh.Text = "Refresh"
        tbtnRowAdd.Text = "Add Row"
        tbtnRowDel.Text = "Del Row"
        tbtnFirst.Text = "First"
        tbtnLast.Text = "Last"
        tbtnNext.Text = "Next"
        tbtnPrev.Text = "Previous"

        ' AnchorStyles is a flag set, so adding distinct flags equals combining them: Bottom 2,
        ' plus Top 1 gives 3, plus Right 8 gives 11, plus Left 4 gives 15. The tab control then
        ' stretches with the form on all four sides. Using += is only correct while each flag is
        ' added once; adding a flag already present would carry into a different bit.
        ftabMain.Anchor = AnchorStyles.Bottom
        ftabMain.Anchor += AnchorStyles.Top
        ftabMain.Anchor += AnchorStyles.Right
        ftabMain.Anchor += AnchorStyles.Left

        ' Same build-up as above, leaving the detail tab control anchored to all four sides, value
        ' 15.
        ftabDataDetil.Anchor = AnchorStyles.Bottom
        ftabDataDetil.Anchor += AnchorStyles.Top
        ftabDataDetil.Anchor += AnchorStyles.Right
        ftabDataDetil.Anchor += AnchorStyles.Left

        ' Each of these calls clears its grid first, so any columns set up in the designer are
        ' replaced by the layouts above. The Boolean results are not checked.
        FormatDgvMstEmployeeeducation(DgvMstEmployeeeducation)
        FormatDgvMstEmployeefamily(DgvMstEmployeefamily)
        FormatDgvMstEmployeeworkexp(DgvMstEmployeeworkexp)
        FormatDgvMstEmployeerelation(DgvMstEmployeerelation)

        ' The row add and delete buttons and the separator are shown here, next to grids whose own
        ' add and delete are turned off.
        tbtnRowAdd.Visible = True
        tbtnRowDel.Visible = True
        ToolStripSeparator4.Visible = True

    End Function


    ''' <summary>
    ''' Removes every data binding from the employee field controls, including the cost center
    ''' control, which has no column in the list grid. It has to run before these controls are bound
    ''' again, because adding a second binding to a property that is already bound throws an
    ''' ArgumentException. After clearing, each control keeps its last shown value, and edits no
    ''' longer reach any data source.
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

        ' The result is True on every path, since no step here is checked or can return early.
        Return True
    End Function


End Class
