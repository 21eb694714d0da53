' Collects the target placement for an employee mutation and hands it back to the caller. On load,
' every combo box is filled through frmUI.DataFill and linked with ComboLink. Each dependent combo
' refills on DropDown, filtered by the current values of its parent combos. The chains are company
' to office, and directorat to division to department to unit to sub unit, with position filtered
' by five of these. OK packs the chosen values into a one-row table, stores a copy in a Collection
' under "tblComp", and leaves it in myRetObj before closing. Cancel only sets DialogResult.
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports EMPMUTASI.clsGlobal
Imports EMPMUTASI.clsDataset
Public Class dlgSelect_contract
    Inherits dlgBase

    Private mDataFiller As clsDataFiller
#Region "DataTable"
    Dim tbl_Employee As DataTable = CreateTblMstEmployee()

    ''' <summary>
    ''' Cleared on load, then given exactly one blank row through the form's BindingContext (see the
    ''' end of the Load handler).
    ''' </summary>
    Dim tbl_Employee_temp As DataTable = CreateTblMstEmployee()
    ''' <summary>
    ''' Each of these tables backs one combo box. The same instance is passed to DataFill again by
    ''' the drop-down handlers and then relinked, so the combo's source is never swapped for a
    ''' different table object.
    ''' </summary>
    Dim tbl_MstEmployee_company As New DataTable()
    Dim tbl_MstEmployee_directorat As New DataTable()
    Dim tbl_MstEmployee_office As New DataTable()
    Dim tbl_MstEmployee_division As New DataTable()
    Dim tbl_MstEmployee_department As New DataTable()
    Dim tbl_MstEmployee_unit As New DataTable()
    Dim tbl_MstEmployee_location As New DataTable()
    Dim tbl_MstEmployee_grade As New DataTable()
    Dim tbl_MstEmployee_position As New DataTable()
    Dim tbl_Mstlocation As New DataTable()
    Dim tbl_MstEmployee_mutation As New DataTable()
    Dim tbl_MstSubUnit As New DataTable()
#End Region
    Dim mRequirement As String 'dialog membutuhkan data base drp tabel apa
    ''' <summary>
    ''' Rebuilds the grid's columns from scratch. A "check" checkbox column comes first, followed by
    ''' text columns whose DataPropertyName equals the employee table column name. It then hides the
    ''' personal, contact and audit columns and locks the grid for full-row selection.
    ''' </summary>
    Private Function FormatDgvMstEmployee(ByRef objDgv As DataGridView) As Boolean

        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "department_createby", "department_createby", "department_createby", 100)

        ' Clearing first means a second call replaces the column set instead of appending another
        ' copy of every column.
        objDgv.Columns.Clear()
        objDgv.Columns.AddRange(New DataGridViewColumn() _
                                        {CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "check", "Select", "check", 100), _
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
                                         CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "subunit_id", "Sub Unit", "subunit_id", 100), _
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

        objDgv.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' Each name here must exactly match a name given in the AddRange above. Columns(name)
        ' returns Nothing for an unknown name, and setting Visible on it would throw.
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
        objDgv.AutoGenerateColumns = False
        ' ReadOnly on the grid applies to every cell, the "check" column included.
        objDgv.ReadOnly = True
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect

    End Function

    Private Function InitLayoutUI() As Boolean

    End Function

    ''' <summary>
    ''' Only records the requirement id in mRequirement; nothing else is loaded or changed here.
    ''' </summary>
    Public Function dlgSetDataRequirementEmployee(ByVal requirement_id As String) As Boolean
        mRequirement = requirement_id
    End Function

    ''' <summary>
    ''' Converts the value to text and doubles each single quote, so it can sit inside a quoted
    ''' literal in the filter strings below. Convert.ToString turns Nothing or DBNull into an empty
    ''' string, so an unselected combo yields ''. Example: O'Brien becomes O''Brien, giving
    ''' company_id='O''Brien'.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function

    ''' <summary>
    ''' Builds the result for the caller. It makes a one-row table of untyped string columns, one
    ''' per chosen field, and stores a copy of it in a Collection under the key "tblComp".
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim clsComp As New Microsoft.VisualBasic.Collection
        Dim btn As Button = CType(sender, Button)
        Dim tbl_Temp As New DataTable
        Dim row As DataRow

        ' The sender is cast to Button and checked by name. Any other sender skips the row
        ' building, and a table with no columns is still returned.
        If btn.Name = "OK_Button" Then
            tbl_Temp.Clear()
            tbl_Temp.Columns.Add("employeemutation_type")
            tbl_Temp.Columns.Add("company_id")
            tbl_Temp.Columns.Add("directorat_id")
            tbl_Temp.Columns.Add("office_id")
            tbl_Temp.Columns.Add("division_id")
            tbl_Temp.Columns.Add("department_id")
            tbl_Temp.Columns.Add("unit_id")
            tbl_Temp.Columns.Add("subunit_id")
            tbl_Temp.Columns.Add("location_id")
            tbl_Temp.Columns.Add("grade_id")
            tbl_Temp.Columns.Add("position_id")
            tbl_Temp.Columns.Add("employeemutation_effectivedate")
            tbl_Temp.Columns.Add("employeemutation_description")

            row = tbl_Temp.NewRow()
            ' Uses Text rather than SelectedValue because this combo is linked with general_name
            ' as both value and display (see Load), so the two are the same.
            row("employeemutation_type") = obj_mutation.Text
            row("company_id") = obj_Company_id.SelectedValue
            row("directorat_id") = obj_directorat_id.SelectedValue
            row("office_id") = obj_Office_id.SelectedValue
            row("division_id") = obj_Division_id.SelectedValue
            row("department_id") = obj_Department_id.SelectedValue
            row("unit_id") = obj_Unit_id.SelectedValue
            row("subunit_id") = obj_subsection_id.SelectedValue
            row("location_id") = cbowork.SelectedValue
            row("grade_id") = obj_Grade_id.SelectedValue
            row("position_id") = obj_Position_id.SelectedValue
            ' Taken as the control's displayed text, so the stored date string follows whatever
            ' format the control shows.
            row("employeemutation_effectivedate") = obj_Mutation_date.Text
            row("employeemutation_description") = obj_description.Text

            tbl_Temp.Rows.Add(row)

        End If

        ' Close does not end this handler. The lines below still run, so the Collection is built
        ' and assigned after the close is requested.
        Close()
        ' Copy gives the Collection its own table, independent of the local tbl_Temp. The caller
        ' must look it up by the key "tblComp".
        clsComp.Add(tbl_Temp.Copy, "tblComp")

        myRetObj = clsComp
        Me.Close()

    End Sub

    ''' <summary>
    ''' Sets DialogResult to Cancel and leaves myRetObj as it was.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' The first fill of each combo is unfiltered by parent, so it shows the full list. Directorat,
    ''' division, department, unit and sub unit are limited to isdisabled=0, and the mutation types
    ''' to general_type 'Mutasi'. The parent-based filters only take effect when a dependent combo
    ''' is dropped down.
    ''' </summary>
    Private Sub dlgSelect_Mutation_Load(ByVal sender As System.Object, ByVal e As EventArgs) Handles MyBase.Load
        tbl_Employee_temp.Clear()


        frmUI.DataFill(tbl_MstEmployee_company, "gc_Mstcompany_SelectComboDefault", "", "")
        ComboLink(obj_Company_id, "company_id", "company_name", tbl_MstEmployee_company, True)


        frmUI.DataFill(tbl_MstEmployee_directorat, "gc_Mstdirectorat_SelectComboDefault", "isdisabled=0", "")
        ComboLink(obj_directorat_id, "directorat_id", "directorat_name", tbl_MstEmployee_directorat, True)

        frmUI.DataFill(tbl_MstEmployee_office, "gc_MstOffice_SelectComboDefault", "", "")
        ComboLink(obj_Office_id, "office_id", "office_name", tbl_MstEmployee_office, True)

        frmUI.DataFill(tbl_MstEmployee_division, "gc_Mstdivision_SelectComboDefault", "isdisabled=0", "")
        ComboLink(obj_Division_id, "division_id", "division_name", tbl_MstEmployee_division, True)

        frmUI.DataFill(tbl_MstEmployee_department, "gc_Mstdepartment_SelectComboDefault", "isdisabled=0", "")
        ComboLink(obj_Department_id, "department_id", "department_name", tbl_MstEmployee_department, True)

        frmUI.DataFill(tbl_MstEmployee_unit, "gc_Mstunit_SelectComboDefault", "isdisabled=0", "")
        ComboLink(obj_Unit_id, "unit_id", "unit_name", tbl_MstEmployee_unit, True)

        frmUI.DataFill(tbl_Mstlocation, "gcMstLocation_Select", "", "")
        ComboLink(cbowork, "location_id", "location_name", tbl_Mstlocation, True)

        frmUI.DataFill(tbl_MstEmployee_grade, "gc_Mstgrade_SelectComboDefault", "", "")
        ComboLink(obj_Grade_id, "grade_id", "grade_name", tbl_MstEmployee_grade, True)

        frmUI.DataFill(tbl_MstEmployee_position, "gc_MstPosition_SelectComboDefault_mutation", "", "")
        ComboLink(obj_Position_id, "position_id", "position_name", tbl_MstEmployee_position, True)

        frmUI.DataFill(tbl_MstEmployee_mutation, "gcMstGeneral_Select", "general_type = 'Mutasi'", "")
        ' Value and display are both general_name, so the OK handler can read the mutation type
        ' from Text.
        ComboLink(obj_mutation, "general_name", "general_name", tbl_MstEmployee_mutation, True)


        frmUI.Datafill(tbl_MstSubUnit, "gc_MstSubUnit_SelectComboDefault", "isdisabled=0", "")
        ComboLink(obj_subsection_id, "subunit_id", "subunit_name", tbl_MstSubUnit, True)


        ' The first EndCurrentEdit commits any pending edit. AddNew then appends a blank row
        ' through the currency manager, and the second EndCurrentEdit commits it. Because the
        ' table was cleared at the start of Load, it ends up holding exactly one row.
        Me.BindingContext(tbl_Employee_temp).EndCurrentEdit()
        Me.BindingContext(tbl_Employee_temp).AddNew()
        Me.BindingContext(tbl_Employee_temp).EndCurrentEdit()
        InitLayoutUI()

    End Sub
    ''' <summary>
    ''' Reads the same controls as the OK handler into local strings. None of them is added to the
    ''' Collection, so myRetObj receives an empty Collection before the dialog closes.
    ''' </summary>
    Private Function dlgEmployee_Accept() As Boolean
        Dim clsComp As New Microsoft.VisualBasic.Collection
        Dim employeemutation_type As String = ""
        Dim company_id As String = ""
        Dim directorat_id As String = ""
        Dim office_id As String = ""
        Dim division_id As String = ""
        Dim department_id As String = ""
        Dim unit_id As String = ""
        Dim subunit_id As String = ""
        Dim grade_id As String = ""
        Dim location_id As String = ""
        Dim position_id As String = ""
        Dim employeemutation_effectivedate As String = ""
        Dim employeemutation_description As String = ""



        employeemutation_type = obj_mutation.Text
        ' These assignments rely on late conversion of SelectedValue to String. An unselected
        ' combo leaves the variable as Nothing rather than an empty string.
        company_id = obj_Company_id.SelectedValue
        directorat_id = obj_directorat_id.SelectedValue
        office_id = obj_Office_id.SelectedValue
        division_id = obj_Division_id.SelectedValue
        department_id = obj_Department_id.SelectedValue
        unit_id = obj_Unit_id.SelectedValue
        subunit_id = obj_subsection_id.SelectedValue
        grade_id = obj_Grade_id.SelectedValue
        location_id = cbowork.SelectedValue
        position_id = obj_Position_id.SelectedValue
        employeemutation_effectivedate = obj_Mutation_date.Text
        employeemutation_description = obj_description.Text

        myRetObj = clsComp
        Me.Close()
    End Function

    Private Sub chkName_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Private Sub chkNIK_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)

    End Sub


    ''' <summary>
    ''' Reloads the full list of enabled directorats with no parent filter, because directorat heads
    ''' its own chain.
    ''' </summary>
    Private Sub obj_directorat_id_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles obj_directorat_id.DropDown
        frmUI.DataFill(tbl_MstEmployee_directorat, "gc_Mstdirectorat_SelectComboDefault", "isdisabled=0", "")
        ComboLink(obj_directorat_id, "directorat_id", "directorat_name", tbl_MstEmployee_directorat, True)


    End Sub

    ''' <summary>
    ''' Lists only offices of the currently selected company. Choosing a different company does not
    ''' clear the office already chosen; the office list only refreshes on its next drop-down.
    ''' </summary>
    Private Sub obj_Office_id_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles obj_Office_id.DropDown
        frmUI.DataFill(tbl_MstEmployee_office, "gc_MstOffice_SelectComboDefault", String.Format("company_id='{0}'", SqlText(obj_Company_id.SelectedValue)), "")
        ComboLink(obj_Office_id, "office_id", "office_name", tbl_MstEmployee_office, True)
    End Sub

    ''' <summary>
    ''' Division depends on directorat. With no directorat selected, the filter becomes
    ''' directorat_id='' and isdisabled=0.
    ''' </summary>
    Private Sub obj_Division_id_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles obj_Division_id.DropDown
        frmUI.DataFill(tbl_MstEmployee_division, "gc_Mstdivision_SelectComboDefault", String.Format("directorat_id='{0}' and isdisabled=0 ", SqlText(obj_directorat_id.SelectedValue)), "")
        ComboLink(obj_Division_id, "division_id", "division_name", tbl_MstEmployee_division, True)
    End Sub

    ''' <summary>
    ''' Department depends on the division currently selected, which may itself be stale if the
    ''' directorat changed after the division was chosen.
    ''' </summary>
    Private Sub obj_Department_id_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles obj_Department_id.DropDown
        frmUI.DataFill(tbl_MstEmployee_department, "gc_Mstdepartment_SelectComboDefault", String.Format("division_id='{0}' and isdisabled=0 ", SqlText(obj_Division_id.SelectedValue)), "")
        ComboLink(obj_Department_id, "department_id", "department_name", tbl_MstEmployee_department, True)
    End Sub

    ''' <summary>
    ''' Unit is filtered by department, keeping the isdisabled=0 condition from the initial load.
    ''' </summary>
    Private Sub obj_Unit_id_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles obj_Unit_id.DropDown
        frmUI.DataFill(tbl_MstEmployee_unit, "gc_Mstunit_SelectComboDefault", String.Format("department_id='{0}' and isdisabled=0 ", SqlText(obj_Department_id.SelectedValue)), "")
        ComboLink(obj_Unit_id, "unit_id", "unit_name", tbl_MstEmployee_unit, True)
    End Sub


    ''' <summary>
    ''' Filters positions by directorat, office, division, department and unit; company and sub unit
    ''' are not part of this filter. The "a." prefix must match the alias used inside the query
    ''' behind the mutation position source. Example: directorat D1, office O1, division V1,
    ''' department P1, unit U1 give a.directorat_id='D1' and a.office_id='O1' and a.division_id='V1'
    ''' and a.department_id='P1' and a.unit_id='U1'.
    ''' </summary>
    Private Sub obj_Position_id_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles obj_Position_id.DropDown
        frmUI.DataFill(tbl_MstEmployee_position, "gc_MstPosition_SelectComboDefault_mutation", String.Format("a.directorat_id='{0}' and a.office_id='{1}' and a.division_id='{2}' and a.department_id='{3}' and a.unit_id='{4}'", SqlText(obj_directorat_id.SelectedValue), SqlText(obj_Office_id.SelectedValue), SqlText(obj_Division_id.SelectedValue), SqlText(obj_Department_id.SelectedValue), SqlText(obj_Unit_id.SelectedValue)), "")
        ComboLink(obj_Position_id, "position_id", "position_name", tbl_MstEmployee_position, True)
    End Sub

    ''' <summary>
    ''' Sub unit needs both department and unit, so a unit id is matched only within the selected
    ''' department. The OK handler reads this combo as subunit_id.
    ''' </summary>
    Private Sub obj_subsection_id_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles obj_subsection_id.DropDown
        frmUI.DataFill(tbl_MstSubUnit, "gc_MstSubUnit_SelectComboDefault", String.Format("department_id='{0}' and unit_id='{1}' and  isdisabled=0", SqlText(obj_Department_id.SelectedValue), SqlText(obj_Unit_id.SelectedValue)), "")
        ComboLink(obj_subsection_id, "subunit_id", "subunit_name", tbl_MstSubUnit, True)

    End Sub
End Class
