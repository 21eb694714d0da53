' A dialog that collects one employee mutation as a one-row DataTable. The mutation type decides
' which input group is enabled: for "Permanent", the employee type and type detail; for any other
' type, the structure combos (company, office, division, department, unit, grade, position). Both
' cases also take the SK number, two dates and a description. Load fills every combo with an
' unfiltered list. Each child combo's DropDown handler refills it using the parent's current
' value, and each parent's SelectionChangeCommitted clears its children. OK_Button_Click builds
' the row in the shape matching the type and hands it back through myRetObj under the key
' "tblComp".
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms

Public Class dlgSelect_Mutation
    Inherits dlgBase

    Private mDataFiller As clsDataFiller
    Dim tbl_Employee As DataTable = clsDataset.CreateTblMstEmployee()
    ''' <summary>
    ''' Load clears this table and then adds one blank row to it through the form's BindingContext.
    ''' </summary>
    Dim tbl_Employee_temp As DataTable = clsDataset.CreateTblMstEmployee()
    ''' <summary>
    ''' Each of these tables feeds one combo. Load fills it with an unfiltered query, and the
    ''' combo's DropDown handler refills the same table with a filtered query and calls ComboLink
    ''' again.
    ''' </summary>
    Dim tbl_MstEmployee_company As New DataTable
    Dim tbl_MstEmployee_directorat As New DataTable
    Dim tbl_MstEmployee_office As New DataTable
    Dim tbl_MstEmployee_division As New DataTable
    Dim tbl_MstEmployee_department As New DataTable
    Dim tbl_MstEmployee_unit As New DataTable
    Dim tbl_MstEmployee_subunit As New DataTable
    Dim tbl_MstEmployee_location As New DataTable
    Dim tbl_MstEmployee_grade As New DataTable
    Dim tbl_MstEmployee_position As New DataTable
    Dim tbl_Mst_gradecode As New DataTable
    Dim tbl_Mstlocation As New DataTable
    Dim tbl_MstEmployeetype_id As New DataTable
    Dim tbl_MstEmployeetypedetail_id As New DataTable
    Dim tbl_MstEmployee_mutation As New DataTable
    Dim tbl_MstSubUnit As New DataTable
    ''' <summary>
    ''' Set only through dlgSetDataRequirementEmployee.
    ''' </summary>
    Private mRequirement As String

    ''' <summary>
    ''' Rebuilds the employee grid's column set from scratch. It shows identity, dates, gender and
    ''' organisation ids, and hides the personal and audit fields.
    ''' </summary>
    Private Function FormatDgvMstEmployee(ByRef objDgv As DataGridView) As Boolean

        'untuk mengatur lebar kolom x

        CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "department_createby", "department_createby", "department_createby", 100)


        'Add Columns To DataGridView
        With objDgv
            ' Clearing first lets the method run more than once without duplicating columns.
            .Columns.Clear()
            .Columns.AddRange(New DataGridViewColumn() _
            {
              CreateDataGridViewColumn(New DataGridViewCheckBoxColumn(), "check", "Select", "check", 100),
              CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "employee_id", "ID", "employee_id", 100), _
              CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "employee_name", "Name", "employee_name", 100),
              CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "employee_personalid", "NIK", "employee_personalid", 100),
              CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "employee_entrydate", "Entry Date", "employee_entrydate", 125),
              CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "employee_outdate", "Out date", "employee_outdate", 125),
              CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "employee_placeofbirthid", "Place of Birth ID", "employee_placeofbirthid", 200),
              CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "employee_dateofbirth", "Date of birth", "employee_dateofbirth", 200),
              CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "employee_gender", "Gender", "employee_gender", 100),
              CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "employee_religion", "Religion", "employee_religion", 100),
              CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "employee_maritalstatus", "Marital Status", "employee_maritalstatus", 150),
              CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "employee_bloodtype", "Blood type", "employee_bloodtype", 100),
              CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "employee_citizenship", "Citizenship", "employee_citizenship", 100),
              CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "employee_height", "Height", "employee_height", 100),
              CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "employee_weight", "Weight", "employee_weight", 100),
              CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "employee_jamsostek", "No Jamsostek", "employee_jamsostek", 100),
              CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "employee_address1", "Address 1", "employee_address1", 100),
              CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "employee_address2", "Address 2", "employee_address2", 100),
              CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "employee_notelp1", "Notelp 1", "employee_notelp1", 100),
              CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "employee_notelp2", "Notelp 2", "employee_notelp2", 100),
              CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "employee_npwp", "Npwp", "employee_npwp", 100),
              CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "division_id", "Division", "division_id", 100),
              CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "department_id", "Department", "department_id", 100),
              CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "unit_id", "Unit", "unit_id", 100),
              CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "grade_id", "Grade", "grade_id", 100),
              CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "race_id", "Race ID", "race_id", 100),
              CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "employee_photo", "Photo", "employee_photo", 100),
              CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "position_id", "Position", "position_id", 100),
              CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "employee_deleted", "Deleted", "employee_deleted", 100),
              CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "employeetype_id", "Status", "employeetype_id", 100),
              CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "employeetypedetail_id", "Status Detail", "employeetypedetail_id", 100),
              CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "ptkp_id", "Ptkp", "ptkp_id", 100),
              CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "office_id", "Office", "office_id", 100),
              CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "company_id", "Company", "company_id", 100),
              CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "employee_jamsostekflag", "Jamsostek", "employee_jamsostekflag", 100),
              CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "employee_createdate", "Create date", "employee_createdate", 100),
              CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "employee_modifyby", "Modify by", "employee_modifyby", 100),
              CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "employee_modifydate", "Modify date", "employee_modifydate", 100),
              CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "employee_createby", "Create by", "employee_createby", 100)
              })
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ' These lookups go by column name, so each string must match a name given in the
            ' AddRange list above. A name that doesn't match returns Nothing, and setting Visible
            ' on it throws.
            .Columns("employee_religion").Visible = False
            .Columns("employee_maritalstatus").Visible = False
            .Columns("employee_bloodtype").Visible = False
            .Columns("employee_citizenship").Visible = False
            .Columns("employee_height").Visible = False
            .Columns("employee_weight").Visible = False
            .Columns("employee_jamsostek").Visible = False
            .Columns("employee_address1").Visible = False
            .Columns("employee_address2").Visible = False
            .Columns("employee_notelp1").Visible = False
            .Columns("employee_notelp2").Visible = False
            .Columns("employee_npwp").Visible = False
            .Columns("employee_jamsostekflag").Visible = False
            .Columns("employee_createdate").Visible = False
            .Columns("employee_modifyby").Visible = False
            .Columns("employee_modifydate").Visible = False
            .Columns("employee_createby").Visible = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeRows = False
            ' With auto-generation off, binding a DataTable shows only the columns defined above,
            ' even when the table has more fields.
            .AutoGenerateColumns = False
            .ReadOnly = True
            ' With full-row selection, a click selects the whole employee row rather than a single
            ' cell.
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
        End With

    End Function

    ''' <summary>
    ''' Called last in the Load handler, after every combo is filled and the blank row is added.
    ''' </summary>
    Private Function InitLayoutUI() As Boolean

    End Function

    ''' <summary>
    ''' Only stores the given id in mRequirement; no query or control is touched here.
    ''' </summary>
    Public Function dlgSetDataRequirementEmployee(ByVal requirement_id As String) As Boolean
        mRequirement = requirement_id
    End Function

    ''' <summary>
    ''' Builds the result for the caller. Its columns depend on whether the mutation type reads
    ''' exactly "Permanent", and the result is returned as a Collection in myRetObj.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' DirectCast throws InvalidCastException if sender is not a Button. This handler is wired
        ' only to OK_Button.Click, so the cast holds.
        Dim objButton As System.Windows.Forms.Button = DirectCast(sender, System.Windows.Forms.Button)

        Dim objReturn As New Collection
        Dim tbl_return As New DataTable
        Dim row As DataRow
        Dim Grade_id As String
        ' Only OK_Button is wired here, so this test passes on each click. If another button
        ' reached this code, tbl_return would be returned with no columns and no rows.
        If objButton.Name = "OK_Button" Then
            ' The test is an exact, case-sensitive match on the combo text. Because obj_mutation
            ' uses general_name as both value and display, the text is the stored name.
            If obj_mutation.Text <> "Permanent" Then
                tbl_return.Clear()
                ' Columns added without a type default to String, so every value below is stored
                ' as text or as a null.
                tbl_return.Columns.Add("employeemutation_type")
                tbl_return.Columns.Add("employeemutation_sk")
                tbl_return.Columns.Add("office_id")
                tbl_return.Columns.Add("division_id")
                tbl_return.Columns.Add("department_id")
                tbl_return.Columns.Add("unit_id")
                tbl_return.Columns.Add("grade_id")
                tbl_return.Columns.Add("position_id")
                tbl_return.Columns.Add("employeemutation_effectivedate")
                tbl_return.Columns.Add("employeemutation_enddate")
                tbl_return.Columns.Add("employeemutation_description")
                ' NewRow only creates a row with this table's schema; it joins the table at
                ' Rows.Add.
                row = tbl_return.NewRow()
                row.Item("employeemutation_type") = obj_mutation.Text
                row.Item("employeemutation_sk") = obj_sk_no.Text
                ' The structure combos are read even if they were never opened. A department, unit
                ' or position is cleared when its parent is picked, so no stale child is returned.
                row.Item("office_id") = obj_Office_id.SelectedValue
                row.Item("division_id") = obj_Division_id.SelectedValue
                row.Item("department_id") = obj_Department_id.SelectedValue
                row.Item("unit_id") = obj_Unit_id.SelectedValue
                row.Item("grade_id") = obj_Grade_id.SelectedValue
                row.Item("position_id") = obj_Position_id.SelectedValue
                ' The dates are taken as the controls' displayed text, so they keep whatever
                ' format the controls show. Here the structure date becomes the effective date and
                ' the mutation date becomes the end date.
                row.Item("employeemutation_effectivedate") = obj_struktur_date.Text
                row.Item("employeemutation_enddate") = obj_Mutation_date.Text
                row.Item("employeemutation_description") = obj_description.Text
                tbl_return.Rows.Add(row)
            Else
                tbl_return.Clear()
                tbl_return.Columns.Add("employeemutation_type")
                tbl_return.Columns.Add("employeetype_id")
                tbl_return.Columns.Add("employeetypedetail_id")
                tbl_return.Columns.Add("employeecontract_startdate")
                tbl_return.Columns.Add("employeecontract_enddate")
                tbl_return.Columns.Add("employeemutation_sk")
                tbl_return.Columns.Add("employeecontract_description")
                row = tbl_return.NewRow()
                row.Item("employeemutation_type") = obj_mutation.Text
                ' SelectedValue comes from the employee type combo, whose list Load filled with
                ' the employeetype_id values.
                row.Item("employeetype_id") = obj_status_id.SelectedValue
                row.Item("employeetypedetail_id") = obj_statusdetail_id.SelectedValue
                row.Item("employeecontract_startdate") = obj_struktur_date.Text
                row.Item("employeecontract_enddate") = obj_Mutation_date.Text
                row.Item("employeemutation_sk") = obj_sk_no.Text
                row.Item("employeecontract_description") = obj_description.Text
                tbl_return.Rows.Add(row)
            End If
        End If
        ' Close does not leave the handler, so the Collection below is still built and assigned
        ' before the method returns.
        Me.Close()
        ' A copy is stored, so the caller gets its own table under the key "tblComp", separate
        ' from this local one.
        objReturn.Add(tbl_return.Copy, "tblComp", , )

        ' The caller reads the result from myRetObj, so the Collection must be assigned there
        ' before the dialog finishes closing.
        myRetObj = objReturn

        Me.Close()

    End Sub

    ''' <summary>
    ''' Leaves myRetObj unchanged and marks the dialog as cancelled, so the caller can tell it apart
    ''' from a confirmed choice.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills every combo before the user touches any of them. The filter argument passed to
    ''' DataFill is empty, so each list starts complete; the DropDown handlers narrow the child
    ''' lists later, once a parent is chosen.
    ''' </summary>
    Private Sub dlgSelect_Mutation_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Emptying the table first means the three BindingContext calls below leave exactly one
        ' row in it: 0 rows after Clear, 1 after AddNew.
        tbl_Employee_temp.Clear()
        frmUI.DataFill(tbl_MstEmployee_company, "gc_Mstcompany_SelectComboDefault", "", "")
        ComboLink(obj_Company_id, "company_id", "company_name", tbl_MstEmployee_company, True)
        frmUI.DataFill(tbl_MstEmployee_office, "gc_MstOffice_SelectComboDefault", "", "")
        ComboLink(obj_Office_id, "office_id", "office_name", tbl_MstEmployee_office, True)
        frmUI.DataFill(tbl_MstEmployee_division, "gc_Mstdivision_SelectComboDefault", "", "")
        ComboLink(obj_Division_id, "division_id", "division_name", tbl_MstEmployee_division, True)
        frmUI.DataFill(tbl_MstEmployee_department, "gc_Mstdepartment_SelectComboDefault", "", "")
        ComboLink(obj_Department_id, "department_id", "department_name", tbl_MstEmployee_department, True)
        frmUI.DataFill(tbl_MstEmployee_unit, "gc_Mstunit_SelectComboDefault", "", "")
        ComboLink(obj_Unit_id, "unit_id", "unit_name", tbl_MstEmployee_unit, True)
        frmUI.DataFill(tbl_MstEmployee_grade, "gc_Mstgrade_SelectComboDefault", "", "")
        ComboLink(obj_Grade_id, "grade_id", "grade_name", tbl_MstEmployee_grade, True)
        ' At load the position list comes from a mutation-specific procedure. Opening the combo
        ' later replaces it with the grade-filtered list from gc_Mstposition_SelectComboDefault.
        frmUI.DataFill(tbl_MstEmployee_position, "gc_MstPosition_SelectComboDefault_mutation", "", "")
        ComboLink(obj_Position_id, "position_id", "position_name", tbl_MstEmployee_position, True)
        frmUI.DataFill(tbl_MstEmployeetype_id, "gc_Mstemployeetype_SelectComboDefault", "", "")
        ComboLink(obj_status_id, "employeetype_id", "employeetype_name", tbl_MstEmployeetype_id, True)
        frmUI.DataFill(tbl_MstEmployeetypedetail_id, "gc_Mstemployeetypedetail_SelectComboDefault", "", "")
        ComboLink(obj_statusdetail_id, "employeetypedetail_id", "employeetypedetail_name", tbl_MstEmployeetypedetail_id, True)
        ' The mutation types are the general records whose general_type is 'Mutasi'. Their names
        ' later drive the Permanent/other split in the SelectedValueChanged handler and in
        ' OK_Button_Click.
        frmUI.DataFill(tbl_MstEmployee_mutation, "gcMstGeneral_Select", "general_type = 'Mutasi'", "")
        ComboLink(obj_mutation, "general_name", "general_name", tbl_MstEmployee_mutation, True)

        ' EndCurrentEdit commits any pending edit. AddNew then appends a new row and moves the
        ' table's currency manager onto it, and the second EndCurrentEdit commits that blank row.
        Me.BindingContext(tbl_Employee_temp).EndCurrentEdit()
        Me.BindingContext(tbl_Employee_temp).AddNew()
        Me.BindingContext(tbl_Employee_temp).EndCurrentEdit()
        InitLayoutUI()

    End Sub

    ''' <summary>
    ''' Reads the current selections into locals. It then assigns a new Collection to myRetObj
    ''' without adding anything to it, unlike the "tblComp" entry that OK_Button_Click stores.
    ''' </summary>
    Private Function dlgEmployee_Accept() As Boolean
        Dim objReturn As New Collection
        Dim sCompany As String = ""
        Dim sOffice As String = ""
        Dim sDivisi As String = ""
        Dim sAkses As String = ""
        Dim sDepartement As String = ""
        Dim sGerakan As String = ""
        Dim sLevel As String = ""
        Dim sUnit As String = ""
        Dim sPosisi As String = ""
        Dim sGrade As String = ""
        Dim sSubUnit As String = ""
        Dim sNoSk As String = ""
        Dim sStartDate As String = ""
        Dim sDescription As String = ""

        Dim retdiv As String
        Dim retdivid As String

        sGerakan = obj_mutation.Text
        ' With Option Explicit only, SelectedValue is converted implicitly to String here; an
        ' empty selection gives Nothing.
        sCompany = obj_Company_id.SelectedValue
        sOffice = obj_Office_id.SelectedValue
        sDivisi = obj_Division_id.SelectedValue
        sDepartement = obj_Department_id.SelectedValue
        sUnit = obj_Unit_id.SelectedValue
        sGrade = obj_Grade_id.SelectedValue
        sPosisi = obj_Position_id.SelectedValue
        sNoSk = obj_sk_no.Text
        sStartDate = obj_Mutation_date.Text
        sDescription = obj_description.Text
        ' myRetObj receives an empty Collection at this point, because none of the locals above
        ' are added to objReturn.
        myRetObj = objReturn
        Me.Close()
    End Function

    Private Sub chkName_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub chkNIK_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub obj_Office_id_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Office_id.DropDown
        ' Each DropDown refills its list from the current parent selection, so a changed parent
        ' shows up the next time the child is opened. A selected office is not reset when the
        ' company changes; department, unit and position are cleared when their parent is
        ' picked. With no company selected, the filter becomes company_id=''.
        frmUI.DataFill(tbl_MstEmployee_office, "gc_MstOffice_SelectComboDefault", String.Format("company_id='{0}'", Me.obj_Company_id.SelectedValue), "")
        ComboLink(obj_Office_id, "office_id", "office_name", tbl_MstEmployee_office, True)
    End Sub

    ''' <summary>
    ''' Divisions are filtered only by isdisabled=0, not by the chosen company or office, so any
    ''' enabled division can be picked.
    ''' </summary>
    Private Sub obj_Division_id_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Division_id.DropDown
        frmUI.DataFill(tbl_MstEmployee_division, "gc_Mstdivision_SelectComboDefault", " isdisabled=0 ", "")
        ComboLink(obj_Division_id, "division_id", "division_name", tbl_MstEmployee_division, True)
    End Sub

    Private Sub obj_Department_id_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Department_id.DropDown
        ' The department list is limited to the chosen division. For example, division "A" gives
        ' the filter "division_id='A' and isdisabled=0 ".
        frmUI.DataFill(tbl_MstEmployee_department, "gc_Mstdepartment_SelectComboDefault", String.Format("division_id='{0}' and isdisabled=0 ", obj_Division_id.SelectedValue), "")
        ComboLink(obj_Department_id, "department_id", "department_name", tbl_MstEmployee_department, True)
    End Sub

    Private Sub obj_Unit_id_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Unit_id.DropDown
        ' Unlike departments, units whose isdisabled is null also pass, because of the extra "or
        ' isdisabled is null". The plain isdisabled=0 test above leaves null rows out.
        frmUI.DataFill(tbl_MstEmployee_unit, "gc_Mstunit_SelectComboDefault", String.Format("department_id='{0}' and (isdisabled=0 or isdisabled is null) ", obj_Department_id.SelectedValue), "")
        ComboLink(obj_Unit_id, "unit_id", "unit_name", tbl_MstEmployee_unit, True)
    End Sub

    Private Sub obj_Position_id_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Position_id.DropDown
        ' Positions are filtered by the selected grade, so a grade should be picked before this
        ' combo is opened.
        frmUI.DataFill(tbl_MstEmployee_position, "gc_Mstposition_SelectComboDefault", String.Format("grade_id='{0}'", obj_Grade_id.SelectedValue), "")
        ComboLink(obj_Position_id, "position_id", "position_name", tbl_MstEmployee_position, True)
    End Sub

    Private Sub obj_Position_id_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles obj_Position_id.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only on a user's pick, not on these programmatic resets, so
    ''' clearing the children here does not start a cascade of events. Position is not tied to
    ''' division; it follows the grade.
    ''' </summary>
    Private Sub obj_Division_id_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Division_id.SelectionChangeCommitted
        ' SelectedIndex -1 leaves SelectedValue empty, so OK returns no department or unit until
        ' the user picks one again from the refreshed list.
        obj_Department_id.SelectedIndex = -1
        obj_Unit_id.SelectedIndex = -1
    End Sub

    Private Sub obj_Department_id_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Department_id.SelectionChangeCommitted
        ' A new department invalidates the unit, which the Unit DropDown filters by department_id.
        obj_Unit_id.SelectedIndex = -1
    End Sub

    Private Sub obj_Grade_id_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Grade_id.SelectionChangeCommitted
        ' The position list depends on grade_id, so a new grade drops the old position.
        obj_Position_id.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Detail types are filtered by the employee type currently chosen in obj_status_id. The list
    ''' is rebuilt each time it is opened, so a changed type shows up on the next open.
    ''' </summary>
    Private Sub obj_statusdetail_id_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_statusdetail_id.DropDown
        obj_statusdetail_id.Enabled = True
        frmUI.datafill(tbl_MstEmployeetypedetail_id, "gc_Mstemployeetypedetail_SelectComboDefault", String.Format("employeetype_id='{0}'", obj_status_id.SelectedValue), "")
        ComboLink(obj_statusdetail_id, "employeetypedetail_id", "employeetypedetail_name", tbl_MstEmployeetypedetail_id, True)
    End Sub

    ''' <summary>
    ''' Enables the input group that OK_Button_Click will read for the chosen mutation type. The two
    ''' groups are always set in opposite states, so only one group is editable at a time.
    ''' </summary>
    Private Sub obj_mutation_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles obj_mutation.SelectedValueChanged
        ' The same exact "Permanent" comparison is used in OK_Button_Click, so this enabled state
        ' matches the table shape that OK returns.
        If obj_mutation.Text = "Permanent" Then
            obj_status_id.Enabled = True
            obj_statusdetail_id.Enabled = True
            obj_Company_id.Enabled = False
            obj_Office_id.Enabled = False
            obj_Division_id.Enabled = False
            obj_Department_id.Enabled = False
            obj_Unit_id.Enabled = False
            obj_Grade_id.Enabled = False
            obj_Position_id.Enabled = False
        Else
            obj_status_id.Enabled = False
            obj_statusdetail_id.Enabled = False
            obj_Company_id.Enabled = True
            obj_Office_id.Enabled = True
            obj_Division_id.Enabled = True
            obj_Department_id.Enabled = True
            obj_Unit_id.Enabled = True
            obj_Grade_id.Enabled = True
            obj_Position_id.Enabled = True
        End If
    End Sub
End Class
