' Sets up the grids and docking of an employee salary form and ties its header edit controls to
' the tbl_MstEmployee_Temp table. InitLayoutUI anchors and docks the tab and grid controls, then
' calls the three Format routines, each of which clears and rebuilds one grid's columns.
' BindingStop and BindingStart work as a pair, and bindings must be cleared before they are added
' again. uiMstEmployeeSalary_NewData resets the header and salary tables and adds a blank header
' row through the same BindingContext entry the bound controls use, so those controls show the new
' row, with events raised before and after.
Partial Public Class uiMstEmployeeSalaryNew
    Inherits uiBase


#Region "Layout"

    ''' <summary>
    ''' Rebuilds the employee list grid as a view-only list in which one click selects a whole
    ''' employee row.
    ''' </summary>
    Private Function FormatDgvMstEmployee(ByRef objDgv As DataGridView) As Boolean
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_createby", "employee_createby", "employee_createby", 100)

        With objDgv
            ' Clearing first keeps a second call from appending another full set of columns beside
            ' the existing ones.
            .Columns.Clear()

            ' Each column is built by CreateDataGridViewColumn from a fresh column object, three
            ' strings and a width, and the columns show left to right in this order, with
            ' employee_createby placed last rather than next to the other create and modify
            ' fields.
            .Columns.AddRange( _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_id", "ID", "employee_id", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_name", "Name", "employee_name", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_personalid", "NIK", "employee_personalid", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_entrydate", "Entry Date", "employee_entrydate", 125), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_outdate", "Out date", "employee_outdate", 125), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeexit_reason", "Exit Reason", "employeeexit_reason", 125), _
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
           CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_createby", "Create by", "employee_createby", 100))


            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeRows = False
            ' With automatic generation off, binding a DataTable shows only the columns listed
            ' above, and any extra table columns stay out of the grid instead of being appended on
            ' the right.
            .AutoGenerateColumns = False
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect

        End With

    End Function

    ''' <summary>
    ''' Rebuilds the salary detail grid. Unlike the employee list it does not set ReadOnly, so its
    ''' cells stay editable, and employeesalary_type uses a combo box column.
    ''' </summary>
    Private Function FormatDgvMstEmployeesalary(ByRef objDgv As DataGridView) As Boolean
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeesalary_amount", "employeesalary_amount", "employeesalary_amount", 100)

        With objDgv
            .Columns.Clear()

            .Columns.AddRange( _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_id", "Employee ID", "employee_id", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeesalary_id", "ID", "employeesalary_id", 100), _
            CreateDataGridViewColumn(New DataGridViewComboBoxColumn, "employeesalary_type", "Salary Type", "employeesalary_type", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "component_id", "Component", "component_id", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "component_name", "Component", "component_name", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeesalary_amount", "Amount", "employeesalary_amount", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeesalary_multiple", "Multiple Factor", "employeesalary_multiple", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "groupschema_id", "Group Schema", "groupschema_id", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "groupschema_name", "Group Schema", "groupschema_name", 100))

            ' Rows cannot be added through the grid's blank new-row line or removed with the
            ' Delete key.
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            ' The id columns stay in the grid but are hidden, while component_name and
            ' groupschema_name show readable values. Each lookup by name needs a column with
            ' exactly that name, or setting Visible fails.
            .Columns("employee_id").Visible = False
            .Columns("component_id").Visible = False
            .Columns("groupschema_id").Visible = False

        End With

    End Function

    ''' <summary>
    ''' Rebuilds the grid for employee rekening rows with the same add and delete limits as the
    ''' salary grid and with employee_id hidden.
    ''' </summary>
    Private Function FormatDgvMstEmployeeRekening(ByRef objDgv As DataGridView) As Boolean
        With objDgv
            .Columns.Clear()

            .Columns.AddRange( _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_id", "Employee ID", "employee_id", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeerekening_id", "ID", "employeerekening_id", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "bank_id", "Bank ID", "bank_id", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "bank_name", "Bank Name", "bank_name", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeerekening_no", "No Rekening", "employeerekening_no", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeerekening_cabangbank", "Cabang Bank", "employeerekening_cabangbank", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeerekening_descr", "Descr", "employeerekening_descr", 100))

            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .Columns("employee_id").Visible = False
        End With

    End Function

    ''' <summary>
    ''' Arranges the form: anchors the tab controls and detail grids, docks the panels and grids,
    ''' formats all three grids and shows the row toolbar buttons.
    ''' </summary>
    Private Function InitLayoutUI() As Boolean
        'Atur Layout

        'ftabMain
        'Dapat juga menggunakan bitwise OR
        ftabMain.Anchor = AnchorStyles.Bottom
        ' Adding enum values acts like Or here only because Anchor was just assigned a single flag
        ' and each further flag is distinct and added once. Adding a flag that is already set
        ' would give a different value.
        ftabMain.Anchor += AnchorStyles.Top
        ftabMain.Anchor += AnchorStyles.Right
        ftabMain.Anchor += AnchorStyles.Left

        ftabDataDetil.Anchor = AnchorStyles.Bottom
        ftabDataDetil.Anchor += AnchorStyles.Top
        ftabDataDetil.Anchor += AnchorStyles.Right
        ftabDataDetil.Anchor += AnchorStyles.Left

        DgvMstEmployeesalary.Anchor += AnchorStyles.Bottom
        DgvMstEmployeesalary.Anchor += AnchorStyles.Top
        DgvMstEmployeesalary.Anchor += AnchorStyles.Right
        DgvMstEmployeesalary.Anchor += AnchorStyles.Left

        DgvMstEmployeeRekening.Anchor += AnchorStyles.Bottom
        DgvMstEmployeeRekening.Anchor += AnchorStyles.Top
        DgvMstEmployeeRekening.Anchor += AnchorStyles.Right
        DgvMstEmployeeRekening.Anchor += AnchorStyles.Left


        ' TabPages(1) is the second tab, so the control must have at least two pages or this line
        ' throws.
        ftabMain.TabPages(1).BackColor = Color.Gainsboro

        'Layout Default (Touch Me)
        PnlDfSearch.Dock = DockStyle.Top
        ' The search panel is docked but hidden, which leaves the main panel to fill the area.
        PnlDfSearch.Visible = False
        PnlDfMain.Dock = DockStyle.Fill

        ' Dock and Anchor exclude each other and the later setting wins, so docking the salary and
        ' rekening grids to Fill replaces the anchors given to them above.
        DgvMstEmployee.Dock = DockStyle.Fill
        DgvMstEmployeesalary.Dock = DockStyle.Fill
        DgvMstEmployeeRekening.Dock = DockStyle.Fill

        ' Each Format call clears its grid's columns first, so running InitLayoutUI again rebuilds
        ' the columns rather than duplicating them.
        Call FormatDgvMstEmployee(DgvMstEmployee)
        Call FormatDgvMstEmployeesalary(DgvMstEmployeesalary)
        Call FormatDgvMstEmployeeRekening(DgvMstEmployeeRekening)

        tbtnRowAdd.Visible = True
        tbtnRowDel.Visible = True
        ToolStripSeparator4.Visible = True


    End Function

#End Region


#Region "Binding"

    ''' <summary>
    ''' Removes every data binding from the header controls. It must run before BindingStart when
    ''' rebinding, because adding a second Text binding to a control that already has one raises an
    ''' exception.
    ''' </summary>
    Private Function BindingStop() As Boolean
        'OBJ_TEXTBOX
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
        ' The finger and id number controls are bound even though the employee list grid has no
        ' columns for them.
        obj_Employee_fingerid.DataBindings.Clear()
        obj_Employee_idno.DataBindings.Clear()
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
        obj_Employeetype_id.DataBindings.Clear()
        obj_Employeetypedetail_id.DataBindings.Clear()
        obj_Ptkp_id.DataBindings.Clear()
        obj_Office_id.DataBindings.Clear()
        obj_Company_id.DataBindings.Clear()
        obj_Employee_jamsostekflag.DataBindings.Clear()
        obj_Employee_createdate.DataBindings.Clear()
        obj_Employee_modifyby.DataBindings.Clear()
        obj_Employee_modifydate.DataBindings.Clear()
        obj_Employee_createby.DataBindings.Clear()


        Return True
    End Function

    ''' <summary>
    ''' Binds each header control's Text to one column of tbl_MstEmployee_Temp. Because every
    ''' binding uses the same table, they share the currency manager
    ''' Me.BindingContext(tbl_MstEmployee_Temp), so adding or moving a row there changes what all
    ''' the controls show. The plain bindings write back to the row when the control validates.
    ''' </summary>
    Private Function BindingStart() As Boolean
        'OBJ_TEXTBOX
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
        ' Height and weight turn formatting on, write to the row on every text change, use 0 when
        ' the column holds DBNull, and display with grouping and two decimals. For example, 1234.5
        ' shows as 1,234.50 under a culture with comma groups and a period decimal.
        obj_Employee_height.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_height", True, DataSourceUpdateMode.OnPropertyChanged, 0, "#,##0.00"))
        obj_Employee_weight.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_weight", True, DataSourceUpdateMode.OnPropertyChanged, 0, "#,##0.00"))
        obj_Employee_jamsostek.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_jamsostek"))
        obj_Employee_fingerid.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_fingerid"))
        obj_Employee_idno.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_idno"))
        obj_Employee_address1.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_address1"))
        obj_Employee_address2.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_address2"))
        obj_Employee_notelp1.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_notelp1"))
        obj_Employee_notelp2.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_notelp2"))
        obj_Employee_npwp.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_npwp"))
        obj_Division_id.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "division_id"))
        obj_Department_id.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "department_id"))
        obj_Unit_id.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "unit_id"))
        obj_Grade_id.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "grade_id"))
        obj_Race_id.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "race_id"))
        obj_Employee_photo.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_photo"))
        obj_Position_id.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "position_id"))
        obj_Employee_deleted.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_deleted"))
        obj_Employeetype_id.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employeetype_id"))
        obj_Employeetypedetail_id.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employeetypedetail_id"))
        obj_Ptkp_id.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "ptkp_id"))
        obj_Office_id.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "office_id"))
        obj_Company_id.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "company_id"))
        obj_Employee_jamsostekflag.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_jamsostekflag"))
        obj_Employee_createdate.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_createdate"))
        obj_Employee_modifyby.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_modifyby"))
        obj_Employee_modifydate.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_modifydate"))
        obj_Employee_createby.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_createby"))


        Return True

    End Function

    ''' <summary>
    ''' Starts a new employee entry. FormBeforeNew and FormAfterNew handlers receive the same
    ''' objBaru instance, so they can pass state between the two events.
    ''' </summary>
    Private Function uiMstEmployeeSalary_NewData() As Boolean
        Dim objBaru As New Object
        RaiseEvent FormBeforeNew(objBaru)

        ' Both tables are emptied before the salary field is given a new table, so any other
        ' reference to the old salary table also sees it empty.
        tbl_MstEmployee_Temp.Clear()
        tbl_MstEmployeesalary.Clear()

        ' From here the field refers to a new table object, so the salary grid has to be bound
        ' again below, and Me.BindingContext keeps a separate currency manager for it.
        tbl_MstEmployeesalary = clsDataset.CreateTblMstEmployeesalary() 'DTL

        ' New salary rows get employee_id 0 unless another value is set.
        tbl_MstEmployeesalary.Columns("employee_id").DefaultValue = 0
        tbl_MstEmployeesalary.Columns("employeesalary_id").DefaultValue = DBNull.Value
        ' Ids come from the table itself. With seed 10 and step 10, the first three rows added get
        ' 10, 20 and 30.
        tbl_MstEmployeesalary.Columns("employeesalary_id").AutoIncrement = True
        tbl_MstEmployeesalary.Columns("employeesalary_id").AutoIncrementSeed = 10
        tbl_MstEmployeesalary.Columns("employeesalary_id").AutoIncrementStep = 10
        DgvMstEmployeesalary.DataSource = tbl_MstEmployeesalary

        ' The rekening grid is bound to tbl_MstEmployeerekening as it stands, because that table
        ' is not cleared here.
        DgvMstEmployeeRekening.DataSource = tbl_MstEmployeerekening

        ' Any pending edit on the current header row is committed before a new row is added.
        Me.BindingContext(tbl_MstEmployee_Temp).EndCurrentEdit()

        Try
            ' AddNew appends a blank row through the currency manager that the BindingStart
            ' bindings use and makes it current, so all header controls show it. The
            ' EndCurrentEdit that follows commits the row into the table instead of leaving it
            ' pending.
            Me.BindingContext(tbl_MstEmployee_Temp).AddNew()
            Me.BindingContext(tbl_MstEmployee_Temp).EndCurrentEdit()

            ' Ends any pending edit on the salary table's currency manager.
            Me.BindingContext(tbl_MstEmployeesalary).EndCurrentEdit()


            ' The sizes are recorded after the blank header row is committed, so they describe the
            ' state the form starts editing from.
            tbl_MstEmployee_Temp_Size = clsUtil.GetDataTableSize(tbl_MstEmployee_Temp)
            tbl_MstEmployeesalary_Size = clsUtil.GetDataTableSize(tbl_MstEmployeesalary)

        Catch ex As Exception
            ' The error message is shown, the sizes are taken from the current state, and
            ' FormAfterNew is not raised.
            MessageBox.Show(ex.Message)
            tbl_MstEmployee_Temp_Size = clsUtil.GetDataTableSize(tbl_MstEmployee_Temp)
            tbl_MstEmployeesalary_Size = clsUtil.GetDataTableSize(tbl_MstEmployeesalary)
            Return False
        End Try

        ' FormAfterNew is raised only when the new row was added without an exception.
        RaiseEvent FormAfterNew(objBaru)

    End Function

#End Region

End Class
