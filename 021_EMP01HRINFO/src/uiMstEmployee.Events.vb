' Drives the employee master form: cascading pick lists for the organization levels, photo
' selection and upload after save, lookup dialogs for place of birth, race and bank, search filter
' toggles, and list paging. Each entry-form combo refills its list every time it drops down,
' filtered by the value currently selected in its parent combo, so the parent must be chosen first
' for the child list to narrow. The search-panel combos chain the same way through check boxes:
' picking a value ticks the next level's check box, and that check box's handler enables the next
' combo. The paging handlers change the page number held in the toolbar text and then call
' uiMstEmployee_Retrieve.
Imports system
Imports system.data
Imports system.data.SqlClient
Imports system.math
Imports system.Drawing
Imports System.Drawing.Imaging
Imports System.Windows.Forms.PictureBox
Imports system.Drawing.Drawing2D
Imports System.ComponentModel
Imports Microsoft.VisualBasic.FileIO
Partial Public Class uiMstEmployee
    Inherits uiBase
#Region " Form Level Event Handler "

    ''' <summary>
    ''' Refills the office list on every drop-down using the company selected in obj_Company_id,
    ''' e.g. company C1 gives the filter company_id='C1'. ComboLink then binds office_id as the
    ''' value and office_name as the shown text.
    ''' </summary>
    Private Sub obj_Office_id_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Office_id.DropDown
        obj_Office_id.Enabled = True
        DataFillFromCache(tbl_MstEmployee_office, "gc_MstOffice_SelectComboDefault", String.Format("company_id='{0}'", obj_Company_id.SelectedValue), "")
        ComboLink(obj_Office_id, "office_id", "office_name", tbl_MstEmployee_office, True)
    End Sub

    ''' <summary>
    ''' Divisions are filtered by the selected office. A change of office therefore takes effect the
    ''' next time this list opens, not at once.
    ''' </summary>
    Private Sub obj_Division_id_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Division_id.DropDown
        obj_Division_id.Enabled = True
        DataFillFromCache(tbl_MstEmployee_division, "gc_Mstdivision_SelectComboDefault", String.Format("office_id='{0}'", obj_Office_id.SelectedValue), "")
        ComboLink(obj_Division_id, "division_id", "division_name", tbl_MstEmployee_division, True)
    End Sub

    ''' <summary>
    ''' Departments are filtered by the division selected in obj_Division_id, following the same
    ''' drop-down refill pattern as the levels above.
    ''' </summary>
    Private Sub obj_department_id_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Department_id.DropDown
        obj_Department_id.Enabled = True
        DataFillFromCache(tbl_MstEmployee_department, "gc_Mstdepartment_SelectComboDefault", String.Format("division_id='{0}'", obj_Division_id.SelectedValue), "")
        ComboLink(obj_Department_id, "department_id", "department_name", tbl_MstEmployee_department, True)
    End Sub

    ''' <summary>
    ''' Units are filtered by the selected department, which is the last level of the office,
    ''' division, department and unit chain.
    ''' </summary>
    Private Sub obj_unit_id_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Unit_id.DropDown
        obj_Unit_id.Enabled = True
        DataFillFromCache(tbl_MstEmployee_unit, "gc_Mstunit_SelectComboDefault", String.Format("department_id='{0}'", obj_Department_id.SelectedValue), "")
        ComboLink(obj_Unit_id, "unit_id", "unit_name", tbl_MstEmployee_unit, True)
    End Sub
    ''' <summary>
    ''' Grades are not narrowed by any other field: the filter string passed is empty.
    ''' </summary>
    Private Sub obj_grade_id_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Grade_id.DropDown
        obj_Grade_id.Enabled = True
        DataFillFromCache(tbl_MstEmployee_grade, "gc_Mstgrade_SelectComboDefault", "", "")
        ComboLink(obj_Grade_id, "grade_id", "grade_name", tbl_MstEmployee_grade, True)
    End Sub
    ''' <summary>
    ''' Positions are filtered by the grade selected in obj_Grade_id. The grade should be picked
    ''' before this list is opened.
    ''' </summary>
    Private Sub obj_position_id_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Position_id.DropDown
        obj_Position_id.Enabled = True
        DataFillFromCache(tbl_MstEmployee_position, "gc_Mstposition_SelectComboDefault", String.Format("grade_id='{0}'", obj_Grade_id.SelectedValue), "")
        ComboLink(obj_Position_id, "position_id", "position_name", tbl_MstEmployee_position, True)
    End Sub
    ''' <summary>
    ''' Employee types are not narrowed by any other field: the filter string passed is empty.
    ''' </summary>
    Private Sub obj_employeetype_id_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_employeetype_id.DropDown
        obj_employeetype_id.Enabled = True
        DataFillFromCache(tbl_MstEmployee_employeetype, "gc_Mstemployeetype_SelectComboDefault", "", "")
        ComboLink(obj_employeetype_id, "employeetype_id", "employeetype_name", tbl_MstEmployee_employeetype, True)
    End Sub
    ''' <summary>
    ''' Type details are filtered by the employee type selected in obj_employeetype_id.
    ''' </summary>
    Private Sub obj_employeetypedetail_id_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_employeetypedetail_id.DropDown
        obj_employeetypedetail_id.Enabled = True
        DataFillFromCache(tbl_MstEmployee_employeetypedetail, "gc_Mstemployeetypedetail_SelectComboDefault", String.Format("employeetype_id='{0}'", obj_employeetype_id.SelectedValue), "")
        ComboLink(obj_employeetypedetail_id, "employeetypedetail_id", "employeetypedetail_name", tbl_MstEmployee_employeetypedetail, True)
    End Sub
    ''' <summary>
    ''' The ptkp list is not narrowed by any other field: the filter string passed is empty.
    ''' </summary>
    Private Sub obj_ptkp_id_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Ptkp_id.DropDown
        obj_Ptkp_id.Enabled = True
        DataFillFromCache(tbl_MstEmployee_ptkp, "gc_Mstptkp_SelectComboDefault", "", "")
        ComboLink(obj_Ptkp_id, "ptkp_id", "ptkp_name", tbl_MstEmployee_ptkp, True)
    End Sub
    Private Sub OpenFileDialog1_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
    End Sub

    ''' <summary>
    ''' FilterIndex is 1-based, so 3 preselects the JPEG pair of the filter string. The chosen path
    ''' is stored in obj_Employee_photo, where FormAfterSave later reads it for the upload. The wait
    ''' cursor is reset at the end whether or not a file was chosen.
    ''' </summary>
    Private Sub btnPhoto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPhoto.Click
        Me.Cursor = Cursors.WaitCursor
        With OpenFileDialog1
            .FilterIndex = 3
            .InitialDirectory = "C:\"
            .Filter = "24-bit Bitmap(*.bmp)|*.bmp|GIF (*.gif)|*.gif|JPEG (*.jpeg;*.jpg;*.jpe)|*.jpeg;*.jpg;*.jpe"
            .Title = "Browse"
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                obj_Employee_photo.Text = .FileName
                ' ImageForm opens the file as a Bitmap first, so a file that cannot be read as an
                ' image throws here, before the picture box loads it.
                ImageForm(PictureBox1, .FileName)
                PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
                PictureBox1.Load(.FileName)
            End If
        End With
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Runs after a save and uploads the photo file named in obj_Employee_photo, if one is set. The
    ''' target is ServiceUrl combined with the configured image upload path, and the saved record's
    ''' id is appended as text, e.g. id 42 adds a trailing 42. Any error from the upload is caught
    ''' and dropped, so the cursor is still reset.
    ''' </summary>
    Private Sub uiMstEmployee_FormAfterSave(ByRef id As Object, ByVal result As uiBase.FormSaveResult) Handles Me.FormAfterSave
        Me.Cursor = Cursors.WaitCursor
        Try
            If obj_Employee_photo.Text <> "" Then
                My.Computer.Network.UploadFile(obj_Employee_photo.Text, New Uri(New Uri(ServiceUrl), My.MySettings.Default.EMP01HRINFO_ImageUpload).ToString & id)
            End If
        Catch ex As Exception
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Opens the file as a bitmap and draws it into a 96 by 100 bitmap with high-quality bicubic
    ''' scaling. The graphics object and both bitmaps are disposed before returning.
    ''' </summary>
    Sub ImageForm(ByVal pictureBox As PictureBox, ByVal fileToDisplay As String)
        Dim imageFile As New System.Drawing.Bitmap(fileToDisplay)

        Dim thumbnail As New System.Drawing.Bitmap(96, 100)
        Dim memGraphic As Graphics = Graphics.FromImage(thumbnail)

        memGraphic.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        memGraphic.DrawImage(imageFile, 0, 0, 96, 100)
        memGraphic.Dispose()

        imageFile.Dispose()
        thumbnail.Dispose()
    End Sub
    Private Sub btn_placeofbirth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_placeofbirth.Click
        Load_PlaceofBirth()
    End Sub

    ''' <summary>
    ''' Opens the place-of-birth picker seeded with the current id. A non-Nothing result is a
    ''' Collection whose placeofbirth_id and placeofbirth_name items fill the id and name boxes. A
    ''' Nothing result leaves both boxes as they were. The function always returns True.
    ''' </summary>
    Public Overridable Function Load_PlaceofBirth() As Boolean

        Dim c As Collection
        Dim placeofbirth_id As String
        Dim placeofbirth_name As String
        Dim o As Object
        o = Open_PlaceofBirth(obj_Employee_placeofbirthid.Text)
        If Not (o Is Nothing) Then
            c = CType(o, Collection)
            placeofbirth_id = CStr(c.Item("placeofbirth_id"))
            placeofbirth_name = CStr(c.Item("placeofbirth_name"))
            obj_Employee_placeofbirthid.Text = placeofbirth_id
            obj_Employee_placeofbirthname.Text = placeofbirth_name
        End If

        Return True
    End Function

    ''' <summary>
    ''' Sets up the place-of-birth dialog centered on this form, with no taskbar entry and no
    ''' minimize or maximize box. It hands the current id to dlgSetDataRequirement and returns
    ''' OpenDialog's result unchanged, passing this form as both owner arguments.
    ''' </summary>
    Friend Function Open_PlaceofBirth(ByRef placeofbirth_id As String) As Object
        Dim myPlaceofBirth As New dlgSelect_PlaceofBirth
        Dim current_placeofbirth_id As String = placeofbirth_id
        With myPlaceofBirth
            .ShowInTaskbar = False
            .StartPosition = FormStartPosition.CenterParent
            .MinimizeBox = False
            .MaximizeBox = False
            .dlgSetDataRequirement(placeofbirth_id)

            Dim result As Object = .OpenDialog(Me, Me, "")
            Return result
        End With

    End Function

    Private Sub btn_race_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_race.Click
        Load_Race()
    End Sub

    ''' <summary>
    ''' Works like Load_PlaceofBirth for race: the race_id and race_name items of the returned
    ''' Collection fill obj_Race_id and obj_race_name. A Nothing result changes nothing.
    ''' </summary>
    Public Overridable Function Load_Race() As Boolean

        Dim c As Collection
        Dim race_id As String
        Dim race_name As String
        Dim o As Object
        o = Open_Race(obj_Race_id.Text)
        If Not (o Is Nothing) Then
            c = CType(o, Collection)
            race_id = CStr(c.Item("race_id"))
            race_name = CStr(c.Item("race_name"))
            obj_Race_id.Text = race_id
            obj_race_name.Text = race_name
        End If

        Return True
    End Function

    ''' <summary>
    ''' Configures the race dialog the same way as the place-of-birth one. The current id is passed
    ''' through dlgSetDataRequirementRace.
    ''' </summary>
    Friend Function Open_Race(ByRef race_id As String) As Object
        Dim myRace As New dlgSelect_Race
        Dim current_Race_id As String = race_id
        With myRace
            .ShowInTaskbar = False
            .StartPosition = FormStartPosition.CenterParent
            .MinimizeBox = False
            .MaximizeBox = False
            .dlgSetDataRequirementRace(race_id)

            Dim result As Object = .OpenDialog(Me, Me, "")
            Return result
        End With

    End Function

    ''' <summary>
    ''' Runs before a row opens. It resolves the display names for the employee's place of birth and
    ''' race, then clears bolCancelNewDialog.
    ''' </summary>
    Private Sub uiMstEmployee_FormBeforeOpenRow(ByRef id As Object) Handles Me.FormBeforeOpenRow
        Dim idx As Integer
        Dim placeofbirth_id As String
        Dim race_id As String

        ' The ids are read from the grid row of the employee being opened (after a delete that is
        ' not the current row), not from the form fields. A DBNull cell value (no place of birth
        ' or race stored) is taken as empty, as a Nothing value is on the checks that follow.
        idx = DgvMstEmployee.CurrentRow.Index
        ' Compares employee_id as text against the requested id across every row. The last match
        ' wins, and if no row matches, the current row's index is kept.
        For Each row As DataGridViewRow In DgvMstEmployee.Rows
            If CStr(row.Cells("employee_id").Value) = CStr(id) Then idx = row.Index
        Next
        placeofbirth_id = clsUtil.IsDbNull(DgvMstEmployee.Rows(idx).Cells("employee_placeofbirthid").Value, "")
        race_id = clsUtil.IsDbNull(DgvMstEmployee.Rows(idx).Cells("race_id").Value, "")

        ForPlaceofbirthName(placeofbirth_id)
        ForRaceName(race_id)
        bolCancelNewDialog = False
    End Sub

    ''' <summary>
    ''' An empty id clears the name box. Otherwise the lookup is filtered by the id, e.g. P01 gives
    ''' placeofbirth_id = 'P01', and the first row's placeofbirth_name is shown. Reading Rows(0)
    ''' requires the lookup to return at least one row. The function always returns True.
    ''' </summary>
    Private Function ForPlaceofbirthName(ByVal placeofbirth_id As String) As Boolean
        Dim tblPlaceofBirth As DataTable = New DataTable
        Dim strFilter As String
        If placeofbirth_id = "" Then
            obj_Employee_placeofbirthname.Text = ""
        Else
            strFilter = "placeofbirth_id = '" & placeofbirth_id & "'"
            DataFillFromCache(tblPlaceofBirth, "empMstPlaceofbirth_Name", strFilter, "")
            obj_Employee_placeofbirthname.Text = CType(tblPlaceofBirth.Rows(0).Item("placeofbirth_name"), String)
        End If

        Return True
    End Function
    ''' <summary>
    ''' Follows the same rule for race: an empty id clears obj_race_name, otherwise the first row
    ''' from gcMstRace_Select filtered by race_id supplies the name. The lookup must return at least
    ''' one row.
    ''' </summary>
    Private Function ForRaceName(ByVal race_id As String) As Boolean
        Dim tblRace As DataTable = New DataTable
        Dim strFilter As String
        If race_id = "" Then
            obj_race_name.Text = ""
        Else
            strFilter = "race_id = '" & race_id & "'"
            DataFillFromCache(tblRace, "gcMstRace_Select", strFilter, "")
            obj_race_name.Text = CType(tblRace.Rows(0).Item("race_name"), String)
        End If

        Return True
    End Function
    ''' <summary>
    ''' When value is True, the text box is enabled with a white background. Otherwise it is
    ''' disabled and greyed with Gainsboro.
    ''' </summary>
    Private Function chkSearch(ByVal chk As CheckBox, ByVal value As Boolean, ByVal txt As TextBox) As Boolean
        If value = True Then
            txt.BackColor = System.Drawing.Color.White
            txt.Enabled = True
        Else
            txt.BackColor = System.Drawing.Color.Gainsboro
            txt.Enabled = False
        End If
    End Function
    ''' <summary>
    ''' A checked box enables the combo with a white background. An unchecked box disables it and
    ''' greys it.
    ''' </summary>
    Private Sub chkCheckedCmb(ByVal chk As CheckBox, ByVal cmb As ComboBox)
        If chk.Checked Then
            cmb.Enabled = True
            cmb.BackColor = Color.White
        Else
            cmb.Enabled = False
            cmb.BackColor = Color.Gainsboro
        End If
    End Sub
    ''' <summary>
    ''' Applies the same checked or unchecked styling to a combo and a text box together.
    ''' </summary>
    Private Sub chkCheckedCmbTxt(ByVal chk As CheckBox, ByVal cmb As ComboBox, ByVal txt As TextBox)
        If chk.Checked Then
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

    Private Sub chkCategories_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCategories.CheckedChanged
        chkCheckedCmb(chkCategories, cboCategories)
    End Sub

    Private Sub chkOffice_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkOffice.CheckedChanged
        ' The Enabled = True set here is overridden by chkCheckedCmb, which leaves the combo
        ' enabled only while the box is checked.
        cboOffice.Enabled = True
        chkCheckedCmb(chkOffice, cboOffice)
    End Sub

    Private Sub chkDivision_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDivision.CheckedChanged
        cboDivision.Enabled = True
        chkCheckedCmb(chkDivision, cboDivision)
    End Sub

    Private Sub chkDepartment_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDepartment.CheckedChanged
        cboDepartment.Enabled = True
        chkCheckedCmb(chkDepartment, cboDepartment)
    End Sub

    Private Sub chkUnit_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUnit.CheckedChanged
        cboUnit.Enabled = True
        chkCheckedCmb(chkUnit, cboUnit)
    End Sub

    ''' <summary>
    ''' Both branches pass the check state through, so the advanced search box is enabled exactly
    ''' while chkAdvSearch is checked.
    ''' </summary>
    Private Sub chkAdvSearch_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAdvSearch.CheckedChanged
        If chkAdvSearch.Checked = True Then
            chkSearch(chkAdvSearch, True, txtAdvSearch)
        Else
            chkSearch(chkAdvSearch, False, txtAdvSearch)
        End If
    End Sub
    ''' <summary>
    ''' Lists every office with no filter. The _search tables keep the search-panel lists apart from
    ''' the entry-form lists.
    ''' </summary>
    Private Sub cboOffice_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboOffice.DropDown
        cboOffice.Enabled = True
        DataFillFromCache(tbl_MstEmployee_office_search, "gc_MstOffice_SelectComboDefault", "", "")
        ComboLink(cboOffice, "office_id", "office_name", tbl_MstEmployee_office_search, True)
    End Sub
    ''' <summary>
    ''' Divisions are narrowed to the office in cboOffice only while chkOffice is checked. Otherwise
    ''' every division is listed.
    ''' </summary>
    Private Sub cboDivision_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDivision.DropDown
        If chkOffice.Checked = True Then
            cboDivision.Enabled = True
            DataFillFromCache(tbl_MstEmployee_division_search, "gc_Mstdivision_SelectComboDefault", String.Format("office_id='{0}'", cboOffice.SelectedValue), "")
            ComboLink(cboDivision, "division_id", "division_name", tbl_MstEmployee_division_search, True)
        Else
            cboDivision.Enabled = True
            DataFillFromCache(tbl_MstEmployee_division_search, "gc_Mstdivision_SelectComboDefault", "", "")
            ComboLink(cboDivision, "division_id", "division_name", tbl_MstEmployee_division_search, True)
        End If

    End Sub

    ''' <summary>
    ''' The filter always carries isdisabled='0'. With chkDivision checked it is also narrowed by
    ''' division, e.g. D2 gives division_id='D2' and isdisabled='0'.
    ''' </summary>
    Private Sub cboDepartment_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDepartment.DropDown
        If chkDivision.Checked = True Then
            cboDepartment.Enabled = True
            DataFillFromCache(tbl_MstEmployee_department_search, "gc_Mstdepartment_SelectComboDefault", String.Format("division_id='{0}' and isdisabled='0' ", cboDivision.SelectedValue), "")
            ComboLink(cboDepartment, "department_id", "department_name", tbl_MstEmployee_department_search, True)
        Else
            cboDepartment.Enabled = True
            DataFillFromCache(tbl_MstEmployee_department_search, "gc_Mstdepartment_SelectComboDefault", "isdisabled='0'", "")
            ComboLink(cboDepartment, "department_id", "department_name", tbl_MstEmployee_department_search, True)
        End If


    End Sub
    ''' <summary>
    ''' Follows the department rule one level down: the filter is always isdisabled='0', narrowed by
    ''' the department in cboDepartment while chkDepartment is checked.
    ''' </summary>
    Private Sub cboUnit_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboUnit.DropDown
        If chkDepartment.Checked = True Then
            cboUnit.Enabled = True
            DataFillFromCache(tbl_MstEmployee_unit_search, "gc_Mstunit_SelectComboDefault", String.Format("department_id='{0}' and isdisabled='0'", cboDepartment.SelectedValue), "")
            ComboLink(cboUnit, "unit_id", "unit_name", tbl_MstEmployee_unit_search, True)
        Else
            cboUnit.Enabled = True
            DataFillFromCache(tbl_MstEmployee_unit_search, "gc_Mstunit_SelectComboDefault", "isdisabled='0'", "")
            ComboLink(cboUnit, "unit_id", "unit_name", tbl_MstEmployee_unit_search, True)
        End If
    End Sub
    ''' <summary>
    ''' Choosing an office ticks chkDivision, whose handler enables cboDivision. Division and
    ''' department choices cascade the same way down to unit. Nothing here clears a tick once set.
    ''' </summary>
    Private Sub cboOffice_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboOffice.SelectedValueChanged
        chkDivision.Checked = True
    End Sub
    Private Sub cboDivision_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDivision.SelectedValueChanged
        chkDepartment.Checked = True
    End Sub
    Private Sub cboDepartment_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDepartment.SelectedValueChanged
        chkUnit.Checked = True
    End Sub
    ''' <summary>
    ''' Choosing a search category enables the free-text search box and gives it a white background.
    ''' </summary>
    Private Sub cboCategories_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCategories.SelectedValueChanged
        txtSearch.Enabled = True
        txtSearch.BackColor = System.Drawing.Color.White
    End Sub
    Private Sub lnkBuilder_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkBuilder.LinkClicked
        Dim MyQueryBuilder As New dlgQueryBuilder
        Dim strHasil As String = txtAdvSearch.Text
        ' The builder opens only when the list has rows. Otherwise the advanced search text stays
        ' as it is.
        If tbl_MstEmployee.Rows.Count <> 0 Then
            With MyQueryBuilder
                .ShowInTaskbar = False
                .StartPosition = FormStartPosition.CenterParent
                ' The builder gets the current advanced text and tbl_MstEmployee.Clone, which
                ' copies only the columns, not the rows. Its result replaces the text.
                .Init(txtAdvSearch.Text, tbl_MstEmployee.Clone)
                strHasil = .OpenDialog(Me)
            End With
        End If
        txtAdvSearch.Text = strHasil

    End Sub

