' Drives a form with an employee list tab and a detail tab, where the detail tab edits one
' employee's rows in a grid with month, year and salary combo columns. Loading reads host
' parameters and builds the month and year lookup tables for those combo columns. It also binds
' the employee grid and sets the toolbar for the list tab. Entering the detail tab opens the
' current employee row or starts new data, and the For...Name helpers fill the organisation name
' boxes from cached lookup lists. In the search panel, picking an office, division or department
' checks the next level, so that level's dropdown is filtered by the chosen parent. The paging
' buttons change the page number and call uiMstAbsen_Retrieve.
#Region " Imports "

Imports System.Data.OleDb


#End Region

Partial Public Class uiMstEmployeeabsen
    Inherits uiBase

#Region " Form Event "

    Private Sub uiMstEmployeeabsen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Removing the disabled page leaves the list at index 0 and the detail at index 1, which
        ' are the only two indexes ftabMain_SelectedIndexChanged handles.
        ftabMain.TabPages.Remove(ftabMain_Disabled)
        Dim bulanCollection As DataTable

        Dim rowBarang As DataRow

        bulanCollection = New DataTable()

        Dim tahunCollection As DataTable
        tahunCollection = New DataTable()
        Dim rowTahun As DataRow
        Dim Parameters As Collection = New Collection()

        ' Any exception inside this block ends the load at that step and is shown in a message
        ' box, so the toolbar state and combo bindings after it are not set.
        Try

            ' Host parameters are read only when the form runs inside a browser. Otherwise
            ' _PROGID, _SESSIONID and the company fields keep whatever values they already had.
            If Not Me.Browser Is Nothing Then

                Parameters = Me.GetParameterCollection(Me.Parameter)

                Me._PROGID = Me.GetValueFromParameter(Parameters, "PROGID")
                Me._SESSIONID = Me.GetValueFromParameter(Parameters, "SESSIONID")

                Me._company = Me.GetValueFromParameter(Parameters, "company")
                Me._company_CANBE_CHANGED = Me.GetBolValueFromParameter(Parameters, "company_CANBE_CHANGED")
                Me._company_CANBE_BROWSED = Me.GetBolValueFromParameter(Parameters, "company_CANBE_BROWSED")

            End If

            ' Month lookup for the detail grid's bulan combo column. The stored value is the month
            ' number as text, "1" to "12", and the name column holds the text to display.
            bulanCollection.Clear()
            bulanCollection.Columns.Add("bulan")
            bulanCollection.Columns.Add("name")
            rowBarang = bulanCollection.NewRow
            rowBarang("bulan") = "1"
            rowBarang("name") = "Januari"
            bulanCollection.Rows.Add(rowBarang)
            rowBarang = bulanCollection.NewRow
            rowBarang("bulan") = "2"
            rowBarang("name") = "Februari"
            bulanCollection.Rows.Add(rowBarang)
            rowBarang = bulanCollection.NewRow
            rowBarang("bulan") = "3"
            rowBarang("name") = "Maret"
            bulanCollection.Rows.Add(rowBarang)
            rowBarang = bulanCollection.NewRow
            rowBarang("bulan") = "4"
            rowBarang("name") = "April"
            bulanCollection.Rows.Add(rowBarang)
            rowBarang = bulanCollection.NewRow
            rowBarang("bulan") = "5"
            rowBarang("name") = "Mei"
            bulanCollection.Rows.Add(rowBarang)
            rowBarang = bulanCollection.NewRow
            rowBarang("bulan") = "6"
            rowBarang("name") = "Juni"
            bulanCollection.Rows.Add(rowBarang)
            rowBarang = bulanCollection.NewRow
            rowBarang("bulan") = "7"
            rowBarang("name") = "Juli"
            bulanCollection.Rows.Add(rowBarang)
            rowBarang = bulanCollection.NewRow
            rowBarang("bulan") = "8"
            rowBarang("name") = "Agustus"
            bulanCollection.Rows.Add(rowBarang)
            rowBarang = bulanCollection.NewRow
            rowBarang("bulan") = "9"
            rowBarang("name") = "September"
            bulanCollection.Rows.Add(rowBarang)
            rowBarang = bulanCollection.NewRow
            rowBarang("bulan") = "10"
            rowBarang("name") = "Oktober"
            bulanCollection.Rows.Add(rowBarang)
            rowBarang = bulanCollection.NewRow
            rowBarang("bulan") = "11"
            rowBarang("name") = "Nopember"
            bulanCollection.Rows.Add(rowBarang)
            rowBarang = bulanCollection.NewRow
            rowBarang("bulan") = "12"
            rowBarang("name") = "Desember"
            bulanCollection.Rows.Add(rowBarang)


            ' Year lookup from 2012 through next year, so a current year Y gives Y - 2012 + 2
            ' rows. Rows.Add(j) puts j into the first column, tahun, which is the column the combo
            ' binding uses for both value and display.
            tahunCollection.Clear()
            tahunCollection.Columns.Add("tahun")
            tahunCollection.Columns.Add("thn")
            For j As Integer = 2012 To (Date.Now.Year + 1)
                rowTahun = tahunCollection.NewRow
                rowTahun("tahun") = j
                rowTahun("thn") = j
                tahunCollection.Rows.Add(j)
            Next

            ' The employee grid shows tbl_MstEmployee, the same table the query builder clones for
            ' its column list.
            Me.DgvMstEmployee.DataSource = Me.tbl_MstEmployee
            ' True when the form is hosted as the browser's MainControl, or when it runs outside a
            ' browser in an application whose product name is not TransBrowser. The same test
            ' guards the page setting and the combo bindings, and tbl_Mstgaji filled here is the
            ' list the salary_id combo column is bound to below.
            If ((Not (Me.Browser Is Nothing)) And (Me.Name = "MainControl")) Or ((Me.Browser Is Nothing) And Not (Application.ProductName = "TransBrowser")) Then
                MergeProgramSetting(Me._PROGID)
                Me.DataFillFromCache(Me.tbl_Mstgaji, "gc_Mstgaji_SelectComboDefault", "", "")
            End If
            wsDataset.Url = Me.ServiceUrl
            ' FormatToolbarList converts bnpage and bntotalPages with CInt, so both must hold
            ' numbers by this point or the load stops in the Catch.
            Me.FormatToolbarList()
            If ((Not (Me.Browser Is Nothing)) And (Me.Name = "MainControl")) Or ((Me.Browser Is Nothing) And Not (Application.ProductName = "TransBrowser")) Then
                ' When the host test fails, Page keeps its earlier value and bnrow shows that
                ' instead.
                Me.Page = GetSetting("page")
            End If
            bnrow.Text = Page
            
            Me.InitLayoutUI()
            Me.BindingStop()
            Me.BindingStart()
            ' The initial buttons match the tab 0 state set in ftabMain_SelectedIndexChanged: only
            ' Load and Query are enabled.
            tbtnSave.Enabled = False
            tbtnDel.Enabled = False
            tbtnLoad.Enabled = True
            tbtnRowAdd.Enabled = False
            tbtnRowDel.Enabled = False
            tbtnQuery.Enabled = True

            If ((Not (Me.Browser Is Nothing)) And (Me.Name = "MainControl")) Or ((Me.Browser Is Nothing) And Not (Application.ProductName = "TransBrowser")) Then
                ' The three combo columns of DgvMstabsen draw on tbl_Mstgaji, the month table and
                ' the year table. Outside the host test none of them gets a lookup list.
                Me.CreateDataGridViewComboBinding(Me.DgvMstabsen, "salary_id", "salary_id", "salary_name", Me.tbl_Mstgaji)
                Me.CreateDataGridViewComboBinding(Me.DgvMstabsen, "bulan", "bulan", "name", bulanCollection)
                Me.CreateDataGridViewComboBinding(Me.DgvMstabsen, "tahun", "tahun", "tahun", tahunCollection)
            End If



        Catch ex As Exception
            MessageBox.Show(ex.Message, "Master Employee Absen: uiMstEmployeeabsen_Load()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged
        ' Index 0 is the employee list, where only browsing and querying are allowed. Index 1 is
        ' the detail tab, which enables Save and row add and delete, and the lighter WhiteSmoke
        ' colour moves to the active page.
        Select Case ftabMain.SelectedIndex
            Case 0
                tbtnSave.Enabled = False
                tbtnDel.Enabled = False
                tbtnLoad.Enabled = True
                tbtnQuery.Enabled = True
                tbtnRowAdd.Enabled = False
                tbtnRowDel.Enabled = False

                ftabMain.TabPages(0).BackColor = Color.WhiteSmoke
                ftabMain.TabPages(1).BackColor = Color.Gainsboro
            Case 1
                tbtnSave.Enabled = True
                tbtnDel.Enabled = False
                tbtnLoad.Enabled = False
                tbtnQuery.Enabled = False
                tbtnRowAdd.Enabled = True
                tbtnRowDel.Enabled = True

                ftabMain.TabPages(0).BackColor = Color.Gainsboro
                ftabMain.TabPages(1).BackColor = Color.WhiteSmoke
                ' Entering the detail tab opens the employee at the grid's current row index. With
                ' no current row, for example when the list is empty, a new record is started
                ' instead.
                If Not Me.DgvMstEmployee.CurrentRow Is Nothing Then
                    Me.uiMstAbsen_OpenRow(Me.DgvMstEmployee.CurrentRow.Index)
                Else
                    Me.uiMstAbsen_NewData()
                End If
        End Select
    End Sub

    Private Sub ftabMain_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles ftabMain.Selecting
        Select Case ftabMain.SelectedIndex
            Case 0
            Case 1
        End Select
    End Sub

    Private Sub DgvMstEmployee_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstEmployee.CellDoubleClick
        ' Header cells report -1 for the row or column, so double-clicks on them do nothing.
        If ((e.ColumnIndex < 0) Or (e.RowIndex < 0)) Then
            Return
        End If

        If (Not Me.DgvMstEmployee.CurrentRow Is Nothing) Then
            ' Setting the index raises SelectedIndexChanged, which opens the row. If the detail
            ' tab is already selected the index does not change, and the row is not reopened.
            ftabMain.SelectedIndex = 1
        End If
    End Sub

    ''' <summary>
    ''' Lets the user pick an employee in a dialog, copies the returned fields into the detail
    ''' boxes, resolves the organisation names and then loads that employee's detail rows. Errors
    ''' from the detail load are shown in a message box rather than raised, so the function returns
    ''' True whenever that load runs.
    ''' </summary>
    Public Overridable Function Load_Employee() As Boolean
        Dim company_id As String
        Dim tempCollection As Collection
        Dim temp As Object
        Dim department_id As String
        Dim division_id As String
        Dim office_id As String
        Dim unit_id As String
        Dim grade_id As String
        Dim position_id As String
        ' Open_Employee returns a Collection keyed by field name, or Nothing. On Nothing the boxes
        ' are left as they were, and the detail rows still load for the id already in
        ' obj_Employee_id.
        temp = Me.Open_Employee(obj_Employee_id.Text)
        If Not (temp Is Nothing) Then
            tempCollection = CType(temp, Microsoft.VisualBasic.Collection)
            ' The For...Name calls below resolve these ids, and any empty or "0" id clears its own
            ' id and name boxes.
            company_id = CType(tempCollection.Item("company_id"), String)
            office_id = CType(tempCollection.Item("office_id"), String)
            division_id = CType(tempCollection.Item("division_id"), String)
            department_id = CType(tempCollection.Item("department_id"), String)
            unit_id = CType(tempCollection.Item("unit_id"), String)
            grade_id = CType(tempCollection.Item("grade_id"), String)
            position_id = CType(tempCollection.Item("position_id"), String)
            Me.obj_Employee_id.Text = CType(tempCollection.Item("employee_id"), String)
            Me.obj_Employee_name.Text = CType(tempCollection.Item("employee_name"), String)
            Me.obj_Employee_personalid.Text = CType(tempCollection.Item("employee_personalid"), String)
            Me.obj_Employee_entrydate.Text = CType(tempCollection.Item("employee_entrydate"), String)
            Me.obj_Company_id.Text = company_id
            Me.obj_Office_id.Text = office_id
            Me.obj_Division_id.Text = division_id
            Me.obj_Department_id.Text = department_id
            Me.obj_Unit_id.Text = unit_id
            Me.obj_Grade_id.Text = grade_id
            Me.obj_Position_id.Text = position_id

            Me.ForCompanyName(company_id)
            Me.ForOfficeName(office_id)
            Me.ForDivisionName(division_id)
            Me.ForDepartmentName(department_id)
            Me.ForUnitName(unit_id)
            Me.ForGradeName(grade_id)
            Me.ForPositionName(position_id)

        End If


        Dim oleDBConnection As OleDbConnection
        oleDBConnection = New OleDbConnection(DSN)
        ' The arrow cursor is restored after the Try block, and that line is reached even when the
        ' detail load fails, because the exception is caught.
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Detail rows are read for whatever id the box holds after the dialog step, whether
            ' the dialog changed it or not.
            Me.uiMstAbsen_OpenRowDetil(Me.obj_Employee_id.Text, oleDBConnection)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Master Employee Absen: uiMstEmployeeTraining_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
        End Try
        Me.Cursor = Cursors.Arrow
        Return True
    End Function
    ''' <summary>
    ''' Shows the employee selection dialog centred on this form, preset with the given id through
    ''' dlgSetDataRequirementEmployee. It has no declared return type, so it returns Object, which
    ''' Load_Employee casts to a Collection.
    ''' </summary>
    Friend Function Open_Employee(ByRef employee_id As String)
        Dim dlgOpen_Employee As dlgSelect_Employee
        Dim temp As String
        dlgOpen_Employee = New dlgSelect_Employee
        temp = employee_id
        dlgOpen_Employee.ShowInTaskbar = False
        dlgOpen_Employee.StartPosition = FormStartPosition.CenterParent
        dlgOpen_Employee.MinimizeBox = False
        dlgOpen_Employee.MaximizeBox = False
        dlgOpen_Employee.dlgSetDataRequirementEmployee(employee_id)
        Return dlgOpen_Employee.OpenDialog(Me, Me, "")
    End Function

    ''' <summary>
    ''' Runs on the FormBeforeOpenRow event and resolves names from the ids in the employee grid's
    ''' current row, not from id. It needs a current row and all seven id columns in the grid;
    ''' without them the lookups throw.
    ''' </summary>
    Private Sub uiMstEmployeeTraining_FormBeforeOpenRow(ByRef id As Object) Handles Me.FormBeforeOpenRow
        Dim idx As Integer
        idx = Me.DgvMstEmployee.CurrentRow.Index
        Dim company_id As String
        Dim department_id As String
        Dim division_id As String
        Dim office_id As String
        Dim unit_id As String
        Dim grade_id As String
        Dim position_id As String

        company_id = CType(Me.DgvMstEmployee.Rows(idx).Cells.Item("company_id").Value, String)
        office_id = CType(Me.DgvMstEmployee.Rows(idx).Cells.Item("office_id").Value, String)
        division_id = CType(Me.DgvMstEmployee.Rows(idx).Cells.Item("division_id").Value, String)
        department_id = CType(Me.DgvMstEmployee.Rows(idx).Cells.Item("department_id").Value, String)
        unit_id = CType(Me.DgvMstEmployee.Rows(idx).Cells.Item("unit_id").Value, String)
        grade_id = CType(Me.DgvMstEmployee.Rows(idx).Cells.Item("grade_id").Value, String)
        position_id = CType(Me.DgvMstEmployee.Rows(idx).Cells.Item("position_id").Value, String)
        Me.ForCompanyName(company_id)
        Me.ForOfficeName(office_id)
        Me.ForDivisionName(division_id)
        Me.ForDepartmentName(department_id)
        Me.ForUnitName(unit_id)
        Me.ForGradeName(grade_id)
        Me.ForPositionName(position_id)
    End Sub

    ''' <summary>
    ''' An empty id or "0" means none is set, and the id and name boxes are cleared. Otherwise the name is
    ''' read from the cached company list. Single quotes are doubled so the filter literal stays
    ''' closed, e.g. ab'c becomes 'ab''c'. The first matching row is used, and no match makes
    ''' Rows(0) throw. The other For...Name functions below follow the same rules with their own
    ''' tables.
    ''' </summary>
    Private Function ForCompanyName(ByVal company_id As String) As Boolean
        Dim dt As DataTable = New DataTable
        Dim vwhere As String

        If (company_id = "") Or (company_id = "0") Then
            Me.obj_Company_id.Text = ""
            Me.obj_company_name.Text = ""
        Else
            vwhere = "company_id = '" & Replace(company_id, "'", "''") & "'"
            Me.DataFillFromCache(dt, "gc_MstCompany_SelectComboDefault", vwhere, "")
            Me.obj_company_name.Text = CType(dt.Rows(0).Item("company_name"), String)
        End If
        Return True
    End Function

    Private Function ForOfficeName(ByVal office_id As String) As Boolean
        Dim dt As DataTable = New DataTable
        Dim vwhere As String

        If (office_id = "") Or (office_id = "0") Then
            Me.obj_Office_id.Text = ""
            Me.obj_office_name.Text = ""
        Else
            vwhere = "office_id = '" & Replace(office_id, "'", "''") & "'"
            Me.DataFillFromCache(dt, "gc_MstOffice_SelectComboDefault", vwhere, "")
            Me.obj_office_name.Text = CType(dt.Rows(0).Item("office_name"), String)
        End If
        Return True
    End Function

    Private Function ForDivisionName(ByVal division_id As String) As Boolean
        Dim dt As DataTable = New DataTable
        Dim vwhere As String

        If (division_id = "") Or (division_id = "0") Then
            Me.obj_Division_id.Text = ""
            Me.obj_Division_name.Text = ""
        Else
            vwhere = "division_id = '" & Replace(division_id, "'", "''") & "'"
            Me.DataFillFromCache(dt, "gc_MstDivision_SelectComboDefault", vwhere, "")
            Me.obj_Division_name.Text = CType(dt.Rows(0).Item("division_name"), String)
        End If

        Return True
    End Function

    Private Function ForDepartmentName(ByVal department_id As String) As Boolean
        Dim dt As DataTable = New DataTable
        Dim vwhere As String

        If (department_id = "") Or (department_id = "0") Then
            Me.obj_Department_id.Text = ""
            Me.obj_Department_name.Text = ""
        Else
            vwhere = "department_id = '" & Replace(department_id, "'", "''") & "'"
            Me.DataFillFromCache(dt, "gc_MstDepartment_SelectComboDefault", vwhere, "")
            Me.obj_Department_name.Text = CType(dt.Rows(0).Item("department_name"), String)
        End If
        Return True
    End Function

    Private Function ForUnitName(ByVal unit_id As String) As Boolean
        Dim dt As DataTable = New DataTable
        Dim vwhere As String

        If (unit_id = "") Or (unit_id = "0") Then
            Me.obj_Unit_id.Text = ""
            Me.obj_Unit_name.Text = ""
        Else
            vwhere = "unit_id = '" & Replace(unit_id, "'", "''") & "'"
            Me.DataFillFromCache(dt, "gc_MstUnit_SelectComboDefault", vwhere, "")
            Me.obj_Unit_name.Text = CType(dt.Rows(0).Item("unit_name"), String)
        End If
        Return True
    End Function

    Private Function ForGradeName(ByVal grade_id As String) As Boolean
        Dim dt As DataTable = New DataTable
        Dim vwhere As String

        If (grade_id = "") Or (grade_id = "0") Then
            Me.obj_Grade_id.Text = ""
            Me.obj_Grade_name.Text = ""
        Else
            vwhere = "grade_id = '" & Replace(grade_id, "'", "''") & "'"
            Me.DataFillFromCache(dt, "gc_MstGrade_SelectComboDefault", vwhere, "")
            Me.obj_Grade_name.Text = CType(dt.Rows(0).Item("grade_name"), String)
        End If
        Return True
    End Function

    Private Function ForPositionName(ByVal position_id As String) As Boolean
        Dim dt As DataTable = New DataTable
        Dim vwhere As String

        If (position_id = "") Or (position_id = "0") Then
            Me.obj_Position_id.Text = ""
            Me.obj_Position_name.Text = ""
        Else
            vwhere = "position_id = '" & Replace(position_id, "'", "''") & "'"
            Me.DataFillFromCache(dt, "gc_MstPosition_SelectComboDefault", vwhere, "")
            Me.obj_Position_name.Text = CType(dt.Rows(0).Item("position_name"), String)
        End If
        Return True
    End Function


#End Region


#Region "Click Advanced Search And Else "
    ''' <summary>
    ''' The text box follows value: white and enabled when True, grey and disabled when False. The
    ''' chk argument is not read.
    ''' </summary>
    Private Function chkSearch(ByVal chk As System.Windows.Forms.CheckBox, ByVal value As Boolean, ByVal txt As System.Windows.Forms.TextBox) As Boolean
        If (value = True) Then
            txt.BackColor = Color.White
            txt.Enabled = True
        Else
            txt.BackColor = Color.Gainsboro
            txt.Enabled = False
        End If

    End Function

    ''' <summary>
    ''' The combo is enabled and white only while its checkbox is checked, and grey and disabled
    ''' otherwise.
    ''' </summary>
    Private Sub chkCheckedCmb(ByVal chk As System.Windows.Forms.CheckBox, ByVal cmb As System.Windows.Forms.ComboBox)

        If (chk.Checked = True) Then

            cmb.Enabled = True
            cmb.BackColor = Color.White
        Else

            cmb.Enabled = False
            cmb.BackColor = Color.Gainsboro
        End If
    End Sub

    ''' <summary>
    ''' Applies the same rule as chkCheckedCmb to a combo and a text box together.
    ''' </summary>
    Private Sub chkCheckedCmbTxt(ByVal chk As System.Windows.Forms.CheckBox, ByVal cmb As System.Windows.Forms.ComboBox, _
                                         ByVal txt As System.Windows.Forms.TextBox)

        If (chk.Checked = True) Then
            txt.Enabled = True
            txt.BackColor = Color.White
            cmb.Enabled = True
            cmb.BackColor = Color.White
        Else
            txt.Enabled = False
            txt.BackColor = Color.Gainsboro
            cmb.Enabled = False
            cmb.BackColor = Color.Gainsboro
        End If
    End Sub

    Private Sub chkCategories_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCategories.CheckedChanged
        chkCheckedCmb(Me.chkCategories, Me.cboCategories)
    End Sub

    Private Sub chkOffice_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOffice.CheckedChanged
        ' The enable here is overridden at once by chkCheckedCmb, so the combo ends up enabled
        ' only if the box is checked. The same holds for the division, department and unit
        ' handlers below.
        Me.cboOffice.Enabled = True
        chkCheckedCmb(Me.chkOffice, Me.cboOffice)

    End Sub

    Private Sub chkDivision_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDivision.CheckedChanged
        Me.cboDivision.Enabled = True
        chkCheckedCmb(Me.chkDivision, Me.cboDivision)

    End Sub

    Private Sub chkDepartment_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDepartment.CheckedChanged
        Me.cboDepartment.Enabled = True
        chkCheckedCmb(Me.chkDepartment, Me.cboDepartment)

    End Sub
    Private Sub chkUnit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUnit.CheckedChanged
        Me.cboUnit.Enabled = True
        chkCheckedCmb(Me.chkUnit, Me.cboUnit)
    End Sub

    ''' <summary>
    ''' The office list is refilled from the cache every time the drop-down opens, so it shows all
    ''' offices with no parent filter.
    ''' </summary>
    Private Sub cboOffice_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboOffice.DropDown
        Me.cboOffice.Enabled = True
        Me.DataFillFromCache(Me.tbl_MstEmployee_office_search, "gc_MstOffice_SelectComboDefault", "", "")
        Me.ComboLink(Me.cboOffice, "office_id", "office_name", Me.tbl_MstEmployee_office_search, True)
    End Sub

    Private Sub cboDivision_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDivision.DropDown
        ' With the office filter checked, divisions are limited to the selected office and to rows
        ' with isdisabled=0; otherwise all non-disabled divisions are listed. For office 5 the
        ' filter reads office_id='5' and isdisabled=0.
        If (Me.chkOffice.Checked = True) Then
            Me.cboDivision.Enabled = True
            Me.DataFillFromCache(Me.tbl_MstEmployee_division_search, "gc_Mstdivision_SelectComboDefault", String.Format("office_id='{0}' and isdisabled=0", Me.cboOffice.SelectedValue), "")
            Me.ComboLink(Me.cboDivision, "division_id", "division_name", Me.tbl_MstEmployee_division_search, True)
        Else
            Me.cboDivision.Enabled = True '** Set lock False
            Me.DataFillFromCache(Me.tbl_MstEmployee_division_search, "gc_Mstdivision_SelectComboDefault", " isdisabled=0", "")
            Me.ComboLink(Me.cboDivision, "division_id", "division_name", Me.tbl_MstEmployee_division_search, True)
        End If
    End Sub

    Private Sub cboDepartment_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDepartment.DropDown
        ' Same cascade one level down: a checked division limits departments to the selected
        ' division.
        If (Me.chkDivision.Checked = True) Then
            Me.cboDepartment.Enabled = True
            Me.DataFillFromCache(Me.tbl_MstEmployee_department_search, "gc_Mstdepartment_SelectComboDefault", String.Format("division_id='{0}' and isdisabled=0", Me.cboDivision.SelectedValue), "")
            Me.ComboLink(Me.cboDepartment, "department_id", "department_name", Me.tbl_MstEmployee_department_search, True)
        Else
            Me.cboDepartment.Enabled = True '** Set lock False
            Me.DataFillFromCache(Me.tbl_MstEmployee_department_search, "gc_Mstdepartment_SelectComboDefault", " isdisabled=0", "")
            Me.ComboLink(Me.cboDepartment, "department_id", "department_name", Me.tbl_MstEmployee_department_search, True)
        End If
    End Sub

    Private Sub cboUnit_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboUnit.DropDown
        ' Same cascade for units: a checked department limits units to the selected department.
        If (Me.chkDepartment.Checked = True) Then
            Me.cboUnit.Enabled = True
            Me.DataFillFromCache(Me.tbl_MstEmployee_unit_search, "gc_Mstunit_SelectComboDefault", String.Format("department_id='{0}' and isdisabled=0", Me.cboDepartment.SelectedValue), "")
            Me.ComboLink(Me.cboUnit, "unit_id", "unit_name", Me.tbl_MstEmployee_unit_search, True)
        Else
            Me.cboUnit.Enabled = True '** Set lock False
            Me.DataFillFromCache(Me.tbl_MstEmployee_unit_search, "gc_Mstunit_SelectComboDefault", " isdisabled=0", "")
            Me.ComboLink(Me.cboUnit, "unit_id", "unit_name", Me.tbl_MstEmployee_unit_search, True)
        End If
    End Sub

    Private Sub cboOffice_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboOffice.SelectedValueChanged
        ' Choosing an office checks the division box, whose CheckedChanged enables cboDivision.
        ' Each pick enables only the next level, in the order office, division, department, unit.
        Me.chkDivision.Checked = True
    End Sub

    Private Sub cboDivision_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDivision.SelectedValueChanged
        Me.chkDepartment.Checked = True
    End Sub

    Private Sub cboDepartment_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDepartment.SelectedValueChanged
        Me.chkUnit.Checked = True
    End Sub


    Private Sub cboCategories_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCategories.SelectedValueChanged
        ' Picking a category enables the search text box and turns it white.
        Me.txtSearch.Enabled = True
        Me.txtSearch.BackColor = Color.White
    End Sub

    Private Sub chkAdvSearch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAdvSearch.CheckedChanged
        ' Both branches pass the checkbox's own state, so the advanced search box is enabled
        ' exactly while it is checked.
        If (Me.chkAdvSearch.Checked = True) Then
            chkSearch(Me.chkAdvSearch, True, Me.txtAdvSearch)
        Else
            chkSearch(Me.chkAdvSearch, False, Me.txtAdvSearch)

        End If
    End Sub
    

    ''' <summary>
    ''' The builder opens only when the employee table has columns, and it gets a Clone, which carries
    ''' the columns but no data. When the table has none, result keeps the advanced search text.
    ''' </summary>
    Private Sub lnkBuilder_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkBuilder.LinkClicked
        Dim dlgBuilder As dlgQueryBuilder
        Dim temp As String
        Dim result As String

        dlgBuilder = New dlgQueryBuilder
        result = Me.txtAdvSearch.Text
        If (Not Me.tbl_MstEmployee.Columns.Count = 0) Then
            dlgBuilder.ShowInTaskbar = False
            dlgBuilder.StartPosition = FormStartPosition.CenterParent
            dlgBuilder.Init(Me.txtAdvSearch.Text, Me.tbl_MstEmployee.Clone)
            result = dlgBuilder.OpenDialog(Me)
        End If
        Me.txtAdvSearch.Text = result
    End Sub

    ''' <summary>
    ''' Public entry that stores a dataset and two flags into the fields mdataset, finish and
    ''' worker. It does no UI work itself.
    ''' </summary>
    Public Sub receiveThread(ByVal mds As System.Data.DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        mdataset = mds
        finish = mfinish
        worker = mworker
    End Sub

    Private Function FormatToolbarList() As Boolean
        bnList.Visible = True
        bnpage.Enabled = True
        bntotalPages.Enabled = True
        bnRefresh.Enabled = True

        ' A page of 0 is shown as 1, so the comparisons below never work from page 0.
        If (bnList.Items("bnpage").Text = 0) Then
            bnList.Items("bnpage").Text = 1
        End If

        ' On the last page Next and Last are disabled, and otherwise both are enabled. For page 2
        ' of 5, Next, Last, Previous and First are all enabled.
        If (CInt(bntotalPages.Text) = CInt(bnpage.Text)) Then
            Me.bnMoveLastItem.Enabled = False
            Me.bnMoveNextItem.Enabled = False


            bnMoveLastItem.Enabled = False
        Else
            Me.bnMoveLastItem.Enabled = True
            Me.bnMoveNextItem.Enabled = True


            bnMoveLastItem.Enabled = True
        End If

        ' Previous and First are enabled only above page 1.
        If (CInt(bnpage.Text) > 1) Then
            Me.bnMovePreviousItem.Enabled = True
            Me.bnMoveFirstItem.Enabled = True
        Else
            Me.bnMovePreviousItem.Enabled = False
            Me.bnMoveFirstItem.Enabled = False
        End If

    End Function

    Private Sub bnMoveNextItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveNextItem.Click
        ' The button is disabled while the retrieve runs, which blocks a second click from
        ' starting another. Finally turns it back on even after Exit Try or an exception, and the
        ' exception is swallowed without a message.
        bnMoveNextItem.Enabled = False
        Try
            ' For example, on page 3 of 3 the page stays at 3 and no retrieve runs.
            If (CInt(bnpage.Text) >= CInt(bntotalPages.Text)) Then Exit Try

            bnpage.Text = CStr(CInt(bnpage.Text) + 1)
            uiMstAbsen_Retrieve()

        Catch ex As Exception

        Finally : bnMoveNextItem.Enabled = True

        End Try
    End Sub


    Private Sub bnMovePreviousItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMovePreviousItem.Click
        bnMovePreviousItem.Enabled = False
        Try
            ' On page 1 the page stays at 1 and no retrieve runs.
            If (CInt(bnpage.Text) <= 1) Then Exit Try

            bnpage.Text = CStr(CInt(bnpage.Text) - 1)
            uiMstAbsen_Retrieve()

        Catch ex As Exception

        Finally : bnMovePreviousItem.Enabled = True

        End Try
    End Sub


    Private Sub bnMoveLastItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveLastItem.Click
        bnMoveLastItem.Enabled = False
        Try

            ' Last jumps straight to the total page count without a bounds check. A non-numeric
            ' total makes CInt throw, which the empty Catch swallows.
            bnpage.Text = CStr(CInt(bntotalPages.Text))
            uiMstAbsen_Retrieve()

        Catch ex As Exception

        Finally : bnMoveLastItem.Enabled = True

        End Try
    End Sub


    Private Sub bnMoveFirstItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveFirstItem.Click
        bnMoveFirstItem.Enabled = False
        Try
            ' First always sets page 1 and retrieves, even when already on page 1.
            bnpage.Text = 1
            uiMstAbsen_Retrieve()

        Catch ex As Exception

        Finally : bnMoveFirstItem.Enabled = True

        End Try
    End Sub

    ''' <summary>
    ''' Refresh reruns the retrieve for the current page number without changing it.
    ''' </summary>
    Private Sub bnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnRefresh.Click
        uiMstAbsen_Retrieve()
    End Sub

#End Region

    Private Sub DgvMstabsen_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstabsen.CellContentClick

    End Sub

    Private Sub DgvMstabsen_CellErrorTextChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstabsen.CellErrorTextChanged

    End Sub

    ''' <summary>
    ''' Handling DataError stops DataGridView from showing its default error dialog. Bad cell
    ''' values, such as a combo value missing from its list, therefore pass without any message.
    ''' </summary>
    Private Sub DgvMstabsen_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DgvMstabsen.DataError

    End Sub

    ''' <summary>
    ''' These delegate types have the same signatures as the form events this class handles, such as
    ''' FormBeforeOpenRow with its ByRef id.
    ''' </summary>
    Public Delegate Sub FormAfterDeleteEventHandler(ByRef id As Object)
    Public Delegate Sub FormAfterOpenRowEventHandler(ByRef id As Object)
    Public Delegate Sub FormAfterSaveEventHandler(ByRef id As Object, ByVal result As uiBase.FormSaveResult)
    Public Delegate Sub FormBeforeDeleteEventHandler(ByRef id As Object)
    Public Delegate Sub FormBeforeNewEventHandler()
    Public Delegate Sub FormBeforeOpenRowEventHandler(ByRef id As Object)
    Public Delegate Sub FormBeforeSaveEventHandler(ByRef id As Object)
End Class
