''' <summary>
''' A modal picker that lets the user narrow the employee master list by department or unit, load
''' matching employees into a grid, and tick rows by clicking them. The load handler fills the two
''' combo boxes and then builds the grid's fixed columns. The Load button turns the combo choices
''' into a filter string, fetches rows into tbl_Employee and binds them to the grid. On OK, the
''' ticked rows' id and name are copied into a new two-column table. That table goes into a
''' Collection under the key "tblEmployee" and is handed back through the shared myRetObj; Cancel
''' returns DialogResult.Cancel with nothing stored.
''' </summary>
Public Class dlgSelect_EmployeeShift

    ''' <summary>
    ''' Receives the search results in btn_Load_Click and serves as the grid's DataSource, so each
    ''' reload replaces what the grid shows.
    ''' </summary>
    Dim tbl_Employee As DataTable = clsDataset.CreateTblMstEmployee
    ''' <summary>
    ''' Cleared and given a single blank row on load.
    ''' </summary>
    Dim tbl_Employee_temp As DataTable = clsDataset.CreateTblMstEmployee
    Private mRequirement As String
    ''' <summary>
    ''' Back the department and unit combo boxes; the unit table is refilled each time the unit list
    ''' is opened.
    ''' </summary>
    Private tbl_MstEmployee_department As New DataTable
    Private tbl_MstEmployee_unit As New DataTable


    ''' <summary>
    ''' Rebuilds the grid's columns from scratch in a fixed order, with "check" first, then hides
    ''' the audit and personal-detail columns and locks the grid against edits.
    ''' </summary>
    Private Function FormatDgvMstEmployee(ByRef objDgv As DataGridView) As Boolean
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "department_createby", "department_createby", "department_createby", 100)
        ' Clearing first means a repeated call replaces the columns instead of appending a second
        ' set.
        objDgv.Columns.Clear()

        objDgv.Columns.AddRange( _
                            CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "check", "Select", "check", 100) _
                            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_id", "ID", "employee_id", 100) _
                            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_name", "Name", "employee_name", 100) _
                            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_personalid", "NIK", "employee_personalid", 100) _
                            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_entrydate", "Entry Date", "employee_entrydate", 125) _
                            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_outdate", "Out date", "employee_outdate", 125) _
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
                            )

        ' Hidden columns stay in the grid so their cells can still be read by name, as
        ' dlgEmployee_Accept does.
        objDgv.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        objDgv.Columns("employee_religion").Visible = False
        objDgv.Columns("employee_maritalstatus").Visible = False
        objDgv.Columns("employee_bloodtype").Visible = False
        objDgv.Columns("employee_citizenship").Visible = False
        objDgv.Columns("employee_height").Visible = False
        objDgv.Columns("employee_weight").Visible = False
        objDgv.Columns("employee_jamsostek").Visible = False
        objDgv.Columns("employee_address1").Visible = False
        objDgv.Columns("employee_address2").Visible = False
        objDgv.Columns("employee_notelp1").Visible = False
        objDgv.Columns("employee_notelp2").Visible = False
        objDgv.Columns("employee_npwp").Visible = False
        objDgv.Columns("employee_jamsostekflag").Visible = False
        objDgv.Columns("employee_createdate").Visible = False
        objDgv.Columns("employee_modifyby").Visible = False
        objDgv.Columns("employee_modifydate").Visible = False
        objDgv.Columns("employee_createby").Visible = False

        ' Because ReadOnly is True, the user cannot toggle the checkbox directly; the "check" cell
        ' is set only by DgvEmployee_CellClick.
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False
        ' With auto-generation off, binding tbl_Employee shows only the columns defined above, and
        ' any extra result columns are not displayed.
        objDgv.AutoGenerateColumns = False
        objDgv.ReadOnly = True
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect

    End Function

    ''' <summary>
    ''' Called once from the Load handler after the combos are filled.
    ''' </summary>
    Private Function InitLayoutUI() As Boolean
        FormatDgvMstEmployee(DgvEmployee)
    End Function
    ''' <summary>
    ''' Keeps the given requirement id in mRequirement for this dialog instance.
    ''' </summary>
    Public Function dlgSetDataRequirementEmployee(ByVal requirement_id As String) As Boolean
        mRequirement = requirement_id
    End Function

    ''' <summary>
    ''' Collects every row whose "check" cell is True into a new table holding only employee_id and
    ''' employee_name, in grid order.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        Dim temp_coll As New Collection() 'Microsoft.visualbasic()
        Dim dgvButton As Button
        Dim i As Integer
        Dim dataRow As DataRow
        Dim tb As DataTable
        dgvButton = CType(sender, Button)
        tb = New DataTable


        ' Only when the sender is named "OK_Button" is the table filled; otherwise an empty
        ' two-column-less table is still returned.
        If dgvButton.Name = "OK_Button" Then
            tb.Clear()
            With tb
                .Columns.Add("employee_id")
                .Columns.Add("employee_name")

                With Me.DgvEmployee
                    For i = 0 To .Rows.Count - 1
                        ' Rows never clicked have no True value in "check" and are skipped, so
                        ' ticking nothing yields an empty table.
                        If (.Rows(i).Cells("check").Value = True) Then
                            dataRow = tb.NewRow()
                            dataRow.Item("employee_id") = .Rows(i).Cells("employee_id").Value
                            dataRow.Item("employee_name") = .Rows(i).Cells("employee_name").Value
                            tb.Rows.Add(dataRow)
                        End If
                    Next
                End With

            End With

        End If
        Me.Close()
        ' A copy of the table is stored under the key "tblEmployee", so the caller reads it with
        ' that key from the Collection.
        temp_coll.Add(tb.Copy, "tblEmployee")
        ' The caller picks up the result through myRetObj rather than from a property of this
        ' form.
        myRetObj = temp_coll
        Me.Close()
    End Sub

    ''' <summary>
    ''' Leaves myRetObj untouched, so the caller should rely on DialogResult.Cancel to tell that
    ''' nothing was chosen.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Prepares the form: a blank row in the temp table, both combos filled with their default
    ''' lists, then the grid layout.
    ''' </summary>
    Private Sub dlgSelect_Employeeshift_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        tbl_Employee_temp.Clear()
        ' EndCurrentEdit, AddNew, EndCurrentEdit commits any pending edit, adds one empty row and
        ' commits it, so the temp table holds exactly one blank row.
        BindingContext(tbl_Employee_temp).EndCurrentEdit()
        BindingContext(tbl_Employee_temp).AddNew()
        BindingContext(tbl_Employee_temp).EndCurrentEdit()


        ' Empty filter arguments load the full default department and unit lists; the unit list is
        ' narrowed later in obj_unit_id_DropDown.
        Call frmUI.DataFill(tbl_MstEmployee_department, "gc_Mstdepartment_SelectComboDefault", "", "")
        ComboLink(obj_Department_id, "department_id", _
                  "department_name", tbl_MstEmployee_department, True)
        Call frmUI.DataFill(tbl_MstEmployee_unit, "gc_Mstunit_SelectComboDefault", "", "")
        ComboLink(obj_Unit_id, "unit_id", _
                  "unit_name", tbl_MstEmployee_unit, True)
        ' Columns are built only here, so the grid has its layout before btn_Load_Click binds any
        ' data.
        InitLayoutUI()
    End Sub

    ''' <summary>
    ''' Builds a filter from the combos and reloads the grid. A chosen unit wins over a department;
    ''' with neither chosen, the filter is empty and the search runs unfiltered.
    ''' </summary>
    Private Sub btn_Load_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_load.Click
        Dim selector_load As String = ""
        Dim selector_department As String = ""
        Dim selector_temp As String = ""

        Try

            ' A value of "0" means no selection. Example: department "D01" with unit "0" gives "
            ' (department_id = 'D01') ".
            If obj_Department_id.SelectedValue <> "0" And obj_Unit_id.SelectedValue = "0" Then

                selector_department = "department_id = '" & Replace(Convert.ToString(obj_Department_id.SelectedValue), "'", "''") & "'"

                If selector_temp = "" Then
                    selector_temp = " (" & selector_department & ") "
                Else
                    selector_temp = selector_temp & " AND  (" & selector_department & ") "
                End If


            ElseIf obj_Unit_id.SelectedValue <> "0" Then

                ' Reached whenever a unit is chosen, whatever the department. Example: unit "U05"
                ' gives " (unit_id = 'U05') ".
                selector_department = "unit_id = '" & Replace(Convert.ToString(obj_Unit_id.SelectedValue), "'", "''") & "'"

                If selector_temp = "" Then
                    selector_temp = " (" & selector_department & ") "
                Else
                    selector_temp = selector_temp & " AND  (" & selector_department & ") "

                End If
            Else
                ' No filter: selector_temp stays "" and is passed on as the empty selector.
                selector_department = ""
            End If

            'selector_temp disini nilainya sudah di tentukan
            selector_load = selector_temp

            ' The filter string goes to the "empMstEmployee_SelectSearch" procedure, and the
            ' filled table then becomes the grid's source.
            DataFill(tbl_Employee, "empMstEmployee_SelectSearch", selector_load, "")
            DgvEmployee.DataSource = tbl_Employee

        Catch ex As Exception
            ' Any failure while reading the combos or loading data is shown as a message box, and
            ' the grid keeps its previous contents.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Each time the unit list opens, it is refilled with the units of the department chosen at
    ''' that moment, so it follows later department changes.
    ''' </summary>
    Private Sub obj_unit_id_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Unit_id.DropDown
        obj_Unit_id.Enabled = True
        ' Single quotes in the department id are doubled, turning O'B into O''B, so the value
        ' stays inside the quoted filter literal.
        Call frmUI.DataFill(tbl_MstEmployee_unit, "gc_Mstunit_SelectComboDefault", String.Format("department_id='{0}'", Replace(Convert.ToString(obj_Department_id.SelectedValue), "'", "''")), "")
        ComboLink(obj_Unit_id, "unit_id", _
                  "unit_name", tbl_MstEmployee_unit, True)
    End Sub

    ''' <summary>
    ''' Clicking any cell of a data row ticks that row's "check" cell. Clicking again never unticks
    ''' it, so a row can only be cleared by reloading the grid.
    ''' </summary>
    Private Sub DgvEmployee_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvEmployee.CellClick
        ' RowIndex is -1 for a header click, which has no row to tick.
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        ' The loop body always writes to the clicked row, so the result is the same as a single
        ' assignment.
        For i = 0 To DgvEmployee.Rows.Count - 1
            DgvEmployee.Rows(e.RowIndex).Cells("check").Value = True
        Next i
    End Sub

    ''' <summary>
    ''' Returns the details of a single ticked employee as a Collection keyed by field name, such as
    ''' "employee_id", "unit_id" or "position_id". The Collection goes out through myRetObj, and the
    ''' form is then closed.
    ''' </summary>
    Private Function dlgEmployee_Accept() As Boolean
        Dim temp_coll As New Collection
        Dim employee_id As String
        Dim employee_name As String
        Dim employee_personalid As String
        Dim employee_entrydate As String
        Dim company_id As String
        Dim office_id As String
        Dim division_id As String
        Dim department_id As String
        Dim unit_id As String
        Dim grade_id As String
        Dim position_id As String

        Dim i As Integer
        Dim row_pilihan As Integer

        ' The scan keeps the last ticked row: with rows 1 and 3 ticked, row_pilihan ends as 3.
        ' With none ticked it stays 0, so the first row is used.
        For i = 0 To DgvEmployee.RowCount - 1
            If DgvEmployee.Rows(i).Cells("check").Value = True Then
                row_pilihan = i
            End If
        Next

        ' Each cell value is read by its column name from the chosen row, including columns hidden
        ' in FormatDgvMstEmployee, and added under a key equal to that name.
        employee_id = DgvEmployee.Rows(row_pilihan).Cells("employee_id").Value
        temp_coll.Add(employee_id, "employee_id")

        employee_name = DgvEmployee.Rows(row_pilihan).Cells("employee_name").Value
        temp_coll.Add(employee_name, "employee_name")

        employee_personalid = DgvEmployee.Rows(row_pilihan).Cells("employee_personalid").Value
        temp_coll.Add(employee_personalid, "employee_personalid")

        employee_entrydate = DgvEmployee.Rows(row_pilihan).Cells("employee_entrydate").Value
        temp_coll.Add(employee_entrydate, "employee_entrydate")

        company_id = DgvEmployee.Rows(row_pilihan).Cells("company_id").Value
        temp_coll.Add(company_id, "company_id")

        office_id = DgvEmployee.Rows(row_pilihan).Cells("office_id").Value
        temp_coll.Add(office_id, "office_id")

        division_id = DgvEmployee.Rows(row_pilihan).Cells("division_id").Value
        temp_coll.Add(division_id, "division_id")

        department_id = DgvEmployee.Rows(row_pilihan).Cells("department_id").Value
        temp_coll.Add(department_id, "department_id")

        unit_id = DgvEmployee.Rows(row_pilihan).Cells("unit_id").Value
        temp_coll.Add(unit_id, "unit_id")

        grade_id = DgvEmployee.Rows(row_pilihan).Cells("grade_id").Value
        temp_coll.Add(grade_id, "grade_id")

        position_id = DgvEmployee.Rows(row_pilihan).Cells("position_id").Value
        temp_coll.Add(position_id, "position_id")

        ' Same hand-off as the OK button, but the Collection holds field values of one row instead
        ' of a table.
        myRetObj = temp_coll
        Me.Close()
    End Function
End Class