#End Region

#Region " Thread Concept "

    ''' <summary>
    ''' Copies the supplied data set and the two flags into the form's mdataset, finish and worker
    ''' fields. Nothing else happens here.
    ''' </summary>
    Public Sub receiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        mdataset = mds
        finish = mfinish
        worker = mworker
    End Sub

#End Region

#Region " Pagenation Event Handler "

    ''' <summary>
    ''' Sets the paging buttons from the page and total-page texts, turning a page text of 0 into 1
    ''' first. On the last page, next and last are disabled: page 3 of 3 disables them, while 2 of 3
    ''' enables them. Previous and first are enabled only above page 1. Both texts must parse as
    ''' integers, or CInt throws.
    ''' </summary>
    Private Function FormatToolbarList() As Boolean

        'pagenations steps

        bnList.Visible = True
        bnpage.Enabled = True
        bntotalPages.Enabled = True
        bnRefresh.Enabled = True

        If bnList.Items("bnpage").Text = 0 Then bnList.Items("bnpage").Text = 1

        If CInt(bntotalPages.Text) = CInt(bnpage.Text) Then
            bnMoveLastItem.Enabled = False
            bnMoveNextItem.Enabled = False
            bnMoveLastItem.Enabled = False
        Else
            bnMoveLastItem.Enabled = True
            bnMoveNextItem.Enabled = True
            bnMoveLastItem.Enabled = True
        End If

        If CInt(bnpage.Text) > 1 Then
            bnMovePreviousItem.Enabled = True
            bnMoveFirstItem.Enabled = True
        Else
            bnMovePreviousItem.Enabled = False
            bnMoveFirstItem.Enabled = False
        End If

    End Function
    ''' <summary>
    ''' The button is disabled while the retrieve runs and re-enabled in Finally. The page only
    ''' advances when it is below the total, e.g. 2 of 5 becomes 3, and parse or retrieve errors are
    ''' caught and dropped.
    ''' </summary>
    Private Sub bnMoveNextItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bnMoveNextItem.Click
        bnMoveNextItem.Enabled = False
        Try
            If (CInt(bnpage.Text) < CInt(bntotalPages.Text)) Then
                bnpage.Text = CType(CInt(bnpage.Text) + 1, String)
                Call uiMstEmployee_Retrieve()
            End If
        Catch ex As Exception
        Finally
            bnMoveNextItem.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Steps back only while the page is above 1, so page 1 stays at 1 and no retrieve happens.
    ''' </summary>
    Private Sub bnMovePreviousItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bnMovePreviousItem.Click
        bnMovePreviousItem.Enabled = False
        Try
            If (CInt(bnpage.Text) > 1) Then
                bnpage.Text = CType(CInt(bnpage.Text) - 1, String)
                Call uiMstEmployee_Retrieve()
            End If
        Catch ex As Exception
        Finally
            bnMovePreviousItem.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Jumps straight to the total-page number and retrieves, with no check against the current
    ''' page.
    ''' </summary>
    Private Sub bnMoveLastItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bnMoveLastItem.Click
        bnMoveLastItem.Enabled = False
        Try
            bnpage.Text = CType(CInt(bntotalPages.Text), String)


            Call uiMstEmployee_Retrieve()
        Catch ex As Exception
        Finally
            bnMoveLastItem.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Resets the page text to 1 and retrieves.
    ''' </summary>
    Private Sub bnMoveFirstItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bnMoveFirstItem.Click
        bnMoveFirstItem.Enabled = False
        Try
            bnpage.Text = CType(1, String)
            Call uiMstEmployee_Retrieve()
        Catch ex As Exception
        Finally
            bnMoveFirstItem.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Reloads whatever page number the toolbar currently shows.
    ''' </summary>
    Private Sub bnRefresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bnRefresh.Click
        Call uiMstEmployee_Retrieve()

    End Sub


