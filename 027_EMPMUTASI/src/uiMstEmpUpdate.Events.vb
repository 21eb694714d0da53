' Drives an employee maintenance screen that has a list tab and a detail tab. On load it reads its
' launch parameters, fills lookup tables from cache, binds them to the header combo boxes and to
' the combo columns of the mutation and contract grids, then sets the toolbar and paging bar.
' Switching tabs swaps which toolbar buttons are active, and entering the detail tab opens the
' current list row or starts new data. Each dependent combo refills its table on drop-down,
' filtered by the value chosen in its parent combo, so the chain company, office, division,
' department, unit and position only works when picked in that order. The search panel and the
' paging buttons follow the same pattern on their own tables and on the bnpage text.
Imports System.Data.SqlClient
Imports System.Web.Services.Protocols
Imports System.IO
Imports System.Drawing.Drawing2D
Partial Public Class uiMstEmpUpdate
    Inherits uiBase

    ''' <summary>
    ''' Setup runs in a fixed order: parameters, lookup fills, service URL, page size, list binding,
    ''' binding restart, toolbar defaults, grid combo columns and the paging bar. The lookup fills,
    ''' the page size and the grid combo columns run only when the host condition below is true.
    ''' </summary>
    Private Sub uiMstEmployee_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Removing the disabled page leaves only the list page at index 0 and the detail page at
        ' index 1, which are the two indexes the tab handlers switch on.
        ftabMain.TabPages.Remove(ftabMain_Disabled)

        Dim iCollection As New Collection

        'For new browse window
        If Not (Browser Is Nothing) Then
            ' These fields are read from Parameter only when a Browser is set. Otherwise they keep
            ' the values they already hold.
            iCollection = GetParameterCollection(Parameter)
            _PROGID = GetValueFromParameter(iCollection, "PROGID")
            _SESSIONID = GetValueFromParameter(iCollection, "SESSIONID")
            _company = GetValueFromParameter(iCollection, "company")
            _company_CANBE_CHANGED = GetBolValueFromParameter(iCollection, "company_CANBE_CHANGED")
            _company_CANBE_BROWSED = GetBolValueFromParameter(iCollection, "company_CANBE_BROWSED")
        End If

        ' The condition is true when the form is hosted in a browser as the control named
        ' "MainControl", or when it runs without a browser in an application whose product name is
        ' not "TransBrowser". When it is false, no lookup table is filled and no combo is bound
        ' here.
        If (Not (Browser Is Nothing) And Me.Name = "MainControl") Or (Browser Is Nothing And Application.ProductName <> "TransBrowser") Then

            MergeProgramSetting(_PROGID)
            ' The initial fills pass an empty filter, so each combo first lists every row of its
            ' cached source. The DropDown handlers later refill the same tables with a parent
            ' filter.
            DataFillFromCache(tbl_MstEmployee_company, "gc_Mstcompany_SelectComboDefault", "", "")

            ComboLink(obj_Company_id, "company_id", "company_name", tbl_MstEmployee_company, True)

            DataFillFromCache(tbl_MstEmployee_office, "gc_MstOffice_SelectComboDefault", "", "")
            ComboLink(obj_Office_id, "office_id", "office_name", tbl_MstEmployee_office, True)

            DataFillFromCache(tbl_MstEmployee_division, "gc_Mstdivision_SelectComboDefault", "", "")
            ComboLink(obj_Division_id, "division_id", "division_name", tbl_MstEmployee_division, True)

            DataFillFromCache(tbl_MstEmployee_department, "gc_Mstdepartment_SelectComboDefault", "", "")
            ComboLink(obj_Department_id, "department_id", "department_name", tbl_MstEmployee_department, True)

            DataFillFromCache(tbl_MstEmployee_unit, "gc_Mstunit_SelectComboDefault", "", "")
            ComboLink(obj_Unit_id, "unit_id", "unit_name", tbl_MstEmployee_unit, True)

            DataFillFromCache(tbl_MstEmployee_grade, "gc_Mstgrade_SelectComboDefault", "", "")
            ComboLink(obj_Grade_id, "grade_id", "grade_name", tbl_MstEmployee_grade, True)

            DataFillFromCache(tbl_MstEmployee_position, "gc_Mstposition_SelectComboDefault", "", "")
            ComboLink(obj_Position_id, "position_id", "position_name", tbl_MstEmployee_position, True)

            DataFillFromCache(tbl_MstEmployee_employeetype, "gc_Mstemployeetype_SelectComboDefault", "", "")
            ComboLink(obj_employeetype_id, "employeetype_id", "employeetype_name", tbl_MstEmployee_employeetype, True)

            DataFillFromCache(tbl_MstEmployee_ptkp, "gc_Mstptkp_SelectComboDefault", "", "")
            ComboLink(obj_Ptkp_id, "ptkp_id", "ptkp_name", tbl_MstEmployee_ptkp, True)

            DataFillFromCache(tbl_MstEmployee_employeetypedetail, "gc_Mstemployeetypedetail_SelectComboDefault", "", "")
            ComboLink(obj_employeetypedetail_id, "employeetypedetail_id", "employeetypedetail_name", tbl_MstEmployee_employeetypedetail, True)

            ' One general lookup source is read several times with different general_type filters,
            ' each into its own table. The education filter is loaded twice, into two separate
            ' tables.
            DataFillFromCache(tbl_MstEmployee_education, "gcMstGeneral_Select", "general_type = 'Education_level'", "")
            DataFillFromCache(tbl_MstEmployee_family, "gcMstGeneral_Select", "general_type = 'Family'", "")
            DataFillFromCache(tbl_MstEmployee_gender, "gcMstGeneral_Select", "general_type = 'Gender'", "")
            DataFillFromCache(tbl_MstEmployee_relation, "gcMstGeneral_Select", "general_type = 'Relation'", "")
            DataFillFromCache(tbl_MstEmployeefamily_education, "gcMstGeneral_Select", "general_type = 'Education_level'", "")
            DataFillFromCache(tbl_MstEmployeefamily_status, "gcMstGeneral_Select", "general_type = 'Status_hidup'", "")

            ' These tables feed the combo columns of the mutation and contract grids bound later
            ' in this method. Division, department and unit come from the gc_AdmMst sources, not
            ' the sources used for the header combos.
            DataFillFromCache(tbl_mutation, "gcMstGeneral_Select", "general_type = 'Mutasi'", "")
            DataFillFromCache(tbl_employeetype, "gc_Mstemployeetype_SelectComboDefault", "", "")
            DataFillFromCache(tbl_employeetypedetail, "gc_Mstemployeetypedetail_SelectComboDefault", "", "")
            DataFillFromCache(tbl_office, "gc_MstOffice_SelectComboDefault", "", "")
            DataFillFromCache(tbl_division, "gc_AdmMstDivision_SelectComboDefault", "", "")
            DataFillFromCache(tbl_department, "gc_AdmMstDepartment_SelectComboDefault", "", "")
            DataFillFromCache(tbl_unit, "gc_AdmMstUnit_SelectComboDefault", "", "")
            DataFillFromCache(tbl_grade, "gc_Mstgrade_SelectComboDefault", "", "")
            DataFillFromCache(tbl_position, "gc_Mstposition_SelectComboDefault", "", "")
            DataFillFromCache(tbl_location, "gc_MstLocation_SelectComboDefault", "", "")
        End If

        wsDataset.Url = ServiceUrl

        If (Not (Browser Is Nothing) And Me.Name = "MainControl") Or (Browser Is Nothing And Application.ProductName <> "TransBrowser") Then
            ' The page size comes from the "page" setting only under the same host condition.
            ' Otherwise bnrow shows whatever Page already held.
            Page = GetSetting("page")
        End If
        bnrow.Text = Page

        ' The list grid is bound to tbl_MstEmployee, and both the double-click handler and the tab
        ' handler open rows by this grid's CurrentRow index.
        DgvMstEmployee.DataSource = tbl_MstEmployee

        InitLayoutUI()
        BindingStop()
        BindingStart()
        ' Toolbar defaults for the list tab: only Load and Query are enabled.
        tbtnNew.Enabled = False
        tbtnSave.Enabled = False
        tbtnDel.Enabled = False
        tbtnLoad.Enabled = True
        tbtnRowAdd.Enabled = False
        tbtnRowDel.Enabled = False
        tbtnQuery.Enabled = True

        If (Not (Browser Is Nothing) And Me.Name = "MainControl") Or (Browser Is Nothing And Application.ProductName <> "TransBrowser") Then
            ' The mutation type column uses general_name as both its value and its display member,
            ' so it stores the name text. The other columns store ids and display names.
            CreateDataGridViewComboBinding(DgvMstmutation, "employeemutation_type", "general_name", "general_name", tbl_mutation)
            CreateDataGridViewComboBinding(DgvMstmutation, "office_id", "office_id", "office_name", tbl_office)
            CreateDataGridViewComboBinding(DgvMstmutation, "division_id", "division_id", "division_name", tbl_division)
            CreateDataGridViewComboBinding(DgvMstmutation, "department_id", "department_id", "department_name", tbl_department)
            CreateDataGridViewComboBinding(DgvMstmutation, "unit_id", "unit_id", "unit_name", tbl_unit)
            CreateDataGridViewComboBinding(DgvMstmutation, "grade_id", "grade_id", "grade_name", tbl_grade)
            CreateDataGridViewComboBinding(DgvMstmutation, "position_id", "position_id", "position_name", tbl_position)
            CreateDataGridViewComboBinding(DgvMstEmployeecontract, "employeetype_id", "employeetype_id", "employeetype_name", tbl_employeetype)
            CreateDataGridViewComboBinding(DgvMstEmployeecontract, "employeetypedetail_id", "employeetypedetail_id", "employeetypedetail_name", tbl_employeetypedetail)
        End If

        ' FormatToolbarList runs last so that the paging buttons reflect the bnpage and
        ' bntotalPages text as they stand after setup.
        FormatToolbarList()
    End Sub

    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged

        ' Index 0 is the list and index 1 is the detail. Neither case enables tbtnNew, so it stays
        ' disabled as set on load.
        Select Case ftabMain.SelectedIndex

            Case 0  ' List
                tbtnSave.Enabled = False
                tbtnDel.Enabled = False
                tbtnLoad.Enabled = True
                tbtnQuery.Enabled = True
                tbtnRowAdd.Enabled = False
                tbtnRowDel.Enabled = False
                ftabMain.TabPages(0).BackColor = Color.WhiteSmoke
                ftabMain.TabPages(1).BackColor = Color.Gainsboro

            Case 1  ' Dtl
                tbtnNew.Enabled = False
                ' On the detail tab Save and Add Row are enabled, while Load and Query are
                ' disabled until the user returns to the list.
                tbtnSave.Enabled = True
                tbtnDel.Enabled = False
                tbtnLoad.Enabled = False
                tbtnQuery.Enabled = False
                tbtnRowAdd.Enabled = True
                tbtnRowDel.Enabled = False
                ftabMain.TabPages(0).BackColor = Color.Gainsboro
                ftabMain.TabPages(1).BackColor = Color.WhiteSmoke

                ' Every entry into the detail tab reloads it. It opens the row at the list grid's
                ' current index, or calls uiMstEmployee_NewData when the list has no current row,
                ' for example when the list is empty.
                If Not DgvMstEmployee.CurrentRow Is Nothing Then
                    uiMstEmployee_OpenRow(DgvMstEmployee.CurrentRow.Index)
                Else
                    uiMstEmployee_NewData()
                End If

        End Select

    End Sub

    Private Sub ftabMain_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles ftabMain.Selecting
        ' The handler branches but never sets e.Cancel, so every tab change goes ahead.
        Select Case ftabMain.SelectedIndex

            Case 0  ' List

            Case 1  ' Dtl

        End Select
    End Sub

    Private Sub DgvMstEmployee_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DgvMstEmployee.CellBeginEdit
    End Sub

    Private Sub DgvMstEmployee_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstEmployee.CellDoubleClick
        ' Header cells report -1 for their row or column index, so clicks on headers are ignored.
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then
            Exit Sub
        End If
        If Not DgvMstEmployee.CurrentRow Is Nothing Then
            ' Setting SelectedIndex raises SelectedIndexChanged, and that handler opens the
            ' current row.
            ftabMain.SelectedIndex = 1
        End If
    End Sub

    Private Sub obj_Company_id_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Company_id.DropDown
        ' Each DropDown handler refills its table just before the list opens, so it reflects the
        ' parent selection made a moment earlier. The company list is unfiltered.
        obj_Company_id.Enabled = True
        DataFillFromCache(tbl_MstEmployee_company, "gc_Mstcompany_SelectComboDefault", "", "")
        ComboLink(obj_Company_id, "company_id", "company_name", tbl_MstEmployee_company, True)
    End Sub

    Private Sub obj_Office_id_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Office_id.DropDown
        obj_Office_id.Enabled = True
        ' String.Format quotes the selected company inside the filter. For example, company C01
        ' gives "company_id='C01'".
        DataFillFromCache(tbl_MstEmployee_office, "gc_MstOffice_SelectComboDefault", String.Format("company_id='{0}'", obj_Company_id.SelectedValue), "")
        ComboLink(obj_Office_id, "office_id", "office_name", tbl_MstEmployee_office, True)
    End Sub

    Private Sub obj_Division_id_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Division_id.DropDown
        obj_Division_id.Enabled = True
        ' The division and department filters also require isdisabled=0. The unit filter and the
        ' search-panel filters do not.
        DataFillFromCache(tbl_MstEmployee_division, "gc_Mstdivision_SelectComboDefault", String.Format("office_id='{0}' and isdisabled=0", obj_Office_id.SelectedValue), "")
        ComboLink(obj_Division_id, "division_id", "division_name", tbl_MstEmployee_division, True)
    End Sub

    Private Sub obj_department_id_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Department_id.DropDown
        obj_Department_id.Enabled = True
        DataFillFromCache(tbl_MstEmployee_department, "gc_Mstdepartment_SelectComboDefault", String.Format("division_id='{0}' and isdisabled=0", obj_Division_id.SelectedValue), "")
        ComboLink(obj_Department_id, "department_id", "department_name", tbl_MstEmployee_department, True)
    End Sub

    Private Sub obj_unit_id_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Unit_id.DropDown
        obj_Unit_id.Enabled = True
        DataFillFromCache(tbl_MstEmployee_unit, "gc_Mstunit_SelectComboDefault", String.Format("department_id='{0}'", obj_Department_id.SelectedValue), "")
        ComboLink(obj_Unit_id, "unit_id", "unit_name", tbl_MstEmployee_unit, True)
    End Sub

    Private Sub obj_grade_id_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Grade_id.DropDown
        obj_Grade_id.Enabled = True
        ' The grade list is not filtered by any other combo.
        DataFillFromCache(tbl_MstEmployee_grade, "gc_Mstgrade_SelectComboDefault", "", "")
        ComboLink(obj_Grade_id, "grade_id", "grade_name", tbl_MstEmployee_grade, True)

    End Sub

    Private Sub obj_position_id_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Position_id.DropDown
        obj_Position_id.Enabled = True
        ' The position list is filtered by the selected unit only.
        DataFillFromCache(tbl_MstEmployee_position, "gc_Mstposition_SelectComboDefault", String.Format("unit_id='{0}'", obj_Unit_id.SelectedValue, obj_Grade_id.SelectedValue), "")
        ComboLink(obj_Position_id, "position_id", "position_name", tbl_MstEmployee_position, True)
    End Sub

    Private Sub obj_employeetype_id_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_employeetype_id.DropDown
        obj_employeetype_id.Enabled = True
        DataFillFromCache(tbl_MstEmployee_employeetype, "gc_Mstemployeetype_SelectComboDefault", "", "")
        ComboLink(obj_employeetype_id, "employeetype_id", "employeetype_name", tbl_MstEmployee_employeetype, True)
    End Sub

    Private Sub obj_employeetypedetail_id_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_employeetypedetail_id.DropDown
        obj_employeetypedetail_id.Enabled = True
        ' The employee type detail list is narrowed to the selected employee type.
        DataFillFromCache(tbl_MstEmployee_employeetypedetail, "gc_Mstemployeetypedetail_SelectComboDefault", String.Format("employeetype_id='{0}'", obj_employeetype_id.SelectedValue), "")
        ComboLink(obj_employeetypedetail_id, "employeetypedetail_id", "employeetypedetail_name", tbl_MstEmployee_employeetypedetail, True)
    End Sub

    Private Sub obj_ptkp_id_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Ptkp_id.DropDown
        obj_Ptkp_id.Enabled = True
        DataFillFromCache(tbl_MstEmployee_ptkp, "gc_Mstptkp_SelectComboDefault", "", "")
        ComboLink(obj_Ptkp_id, "ptkp_id", "ptkp_name", tbl_MstEmployee_ptkp, True)
    End Sub

    Private Sub OpenFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk

    End Sub

    Private Sub btnPhoto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPhoto.Click
        Me.Cursor = Cursors.WaitCursor
        With OpenFileDialog1
            ' FilterIndex is 1-based, so 3 preselects the JPEG entry of the filter below.
            .FilterIndex = 3
            .InitialDirectory = "C:\"
            .Filter = "24-bit Bitmap(*.bmp)|*.bmp|GIF (*.gif)|*.gif|JPEG (*.jpeg;*.jpg;*.jpe)|*.jpeg;*.jpg;*.jpe"
            .Title = "Browse"
            If .ShowDialog = DialogResult.OK Then
                ' nmfl keeps the chosen path, and FormAfterOpenRow clears it when another record
                ' opens. The path is also shown in obj_Employee_photo.
                nmfl = .FileName
                obj_Employee_photo.Text = .FileName

                ext = System.IO.Path.GetExtension(OpenFileDialog1.FileName)
                ' ImageForm opens the file as a Bitmap, which throws if the file is not a readable
                ' image, so a bad file fails here before PictureBox1 loads it.
                ImageForm(PictureBox1, .FileName)
                PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
                ' The preview shows the full file stretched to the box, not a resized copy.
                PictureBox1.Load(.FileName)
            End If
        End With

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Runs after the base form's save and only switches the form to the wait cursor.
    ''' </summary>
    Private Sub uiMstEmployee_FormAfterSave(ByRef id As Object, ByVal result As uiBase.FormSaveResult) Handles Me.FormAfterSave
        Me.Cursor = Cursors.WaitCursor

    End Sub

    Private Sub uiMstEmployee_FormAfterOpenRow(ByRef id As Object) Handles Me.FormAfterOpenRow
        ' The picked file and the image are cleared first, so that a save uploads no photo picked on
        ' the previous record and a record without a photo never shows the previous record's picture.
        nmfl = ""
        Try
            Me.PictureBox1.Image = Nothing
            ' A name of one character or fewer counts as no photo. For example, nmfoto "a.jpg"
            ' loads SptServer + "/TransientStorage/a.jpg".
            If Len(nmfoto) > 1 Then
                PictureBox1.Load(SptServer + "/TransientStorage/" + nmfoto)
                PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
            End If
        Catch ex As Exception
        End Try


    End Sub
    ''' <summary>
    ''' Opens the file as a Bitmap and draws it stretched into a 96 by 100 pixel bitmap using
    ''' high-quality bicubic interpolation. The Graphics and both bitmaps are disposed before it
    ''' returns.
    ''' </summary>
    Sub ImageForm(ByVal pictureBox As PictureBox, ByVal fileToDisplay As String)
        ' Load the image into a bitmap
        Dim finalimage As New Bitmap(fileToDisplay)

        ' Create a temporary Bitmap
        Dim destbmp As New Bitmap(96, 100)

        ' Resize the image by drawing it on a temporary "Graphics"
        Dim grphx As Graphics
        grphx = Graphics.FromImage(destbmp)

        'We set the interpolation mode as best as we can 
        grphx.InterpolationMode = InterpolationMode.HighQualityBicubic

        'then draw the image to the destination
        grphx.DrawImage(finalimage, 0, 0, 96, 100)
        grphx.Dispose()
        finalimage.Dispose()

        ' Dispose of the temporary bitmap to save system resources
        destbmp.Dispose()
    End Sub
    Private Sub btn_race_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Public Overridable Function Load_Race() As Boolean

    End Function
    Friend Function Open_Race(ByRef race_id As String)

    End Function

    Private Sub uiMstEmployee_FormBeforeOpenRow(ByRef id As Object) Handles Me.FormBeforeOpenRow

        ' Reading CurrentRow.Index needs a current row and throws NullReferenceException without
        ' one. The detail-tab handler opens a row only when one exists.
        Dim row As Integer = DgvMstEmployee.CurrentRow.Index

        ' bolCancelNewDialog is reset to False each time a row is about to open.
        bolCancelNewDialog = False
    End Sub

    ''' <summary>
    ''' Shared colour convention for these helpers: White marks an enabled input and Gainsboro a
    ''' disabled one. Here the value argument decides the state and the checkbox is not read.
    ''' </summary>
    Private Function chkSearch(ByVal chk As CheckBox, ByVal value As Boolean, ByVal txt As TextBox) As Boolean
        If value = True Then
            txt.BackColor = Color.White
            txt.Enabled = True
        Else
            txt.BackColor = Color.Gainsboro
            txt.Enabled = False
        End If
    End Function

    ''' <summary>
    ''' The combo follows the checkbox: checked enables it with a white background, unchecked
    ''' disables it with a grey background.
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
    ''' Same rule as chkCheckedCmb, applied to a combo and a text box together.
    ''' </summary>
    Private Sub chkCheckedCmbTxt(ByVal chk As CheckBox, ByVal cmb As ComboBox, ByVal txt As TextBox)

        If chk.Checked = True Then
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
        chkCheckedCmb(chkCategories, cboCategories)

    End Sub

    Private Sub chkOffice_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOffice.CheckedChanged
        ' The helper then sets Enabled from the checkbox, so the combo's final state follows
        ' chkOffice. The same holds for the division, department and unit handlers below.
        cboOffice.Enabled = True
        chkCheckedCmb(chkOffice, cboOffice)

    End Sub

    Private Sub chkDivision_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDivision.CheckedChanged
        cboDivision.Enabled = True
        chkCheckedCmb(chkDivision, cboDivision)

    End Sub

    Private Sub chkDepartment_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDepartment.CheckedChanged
        cboDepartment.Enabled = True
        chkCheckedCmb(chkDepartment, cboDepartment)

    End Sub

    Private Sub chkUnit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUnit.CheckedChanged
        cboUnit.Enabled = True
        chkCheckedCmb(chkUnit, cboUnit)

    End Sub

    Private Sub chkAdvSearch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAdvSearch.CheckedChanged
        ' Enables the advanced search text box only while chkAdvSearch is checked.
        If chkAdvSearch.Checked Then
            chkSearch(chkAdvSearch, True, txtAdvSearch)
        Else
            chkSearch(chkAdvSearch, False, txtAdvSearch)
        End If
    End Sub

    Private Sub cboOffice_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboOffice.DropDown
        cboOffice.Enabled = True
        ' The search combos fill their own _search tables, so search choices leave the detail
        ' combos' lists untouched. The office search list is unfiltered.
        DataFillFromCache(tbl_MstEmployee_office_search, "gc_MstOffice_SelectComboDefault", "", "")
        ComboLink(cboOffice, "office_id", "office_name", tbl_MstEmployee_office_search, True)
    End Sub

    Private Sub cboDivision_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDivision.DropDown
        cboDivision.Enabled = True
        ' The division search list is filtered by cboOffice whether or not chkOffice is checked.
        DataFillFromCache(tbl_MstEmployee_division_search, "gc_Mstdivision_SelectComboDefault", String.Format("office_id='{0}'", cboOffice.SelectedValue), "")
        ComboLink(cboDivision, "division_id", "division_name", tbl_MstEmployee_division_search, True)
    End Sub

    Private Sub cboDepartment_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDepartment.DropDown

        ' The department search list is narrowed to the chosen division only while chkDivision is
        ' checked. Otherwise it lists all departments.
        If chkDivision.Checked Then
            cboDepartment.Enabled = True
            DataFillFromCache(tbl_MstEmployee_department_search, "gc_Mstdepartment_SelectComboDefault", String.Format("division_id='{0}'", cboDivision.SelectedValue), "")
            ComboLink(cboDepartment, "department_id", "department_name", tbl_MstEmployee_department_search, True)
        Else
            cboDepartment.Enabled = True
            DataFillFromCache(tbl_MstEmployee_department_search, "gc_Mstdepartment_SelectComboDefault", "", "")
            ComboLink(cboDepartment, "department_id", "department_name", tbl_MstEmployee_department_search, True)
        End If


    End Sub

    Private Sub cboUnit_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboUnit.DropDown

        ' The unit search list is narrowed to the chosen department only while chkDepartment is
        ' checked. Otherwise it lists all units.
        If chkDepartment.Checked Then
            cboUnit.Enabled = True
            DataFillFromCache(tbl_MstEmployee_unit_search, "gc_Mstunit_SelectComboDefault", String.Format("department_id='{0}'", cboDepartment.SelectedValue), "")
            ComboLink(cboUnit, "unit_id", "unit_name", tbl_MstEmployee_unit_search, True)
        Else
            cboUnit.Enabled = True
            DataFillFromCache(tbl_MstEmployee_unit_search, "gc_Mstunit_SelectComboDefault", "", "")
            ComboLink(cboUnit, "unit_id", "unit_name", tbl_MstEmployee_unit_search, True)
        End If

    End Sub

    Private Sub cboOffice_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboOffice.SelectedValueChanged
        ' Picking an office ticks chkDivision, whose handler enables cboDivision. Division and
        ' department cascade the same way to the next level. The cascade only ever ticks, and
        ' setting Checked to True when it is already checked raises no CheckedChanged.
        chkDivision.Checked = True
    End Sub

    Private Sub cboDivision_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDivision.SelectedValueChanged
        chkDepartment.Checked = True
    End Sub

    Private Sub cboDepartment_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDepartment.SelectedValueChanged
        chkUnit.Checked = True
    End Sub

    Private Sub cboCategories_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCategories.SelectedValueChanged
        ' Choosing a category enables the free-text search box. Nothing in these handlers disables
        ' it again.
        txtSearch.Enabled = True
        txtSearch.BackColor = Color.White

    End Sub

    Private Sub lnkBuilder_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkBuilder.LinkClicked
        Dim oDialog As dlgQueryBuilder = New dlgQueryBuilder
        Dim sqlString As String = txtAdvSearch.Text
        ' The builder opens only when the list has rows. It receives Clone(), which copies the
        ' table's columns but not its rows. With an empty list the advanced search text stays.
        If tbl_MstEmployee.Rows.Count <> 0 Then
            oDialog.ShowInTaskbar = False
            oDialog.StartPosition = FormStartPosition.CenterParent
            oDialog.Init(txtAdvSearch.Text, tbl_MstEmployee.Clone())
            ' OpenDialog's return value replaces the advanced search text. When the dialog is not
            ' shown, the text is written back unchanged.
            sqlString = oDialog.OpenDialog(Me)
        End If
        txtAdvSearch.Text = sqlString

    End Sub

    Public Sub receiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        ' The dataset and both flags are stored in form fields exactly as passed.
        mdataset = mds
        finish = mfinish
        worker = mworker

    End Sub

    Private Function FormatToolbarList() As Boolean
        bnList.Visible = True
        bnpage.Enabled = True
        bntotalPages.Enabled = True
        bnRefresh.Enabled = True

        ' A page of 0 is corrected to 1 before the comparisons. The Text is compared with 0 by
        ' VB's implicit conversion.
        If bnList.Items.Item("bnpage").Text = 0 Then
            bnList.Items.Item("bnpage").Text = 1
        End If

        ' For example, page 3 of 3 disables Next and Last, while page 1 of 3 enables them. CInt
        ' throws if either text is not numeric.
        If CInt(bntotalPages.Text) = CInt(bnpage.Text) Then
            bnMoveLastItem.Enabled = False
            bnMoveNextItem.Enabled = False
            bnMoveLastItem.Enabled = False
        Else
            bnMoveLastItem.Enabled = True
            bnMoveNextItem.Enabled = True
            bnMoveLastItem.Enabled = True
        End If
        ' Previous and First are enabled only past page 1. For example, page 1 disables them and
        ' page 2 enables them.
        If CInt(bnpage.Text) > 1 Then
            bnMovePreviousItem.Enabled = True
            bnMoveFirstItem.Enabled = True
        Else
            bnMovePreviousItem.Enabled = False
            bnMoveFirstItem.Enabled = False
        End If
    End Function

    Private Sub bnMoveNextItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveNextItem.Click
        ' The button stays disabled while the retrieve runs, which blocks repeated clicks. Finally
        ' re-enables it even on the last page and even after an error.
        bnMoveNextItem.Enabled = False
        Try
            ' The page advances only while it is below the total. For example, "2" of "3" becomes
            ' "3" and retrieves again. Non-numeric text makes CInt throw, the exception is
            ' swallowed, and nothing changes.
            If CInt(bnpage.Text) < CInt(bntotalPages.Text) Then
                bnpage.Text = CStr(CInt(bnpage.Text) + 1)
                uiMstEmployee_Retrieve()
            End If
        Catch ex As Exception

        Finally
            bnMoveNextItem.Enabled = True
        End Try

    End Sub

    Private Sub bnMovePreviousItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMovePreviousItem.Click
        bnMovePreviousItem.Enabled = False
        Try
            ' Mirrors the Next handler: page "1" stays as it is, and any other page steps back by
            ' one and retrieves again.
            If CInt(bnpage.Text) > 1 Then
                bnpage.Text = CStr(CInt(bnpage.Text) - 1)
                uiMstEmployee_Retrieve()
            End If
        Catch ex As Exception

        Finally
            bnMovePreviousItem.Enabled = True
        End Try

    End Sub

End Class
