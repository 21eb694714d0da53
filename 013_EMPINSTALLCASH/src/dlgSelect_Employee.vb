''' <summary>
''' Dialog that lets the user filter employee records and pick one, returning that employee's key
''' fields as a keyed Collection. On load it fills the company, directorate, office, division and
''' department combos. Each combo queries again when it is opened, and office, division and
''' department are narrowed by the values chosen in the combos above them. btn_Load_Click turns each
''' ticked filter checkbox into a clause, fills tbl_Employee through frmUI.DataFill and binds it to
''' DgvEmployee, whose columns FormatDgvMstEmployee sets up when the form loads. Clicking a cell
''' leaves at most one row ticked in the "check" column, and OK copies that row's ids into myRetObj
''' before closing.
''' </summary>
Public Class dlgSelect_Employee
    Inherits dlgBase
    ''' <summary>
    ''' Holds the search results from btn_Load_Click; the grid is bound to this table, so each new
    ''' search refills the same grid source.
    ''' </summary>
    Dim tbl_Employee As DataTable = clsDataset.CreateTblMstEmployee()
    ''' <summary>
    ''' Receives a single blank row during load through the form's BindingContext; it starts from
    ''' the same employee table layout as tbl_Employee.
    ''' </summary>
    Dim tbl_Employee_temp As DataTable = clsDataset.CreateTblMstEmployee()
    ''' <summary>
    ''' Filled only by the directorate drop-down handler, while the load handler fills the
    ''' directorate combo from tbl_dircom instead.
    ''' </summary>
    Dim tbl_dir As New DataTable()
    Dim tbl_dircom As New DataTable()
    Dim tbl_officecom As New DataTable()
    Dim tbl_divisicom As New DataTable()
    Dim tbl_deptcom As New DataTable()
    Dim tbl_loccom As New DataTable()
    Dim tbl_unitloccom As New DataTable()
    Dim tbl_comp As New DataTable()
    Dim tbl_MstEmployee_company As New DataTable()
    Dim mRequirement As String


    ''' <summary>
    ''' Columns are defined by hand, so the grid shows only these fields in this order, whatever
    ''' extra columns the bound table carries. The string ids given here, such as "check",
    ''' "employee_id" and "company_id", are what the CellClick handler and dlgEmployee_Accept look
    ''' up through Cells(...), so renaming one breaks those lookups.
    ''' </summary>
    Private Function FormatDgvMstEmployee(ByRef objDgv As DataGridView) As Boolean

        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "department_createby", "department_createby", "department_createby", 100)
        ' Clearing first means a repeated call rebuilds the column set instead of appending a
        ' second copy of every column.
        objDgv.Columns.Clear()

        ' The leading checkbox column is the selection marker that DgvEmployee_CellClick sets and
        ' dlgEmployee_Accept scans for.
        objDgv.Columns.AddRange( _
       CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "check", "Select", "check", 100), _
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

        objDgv.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' Contact, tax, physical and audit fields stay in the grid but are hidden, so they are
        ' still available by column id while the visible grid stays narrow.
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

        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False
        ' With auto-generation off, binding tbl_Employee in btn_Load_Click does not add a grid
        ' column for every table column; only the columns defined above appear.
        objDgv.AutoGenerateColumns = False
        ' Because the grid is read-only, the user cannot tick the checkbox directly; the tick is
        ' set only by DgvEmployee_CellClick in code.
        objDgv.ReadOnly = True
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
    End Function

    ''' <summary>
    ''' Runs at the end of the load handler, after the combos are filled, so the grid already has
    ''' its columns when the first search binds data.
    ''' </summary>
    Private Function InitLayoutUI() As Boolean
        FormatDgvMstEmployee(DgvEmployee)
    End Function

    ''' <summary>
    ''' Stores the given id in mRequirement; callers use it to pass a requirement id to the dialog
    ''' before it is shown.
    ''' </summary>
    Public Function dlgSetDataRequirementEmployee(ByVal requirement_id As String) As Boolean
        mRequirement = requirement_id
    End Function

    ''' <summary>
    ''' Any exception from reading the selected row is shown in a message box, and the dialog closes
    ''' in both cases. If no row is ticked, dlgEmployee_Accept returns early without setting
    ''' myRetObj.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Try
            dlgEmployee_Accept()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Setting DialogResult lets a caller that opened the dialog with ShowDialog tell a cancel
        ' apart from a selection.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlgSelect_Employee_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each pair of lines fills a lookup table through frmUI.DataFill with an empty filter and
        ' then binds it to a combo, passing the id column as the value and the name column as the
        ' display text. This first fill is unfiltered; the DropDown handlers later narrow office,
        ' division and department.
        frmUI.DataFill(tbl_comp, "gc_Mstcompany_SelectComboDefault", "", "")
        Call ComboLink(cbocompany, "company_id", "company_name", tbl_comp, True)
        frmUI.DataFill(tbl_dircom, "gc_Mstdirectorat_SelectComboDefault", "", "")
        Call ComboLink(cboDirectorat, "directorat_id", "directorat_name", tbl_dircom, True)
        frmUI.DataFill(tbl_officecom, "gc_MstOffice_SelectComboDefault", "", "")
        Call ComboLink(cboOffice, "office_id", "office_name", tbl_officecom, True)
        frmUI.DataFill(tbl_divisicom, "gc_Mstdivision_SelectComboDefault", "", "")
        Call ComboLink(cboDivision, "division_id", "division_name", tbl_divisicom, True)
        frmUI.DataFill(tbl_deptcom, "gc_Mstdepartment_SelectComboDefault", "", "")
        Call ComboLink(cbodepartment, "department_id", "department_name", tbl_deptcom, True)


        ' Clears the table, commits any pending edit, adds one blank row and commits it. The table
        ' then holds exactly one empty row and no edit is left open.
        tbl_Employee_temp.Clear()
        Me.BindingContext(tbl_Employee_temp).EndCurrentEdit()
        Me.BindingContext(tbl_Employee_temp).AddNew()
        Me.BindingContext(tbl_Employee_temp).EndCurrentEdit()

        InitLayoutUI()

    End Sub

    Private Sub btn_Load_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_load.Click
        ' Builds a filter string from the ticked criteria. Each one is wrapped in parentheses and
        ' joined to the previous ones with " AND ". For example, with company and name ticked the
        ' result is " (companyClause)  AND  (nameClause) ". If nothing is ticked, Filter stays ""
        ' and the search runs without conditions.
        Dim Filter As String = ""
        ' A scratch TextBox that holds the combo values, because clsUtil.RefParser takes a text
        ' control rather than a string; it is reused for each combo criterion.
        Dim dat As New TextBox
        Dim ReferencesParameter As String = ""
        Dim ReferencesAppend As String = ""

        Try


            ' The same block is repeated for company, directorate, office, division and
            ' department. The combo's SelectedValue is copied into dat, turned into a clause for
            ' that id column, and appended to the filter.
            If chkcompany.Checked = True Then
                If cbocompany.SelectedValue = "0" Then
                    dat.Text = "0"
                Else
                    dat.Text = cbocompany.SelectedValue
                End If
                ReferencesParameter = clsUtil.RefParser("company_id", dat)
                If ReferencesAppend = "" Then
                    ReferencesAppend = " (" & ReferencesParameter & ") "
                Else
                    ReferencesAppend = ReferencesAppend & " AND  (" & ReferencesParameter & ") "
                End If
            End If

            If chkdirectorat.Checked = True Then
                If cboDirectorat.SelectedValue = "0" Then
                    dat.Text = "0"
                Else
                    dat.Text = cboDirectorat.SelectedValue
                End If
                ReferencesParameter = clsUtil.RefParser("directorat_id", dat)
                If ReferencesAppend = "" Then
                    ReferencesAppend = " (" & ReferencesParameter & ") "
                Else
                    ReferencesAppend = ReferencesAppend & " AND  (" & ReferencesParameter & ") "
                End If
            End If

            If chkOfficedetil.Checked = True Then
                If cboOffice.SelectedValue = "0" Then
                    dat.Text = "0"
                Else
                    dat.Text = cboOffice.SelectedValue
                End If
                ReferencesParameter = clsUtil.RefParser("office_id", dat)
                If ReferencesAppend = "" Then
                    ReferencesAppend = " (" & ReferencesParameter & ") "
                Else
                    ReferencesAppend = ReferencesAppend & " AND  (" & ReferencesParameter & ") "
                End If
            End If

            If chkDivision.Checked = True Then
                If cboDivision.SelectedValue = "0" Then
                    dat.Text = "0"
                Else
                    dat.Text = cboDivision.SelectedValue
                End If
                ReferencesParameter = clsUtil.RefParser("division_id", dat)
                If ReferencesAppend = "" Then
                    ReferencesAppend = " (" & ReferencesParameter & ") "
                Else
                    ReferencesAppend = ReferencesAppend & " AND  (" & ReferencesParameter & ") "
                End If
            End If

            If chkdepartment.Checked = True Then
                If cbodepartment.SelectedValue = "0" Then
                    dat.Text = "0"
                Else
                    dat.Text = cbodepartment.SelectedValue
                End If
                ReferencesParameter = clsUtil.RefParser("department_id", dat)
                If ReferencesAppend = "" Then
                    ReferencesAppend = " (" & ReferencesParameter & ") "
                Else
                    ReferencesAppend = ReferencesAppend & " AND  (" & ReferencesParameter & ") "
                End If
            End If


            ' Name and NIK use RefParserLike on the text boxes directly. The two checkbox handlers
            ' below keep at most one of these two ticked.
            If chkName.Checked = True Then
                ReferencesParameter = clsUtil.RefParserLike("employee_name", txtEmloyeeName)
                If ReferencesAppend = "" Then
                    ReferencesAppend = " (" & ReferencesParameter & ") "
                Else
                    ReferencesAppend = ReferencesAppend & " AND  (" & ReferencesParameter & ") "
                End If
            End If

            If chkNIK.Checked = True Then
                ReferencesParameter = clsUtil.RefParserLike("employee_personalid", txtEmloyeeNIK)
                If ReferencesAppend = "" Then
                    ReferencesAppend = " (" & ReferencesParameter & ") "
                Else
                    ReferencesAppend = ReferencesAppend & " AND  (" & ReferencesParameter & ") "
                End If
            End If

            Filter = ReferencesAppend
            ' Runs the employee query with the combined filter into tbl_Employee. Binding after
            ' the fill shows the new rows in the columns defined by FormatDgvMstEmployee.
            frmUI.DataFill(tbl_Employee, "empMstEmployee_Selectinstallment", Filter, "")

            DgvEmployee.DataSource = tbl_Employee
        Catch ex As Exception
            ' Errors from parsing or the query are shown in a message box, and the grid keeps
            ' whatever source it had before.
            MsgBox(ex.Message)
        End Try

    End Sub
    
    ''' <summary>
    ''' Makes the tick work as a single choice. Every row's "check" is cleared first, and then only
    ''' the clicked row is set to True. A click on a header (RowIndex -1) clears all rows and ticks
    ''' none, so a later OK finds no selection.
    ''' </summary>
    Private Sub DgvEmployee_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvEmployee.CellClick
        For i = 0 To DgvEmployee.Rows.Count - 1
            DgvEmployee.Rows(i).Cells("check").Value = False
        Next

        If e.RowIndex >= 0 Then
            For i = 0 To DgvEmployee.Rows.Count - 1
                DgvEmployee.Rows(e.RowIndex).Cells("check").Value = True
            Next
        End If
    End Sub


    ''' <summary>
    ''' Finds the ticked row, copies its id fields into a Collection keyed by column id, and stores
    ''' that collection in myRetObj for the caller. It returns False when no row is ticked.
    ''' </summary>
    Private Function dlgEmployee_Accept() As Boolean
        Dim RetData As New Collection
        Dim employee_id As String
        Dim employee_name As String
        Dim department As String
        Dim dateofbirth As String = ""
        Dim placeofbirth As String = ""
        Dim entrydate As String = ""
        Dim directorat As String = ""
        Dim directoratname As String = ""
        Dim employee_personalid As String = ""
        Dim office_id As String = ""
        Dim division_id As String = ""
        Dim department_id As String = ""
        Dim unit_id As String = ""
        Dim grade_id As String = ""
        Dim employeetype_id As String = ""
        Dim employee_outdate As String = ""
        ' -1 means no ticked row was found; the scan below overwrites it with the index of the
        ' last ticked row.
        Dim i As Integer = -1
        Dim i_idx As Integer
        Dim position As String = ""

        ' The scan covers every row. DgvEmployee_CellClick leaves at most one row ticked, so this
        ' picks that row.
        For i_idx = 0 To DgvEmployee.RowCount - 1
            If DgvEmployee.Rows(i_idx).Cells("check").Value = True Then
                i = i_idx
            End If
        Next

        If i < 0 Then Return False

        ' Each field is read from the grid cell by column id and added under a key of the same
        ' name. For example, the caller reads the chosen id as RetData("employee_id"). Adding a
        ' key twice to a Collection throws, so each key appears once.
        employee_id = DgvEmployee.Rows(i).Cells("employee_id").Value
        RetData.Add(employee_id, "employee_id")
        employee_name = DgvEmployee.Rows(i).Cells("employee_name").Value
        RetData.Add(employee_name, "employee_name")
        employee_personalid = DgvEmployee.Rows(i).Cells("employee_personalid").Value
        RetData.Add(employee_personalid, "employee_personalid")
        entrydate = DgvEmployee.Rows(i).Cells("employee_entrydate").Value
        RetData.Add(entrydate, "employee_entrydate")


        ' The variable named department receives the company_id cell value, and it is stored under
        ' the "company_id" key.
        department = DgvEmployee.Rows(i).Cells("company_id").Value
        RetData.Add(department, "company_id")
        office_id = DgvEmployee.Rows(i).Cells("office_id").Value
        RetData.Add(office_id, "office_id")
        division_id = DgvEmployee.Rows(i).Cells("division_id").Value
        RetData.Add(division_id, "division_id")
        department_id = DgvEmployee.Rows(i).Cells("department_id").Value
        RetData.Add(department_id, "department_id")
        unit_id = DgvEmployee.Rows(i).Cells("unit_id").Value
        RetData.Add(unit_id, "unit_id")
        grade_id = DgvEmployee.Rows(i).Cells("grade_id").Value
        RetData.Add(grade_id, "grade_id")
        employeetype_id = DgvEmployee.Rows(i).Cells("employeetype_id").Value
        RetData.Add(employeetype_id, "employeetype_id")
        position = DgvEmployee.Rows(i).Cells("position_id").Value
        RetData.Add(position, "position_id")
        ' The dialog closes here on success, and OK_Button_Click then calls Close again.
        myRetObj = RetData
        Me.Close()
    End Function


    ''' <summary>
    ''' Ticking Name unticks NIK, so the search never filters on both at once. Unticking Name leaves
    ''' NIK as it is.
    ''' </summary>
    Private Sub chkName_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkName.CheckedChanged
        If chkName.Checked = True Then
            chkNIK.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' The mirror of the Name handler: ticking NIK unticks Name.
    ''' </summary>
    Private Sub chkNIK_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNIK.CheckedChanged
        If chkNIK.Checked = True Then
            chkName.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Shared by the five filter checkboxes. A ticked box enables its combo with a white
    ''' background, and an unticked box disables it with a grey background. The combo's final
    ''' enabled state always comes from this call.
    ''' </summary>
    Private Sub chkCheckedCmb(ByVal chk As CheckBox, ByVal cmb As ComboBox)
        If chk.Checked = True Then
            cmb.Enabled = True
            cmb.BackColor = Color.White
        Else
            cmb.Enabled = False
            cmb.BackColor = Color.Gainsboro
        End If
    End Sub


    ''' <summary>
    ''' Each drop-down queries its lookup table again before the list opens, so the choices show
    ''' current data and follow the combos above them. The company list is always unfiltered.
    ''' </summary>
    Private Sub cbocompany_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbocompany.DropDown
        cbocompany.Enabled = True
        frmUI.DataFill(tbl_comp, "gc_Mstcompany_SelectComboDefault", "", "")
        Call ComboLink(cbocompany, "company_id", "company_name", tbl_comp, True)

    End Sub

    Private Sub cboDirectorat_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDirectorat.DropDown
        cboDirectorat.Enabled = True
        ' The directorate list is unfiltered and is filled into tbl_dir, not the tbl_dircom table
        ' used at load.
        frmUI.DataFill(tbl_dir, "gc_Mstdirectorat_SelectComboDefault", "", "")
        Call ComboLink(cboDirectorat, "directorat_id", "directorat_name", tbl_dir, True)

    End Sub

    Private Sub cboDivision_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDivision.DropDown
        cboDivision.Enabled = True
        ' Divisions are narrowed by the currently selected company, directorate and office ids,
        ' even when those combos' checkboxes are unticked. For example, company "C1", directorate
        ' "D2" and office "O3" give the filter company_id='C1' and directorat_id='D2' and
        ' office_id='O3'.
        frmUI.DataFill(tbl_divisicom, "gc_Mstdivision_SelectComboDefault", String.Format("company_id='{0}' and directorat_id='{1}' and office_id='{2}'", cbocompany.SelectedValue, cboDirectorat.SelectedValue, cboOffice.SelectedValue), "")
        Call ComboLink(cboDivision, "division_id", "division_name", tbl_divisicom, True)

    End Sub

    Private Sub cbodepartment_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbodepartment.DropDown
        cbodepartment.Enabled = True
        ' Departments are narrowed by all four selections above them, built the same way as the
        ' division filter, with division_id added as the fourth condition.
        frmUI.DataFill(tbl_deptcom, "gc_Mstdepartment_SelectComboDefault", String.Format("company_id='{0}' and directorat_id='{1}' and office_id='{2}' and division_id='{3}'", cbocompany.SelectedValue, cboDirectorat.SelectedValue, cboOffice.SelectedValue, cboDivision.SelectedValue), "")
        Call ComboLink(cbodepartment, "department_id", "department_name", tbl_deptcom, True)
    End Sub

    Private Sub chkcompany_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkcompany.CheckedChanged
        ' chkCheckedCmb then sets the combo's real state from the checkbox, so unticking still
        ' leaves the combo disabled.
        cbocompany.Enabled = True
        Call chkCheckedCmb(chkcompany, cbocompany)
    End Sub

    Private Sub chkdirectorat_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkdirectorat.CheckedChanged
        cboDirectorat.Enabled = True
        Call chkCheckedCmb(chkdirectorat, cboDirectorat)
    End Sub

    Private Sub chkOfficedetil_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkOfficedetil.CheckedChanged
        cboOffice.Enabled = True
        Call chkCheckedCmb(chkOfficedetil, cboOffice)
    End Sub

    Private Sub chkDivision_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDivision.CheckedChanged
        cboDivision.Enabled = True
        Call chkCheckedCmb(chkDivision, cboDivision)
    End Sub

    Private Sub chkdepartment_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkdepartment.CheckedChanged
        cbodepartment.Enabled = True
        Call chkCheckedCmb(chkdepartment, cbodepartment)
    End Sub

    Private Sub cboOffice_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboOffice.DropDown
        cboOffice.Enabled = True
        ' Offices are narrowed only by the selected company id, so choosing a company before
        ' opening this list limits the offices to that company.
        frmUI.DataFill(tbl_officecom, "gc_MstOffice_SelectComboDefault", String.Format("company_id='{0}' ", cbocompany.SelectedValue), "")
        Call ComboLink(cboOffice, "office_id", "office_name", tbl_officecom, True)
    End Sub

End Class