#End Region

    ''' <summary>
    ''' Opens the bank picker. Each row of the DataTable in the result's tblbank item is appended to
    ''' tbl_MstEmployeerekening with bank_id and bank_name copied, DBNull becoming empty, and the
    ''' account number and branch left empty. Existing rows stay, and no duplicate check is made, so
    ''' picking a bank again adds a second row. A Nothing result sets bolCancelNewDialog instead.
    ''' Either way, the toolbar ends with row add and save enabled and delete disabled.
    ''' </summary>
    Public Overridable Function Load_Bank() As Boolean

        Dim rowData As DataRow
        Dim tbultl_No, itmUltl_id, itmUltl_name As DataTable
        Dim i, row As Integer


        Dim c As Collection
        Dim o As Object

        itmUltl_id = New DataTable
        itmUltl_name = New DataTable


        tbultl_No = clsDataset.CreateTblMstEmployeerekening

        row = 1

        o = Open_Bank()
        If Not (o Is Nothing) Then

            c = CType(o, Collection)
            itmUltl_id = CType(c.Item("tblbank"), DataTable)

            If tbl_MstEmployeerekening.Rows.Count = 0 Then

            End If

            For i = 0 To itmUltl_id.Rows.Count - 1

                rowData = tbl_MstEmployeerekening.NewRow()
                rowData("bank_id") = clsUtil.IsDbNull(itmUltl_id.Rows(i).Item("bank_id"), "")
                rowData("bank_name") = clsUtil.IsDbNull(itmUltl_id.Rows(i).Item("bank_name"), "")
                rowData("employeerekening_no") = ""
                rowData("employeerekening_cabangbank") = ""


                tbl_MstEmployeerekening.Rows.Add(rowData)

            Next


            tbtnSave.Enabled = True
            tbtnDel.Enabled = False
        Else
            bolCancelNewDialog = True

        End If
        tbtnRowAdd.Enabled = True
        tbtnSave.Enabled = True
        tbtnDel.Enabled = False
    End Function
    ''' <summary>
    ''' Shows the bank dialog centered on the screen, not on the form, and returns OpenDialog's
    ''' result unchanged.
    ''' </summary>
    Friend Function Open_Bank() As Object
        Dim myBank As New dlgSelect_Bank

        With myBank
            .StartPosition = FormStartPosition.CenterScreen
            .ShowInTaskbar = False

            Dim result As Object = .OpenDialog(Me, Me, "")
            Return result
        End With
    End Function


#Region " Cells Event "

    ''' <summary>
    ''' Clicking a department cell filters tbl_department's default view to that row's division,
    ''' e.g. D1 gives division_id='D1'. Clicking a unit cell filters tbl_unit by that row's
    ''' department. Each filter stays on the table view until the next such click.
    ''' </summary>
    Private Sub DgvMstEmployeemutation_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstEmployeemutation.CellClick
        If DgvMstEmployeemutation.Columns(e.ColumnIndex).Name = "department_id" Then
            Dim divisionid As String = DgvMstEmployeemutation.Rows(e.RowIndex).Cells("division_id").Value
            tbl_department.DefaultView.RowFilter = String.Format("division_id='{0}'", divisionid)
        End If
        If DgvMstEmployeemutation.Columns(e.ColumnIndex).Name = "unit_id" Then
            Dim departmentid As String = DgvMstEmployeemutation.Rows(e.RowIndex).Cells("department_id").Value
            tbl_unit.DefaultView.RowFilter = String.Format("department_id='{0}'", departmentid)
        End If
    End Sub
#End Region

End Class
