' Handles the search panel, lookups and paging of the recruitment master form. Picker dialogs
' return a Collection for race, and place-of-birth and race names are filled from cached lookup
' tables when a grid row opens. The organisation filters cascade from office to division to
' department to unit: picking a value ticks the next level's checkbox, which enables its combo,
' and that combo's dropdown refills from cache filtered by the parent's SelectedValue. The paging
' buttons change the page number in bnpage, then call uiMstRecruitment_Retrieve and put the old
' page back if that fails. Pressing Enter moves focus through the detail fields in a fixed order,
' switching tabs where the chain crosses pages.
Imports System.Data.SqlClient
Partial Public Class uiMstRecruitment
    Inherits uiBase

    'object new

#Region " Open Dialog Boxes Race, Place of Birth "

    ''' <summary>
    ''' Opens the place-of-birth picker centred on this form, with no taskbar entry and no minimize
    ''' or maximize buttons, and returns whatever OpenDialog returns.
    ''' </summary>
    Friend Function Open_PlaceofBirth(ByRef placeofbirth_id As String) As Object
        Dim dlg = New dlgSelect_PlaceofBirth
        Dim id As String = placeofbirth_id
        With dlg
            .ShowInTaskbar = False   'ga ada di task bar
            .StartPosition = FormStartPosition.CenterParent

            .MinimizeBox = False
            .MaximizeBox = False

            ' Passes the current id to the dialog before it is shown, so the dialog receives the
            ' existing selection.
            .dlgSetDataRequirement(placeofbirth_id)
            ' Assigning to the function name sets the return value, so the caller receives the
            ' dialog's result directly.
            Open_PlaceofBirth = dlg.OpenDialog(Me, Me, "")
        End With
    End Function

    Private Sub btn_race_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_race.Click
        Load_Race()
    End Sub

    ''' <summary>
    ''' Sets the race id and name boxes from the race picker's result. The result is always True,
    ''' whether or not anything was chosen.
    ''' </summary>
    Public Overridable Function Load_Race() As Boolean
        Dim id, value As String
        With Me
            Dim rtn = .Open_Race(.obj_Race_id.Text)
            ' A Nothing result leaves both text boxes unchanged, so closing the dialog without a
            ' choice keeps the previous race.
            If Not rtn Is Nothing Then
                ' The dialog result is read as a Collection keyed by "race_id" and "race_name",
                ' and both keys must exist for the lookups below.
                Dim col As Collection = CType(rtn, Collection)
                id = col.Item("race_id")
                value = col.Item("race_name")
                .obj_Race_id.Text = id
                .obj_race_name.Text = value
            End If
        End With
        Return True
    End Function

    ''' <summary>
    ''' Same dialog setup as Open_PlaceofBirth, but it opens the race picker and passes the current
    ''' race id in through dlgSetDataRequirementRace.
    ''' </summary>
    Friend Function Open_Race(ByRef race_id As String) As Object
        Dim dlg = New dlgSelect_Race
        Dim id As String = race_id
        With dlg
            .ShowInTaskbar = False   'ga ada di task bar
            .StartPosition = FormStartPosition.CenterParent

            .MinimizeBox = False
            .MaximizeBox = False

            .dlgSetDataRequirementRace(race_id)
            Open_Race = dlg.OpenDialog(Me, Me, "")
        End With
    End Function

    ''' <summary>
    ''' Runs before a grid row is opened for editing, and fills the two name boxes that are not
    ''' bound directly to the row's columns.
    ''' </summary>
    Private Sub uiMstRecruitment_FormBeforeOpenRow(ByRef id As Object) Handles Me.FormBeforeOpenRow
        ' Needs a current row in DgvMstRecruitment; the ids are read from that row's cells by
        ' column name.
        Dim row As Integer = DgvMstRecruitment.CurrentRow.Index

        ' The place-of-birth id comes from the Recruitment_placeofbirthid column and the race id
        ' from race_id, each converted to a string for the name lookups.
        Dim constr_placeofbirth = CStr(DgvMstRecruitment.Rows(row).Cells("Recruitment_placeofbirthid").Value)
        Dim constr_race = CStr(DgvMstRecruitment.Rows(row).Cells("race_id").Value)

        ' Place of birth is resolved first, then race; each call writes only its own text box.
        ForPlaceofbirthName(constr_placeofbirth)
        ForRaceName(constr_race)


        ' Reset only after both lookups have returned, so an exception in either lookup leaves
        ' bolCancelNewDialog as it was.
        bolCancelNewDialog = False

    End Sub

    ''' <summary>
    ''' Sets obj_Recruitment_placeofbirthname to the name that matches the id, read from the
    ''' empMstPlaceofbirth_Name cache.
    ''' </summary>
    Private Function ForPlaceofbirthName(ByVal placeofbirth_id As String) As Boolean
        Dim dt As New DataTable
        ' An empty id clears the name box and skips the cache lookup.
        If placeofbirth_id = "" Then
            Me.obj_Recruitment_placeofbirthname.Text = ""
        Else
            ' Builds a filter expression with the id in single quotes. For id 12 it gives
            ' placeofbirth_id = '12'.
            Dim Constraint = "placeofbirth_id = '" & placeofbirth_id & "'"
            Me.DataFillFromCache(dt, "empMstPlaceofbirth_Name", Constraint, "")
            ' Uses the first filtered row, so at least one cached row must match the id.
            Me.obj_Recruitment_placeofbirthname.Text = dt.Rows(0).Item("placeofbirth_name")
        End If
        Return 1
    End Function

    ''' <summary>
    ''' Works the same way as ForPlaceofbirthName but for race: it filters gcMstRace_Select by
    ''' race_id and writes race_name into obj_race_name, or clears the box when the id is empty.
    ''' </summary>
    Private Function ForRaceName(ByVal race_id As String) As Boolean
        Dim dtAgama As New DataTable
        If race_id = "" Then
            Me.obj_race_name.Text = ""
        Else
            Dim Constraint = "race_id = '" & race_id & "'"
            Me.DataFillFromCache(dtAgama, "gcMstRace_Select", Constraint, "")
            Me.obj_race_name.Text = dtAgama.Rows(0).Item("race_name")
        End If
        Return 1
    End Function

#End Region

#Region " search checked "

    ''' <summary>
    ''' Enables the text box with a white background when value is True, and disables it with a
    ''' Gainsboro background otherwise. The chk argument is not read; only value decides the state.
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
    ''' Keeps the combo's Enabled state and colour in line with the checkbox: checked gives enabled
    ''' and white, unchecked gives disabled and Gainsboro.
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
    ''' Applies the same checked or unchecked styling as chkCheckedCmb to both a combo and a text
    ''' box at once.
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

#Region " Checked Changed List View Data Organization Structure "

    ''' <summary>
    ''' Each organisation checkbox controls its own combo through chkCheckedCmb. The Checked state
    ''' is what decides the final Enabled value.
    ''' </summary>
    Private Sub chkCategories_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCategories.CheckedChanged
        chkCheckedCmb(chkCategories, cboCategories)
    End Sub

    Private Sub chkOffice_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOffice.CheckedChanged
        ' chkCheckedCmb runs right after this line and sets Enabled again from chkOffice.Checked,
        ' so unticking still leaves the combo disabled.
        Me.cboOffice.Enabled = True
        chkCheckedCmb(chkOffice, cboOffice)
    End Sub

    Private Sub chkDivision_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDivision.CheckedChanged
        Me.cboDivision.Enabled = True
        chkCheckedCmb(chkDivision, cboDivision)
    End Sub

    Private Sub chkDepartment_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDepartment.CheckedChanged
        Me.cboDepartment.Enabled = True
        chkCheckedCmb(chkDepartment, cboDepartment)
    End Sub

    Private Sub chkUnit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUnit.CheckedChanged
        Me.cboUnit.Enabled = True
        chkCheckedCmb(chkUnit, cboUnit)
    End Sub


    ''' <summary>
    ''' Both branches pass the checkbox's state to chkSearch, so the advanced-search box is enabled
    ''' exactly when chkAdvSearch is ticked.
    ''' </summary>
    Private Sub chkAdvSearch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAdvSearch.CheckedChanged
        If Me.chkAdvSearch.Checked = True Then
            chkSearch(chkAdvSearch, True, txtAdvSearch)
        Else
            chkSearch(chkAdvSearch, False, txtAdvSearch)
        End If
    End Sub

#End Region

#End Region

#Region " Drop down Lookup of Organization Structure "

    ''' <summary>
    ''' Refills the office list from cache each time the dropdown opens, with no filter, so every
    ''' office is listed.
    ''' </summary>
    Private Sub cboOffice_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboOffice.DropDown
        Me.cboOffice.Enabled = True

        ''''for office
        Me.DataFillFromCache(tbl_MstRecruitment_office, "gc_MstOffice_SelectComboDefault", "", "")
        ' Binds the combo to the refilled table, with office_id as the value and office_name as
        ' the display text. The three lower levels follow the same pattern.
        Me.ComboLink(cboOffice, "office_id", "office_name", tbl_MstRecruitment_office, True)
    End Sub

    ''' <summary>
    ''' Division choices depend on the office checkbox, so the list is built when the dropdown opens
    ''' rather than when the office changes.
    ''' </summary>
    Private Sub cboDivision_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDivision.DropDown
        ' With chkOffice ticked, only divisions of the selected office are loaded. For office
        ' value 3 the filter is office_id='3'.
        If Me.chkOffice.Checked = True Then
            Me.cboDivision.Enabled = True
            ''''''fordivision
            Me.DataFillFromCache(tbl_MstRecruitment_division, "gc_Mstdivision_SelectComboDefault", String.Format("office_id='{0}'", Me.cboOffice.SelectedValue), "")
            Me.ComboLink(cboDivision, "division_id", "division_name", tbl_MstRecruitment_division, True)
        Else
            ' With chkOffice unticked, the filter is empty and all divisions are loaded.
            Me.cboDivision.Enabled = True
            Me.DataFillFromCache(tbl_MstRecruitment_division, "gc_Mstdivision_SelectComboDefault", "", "")
            Me.ComboLink(cboDivision, "division_id", "division_name", tbl_MstRecruitment_division, True)
        End If
    End Sub

    ''' <summary>
    ''' Same rule as cboDivision_DropDown one level down: departments are filtered by
    ''' cboDivision.SelectedValue only when chkDivision is ticked.
    ''' </summary>
    Private Sub cboDepartment_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDepartment.DropDown
        If Me.chkDivision.Checked = True Then
            Me.cboDepartment.Enabled = True
            ''''''fordepartment
            Me.DataFillFromCache(tbl_MstRecruitment_department, "gc_Mstdepartment_SelectComboDefault", String.Format("division_id='{0}'", Me.cboDivision.SelectedValue), "")
            Me.ComboLink(cboDepartment, "department_id", "department_name", tbl_MstRecruitment_department, True)
        Else
            Me.cboDepartment.Enabled = True
            Me.DataFillFromCache(tbl_MstRecruitment_department, "gc_Mstdepartment_SelectComboDefault", "", "")
            Me.ComboLink(cboDepartment, "department_id", "department_name", tbl_MstRecruitment_department, True)
        End If
    End Sub

    ''' <summary>
    ''' Same rule again: units are filtered by cboDepartment.SelectedValue only when chkDepartment
    ''' is ticked, otherwise all units are loaded.
    ''' </summary>
    Private Sub cboUnit_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboUnit.DropDown
        If Me.chkDepartment.Checked = True Then
            Me.cboUnit.Enabled = True
            ''''''for unit
            Me.DataFillFromCache(tbl_MstRecruitment_unit, "gc_Mstunit_SelectComboDefault", String.Format("department_id='{0}'", Me.cboDepartment.SelectedValue), "")
            Me.ComboLink(cboUnit, "unit_id", "unit_name", tbl_MstRecruitment_unit, True)
        Else
            Me.cboUnit.Enabled = True
            Me.DataFillFromCache(tbl_MstRecruitment_unit, "gc_Mstunit_SelectComboDefault", "", "")
            Me.ComboLink(cboUnit, "unit_id", "unit_name", tbl_MstRecruitment_unit, True)
        End If
    End Sub
#End Region

#Region " Selected Value Changed "

    ''' <summary>
    ''' Choosing an office ticks chkDivision, and its CheckedChanged handler enables cboDivision.
    ''' The next two handlers continue this chain down to unit.
    ''' </summary>
    Private Sub cboOffice_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboOffice.SelectedValueChanged
        chkDivision.Checked = True
    End Sub

    Private Sub cboDivision_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDivision.SelectedValueChanged
        chkDepartment.Checked = True
    End Sub

    Private Sub cboDepartment_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDepartment.SelectedValueChanged
        chkUnit.Checked = True
    End Sub

#End Region

#Region " SelectedValueChanged of cboCategories "
    ''' <summary>
    ''' Picking any category enables the plain search box and gives it a white background, whatever
    ''' the category checkbox state.
    ''' </summary>
    Private Sub cboCategories_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCategories.SelectedValueChanged
        Me.txtSearch.Enabled = True
        Me.txtSearch.BackColor = Color.White
    End Sub

#End Region

#Region " QueryBuilder "

    ''' <summary>
    ''' Opens the query builder on a schema-only copy of the recruitment table (Clone copies
    ''' columns, not rows), seeded with the current advanced-search text.
    ''' </summary>
    Private Sub lnkBuilder_LinkClicked(ByVal sender As Object, ByVal e As Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkBuilder.LinkClicked
        Dim bld As New dlgQueryBuilder
        Dim rst As String = ""
        ' The builder opens only when the table holds rows. With zero rows, rst stays "" and the
        ' advanced-search text is cleared.
        If Me.tbl_MstRecruitment.Rows.Count <> 0 Then
            bld.ShowInTaskbar = False
            bld.StartPosition = FormStartPosition.CenterParent
            bld.Init(Me.txtAdvSearch.Text, Me.tbl_MstRecruitment.Clone)
            rst = bld.OpenDialog(Me)
        End If
        ' Whatever the dialog returned replaces the advanced-search text.
        Me.txtAdvSearch.Text = rst
    End Sub

#End Region


#Region "cache"
    ''' <summary>
    ''' Stores a dataset and two flags in mdataset, finish and worker. It only assigns these fields
    ''' and does nothing to move work onto the UI thread.
    ''' </summary>
    Public Sub receiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        Me.mdataset = mds
        Me.finish = mfinish
        Me.worker = mworker
    End Sub

#End Region

#Region "Toolbar"
    ''' <summary>
    ''' Shows the list toolbar and sets the navigation buttons from the page numbers in bnpage and
    ''' bntotalPages, which must both hold integer text.
    ''' </summary>
    Private Function FormatToolbarList() As Boolean

        bnList.Visible = True
        bnpage.Enabled = True
        bntotalPages.Enabled = True
        bnRefresh.Enabled = True

        ' A page of 0 is shown as 1, so the comparisons below never see page 0.
        If bnList.Items("bnpage").Text = 0 Then
            bnList.Items("bnpage").Text = 1
        End If


        ' On the last page, next and last are disabled. For example, page 5 of 5 disables them,
        ' while page 3 of 5 enables them.
        If CInt(bntotalPages.Text) = CInt(bnpage.Text) Then
            bnMoveLastItem.Enabled = False
            bnMoveNextItem.Enabled = False
            bnMoveLastItem.Enabled = False
        Else
            bnMoveLastItem.Enabled = True
            bnMoveNextItem.Enabled = True
            bnMoveLastItem.Enabled = True
        End If

        ' Previous and first are enabled only past page 1. With 1 of 1, all four move buttons end
        ' up disabled.
        If CInt(bnpage.Text) > 1 Then
            bnMovePreviousItem.Enabled = True
            bnMoveFirstItem.Enabled = True
        Else
            bnMovePreviousItem.Enabled = False
            bnMoveFirstItem.Enabled = False
        End If

    End Function


    ''' <summary>
    ''' Advances one page and reloads. The button is disabled while the reload runs, which blocks
    ''' repeated clicks.
    ''' </summary>
    Private Sub bnMoveNextItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveNextItem.Click
        Me.bnMoveNextItem.Enabled = False
        ' The page text is saved so a failed retrieve can restore the page number the grid still
        ' shows.
        Dim oldPage As String = bnpage.Text
        Try
            ' Moves only when below the total. For example, 3 of 5 becomes 4; at 5 of 5 nothing
            ' happens.
            If CInt(bnpage.Text) < CInt(bntotalPages.Text) Then
                bnpage.Text = CInt(bnpage.Text) + 1
                uiMstRecruitment_Retrieve()
            End If
        Catch ex As Exception
            bnpage.Text = oldPage
            MessageBox.Show(Me, ex.Message)
        Finally
            ' Re-enabled in Finally, so the button comes back whether the retrieve succeeds or
            ' fails.
            Me.bnMoveNextItem.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Mirror of the next-page handler: it goes back one page only when the current page is above
    ''' 1, and restores the old page on error.
    ''' </summary>
    Private Sub bnMovePreviousItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMovePreviousItem.Click
        Me.bnMovePreviousItem.Enabled = False
        Dim oldPage As String = bnpage.Text
        Try
            If CInt(bnpage.Text) > 1 Then
                bnpage.Text = CInt(bnpage.Text) - 1
                uiMstRecruitment_Retrieve()
            End If
        Catch ex As Exception
            bnpage.Text = oldPage
            MessageBox.Show(Me, ex.Message)
        Finally
            Me.bnMovePreviousItem.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Jumps straight to bntotalPages with no comparison, then reloads. On error the previous page
    ''' text is put back.
    ''' </summary>
    Private Sub bnMoveLastItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveLastItem.Click
        Me.bnMoveLastItem.Enabled = False
        Dim oldPage As String = bnpage.Text
        Try
            bnpage.Text = CInt(bntotalPages.Text)
            uiMstRecruitment_Retrieve()
        Catch ex As Exception
            bnpage.Text = oldPage
            MessageBox.Show(Me, ex.Message)
        Finally
            Me.bnMoveLastItem.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Sets the page to 1 and reloads, with the same disable, restore and re-enable pattern as the
    ''' other move buttons.
    ''' </summary>
    Private Sub bnMoveFirstItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveFirstItem.Click
        Me.bnMoveFirstItem.Enabled = False
        Dim oldPage As String = bnpage.Text
        Try
            bnpage.Text = 1
            uiMstRecruitment_Retrieve()
        Catch ex As Exception
            bnpage.Text = oldPage
            MessageBox.Show(Me, ex.Message)
        Finally
            Me.bnMoveFirstItem.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the current page without changing bnpage.
    ''' </summary>
    Private Sub bnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnRefresh.Click
        uiMstRecruitment_Retrieve()
    End Sub

#End Region

    Private Sub obj_Employee_deleted_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles obj_Recruitment_deleted.CheckedChanged

    End Sub

    ''' <summary>
    ''' Pressing Enter in weight switches to the second tab (index 1) and focuses address1. The tab
    ''' must be shown first so the focus lands on a visible control.
    ''' </summary>
    Private Sub obj_Recruitment_weight_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles obj_Recruitment_weight.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.ftabDataDetil.SelectedIndex = 1
            obj_Recruitment_address1.Focus()
        End If
    End Sub

    Private Sub obj_Employee_weight_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles obj_Recruitment_weight.TextChanged

    End Sub

    ''' <summary>
    ''' Enter-key chain on the first tab: name, npwp, Idno, jamsostek, Position_id, Position_id2,
    ''' then entry date.
    ''' </summary>
    Private Sub obj_Position_id_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles obj_Position_id.KeyDown
        If e.KeyCode = Keys.Enter Then
            obj_Position_id2.Focus()

        End If
    End Sub

    Private Sub obj_Position_id_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles obj_Position_id.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Enter in the name box moves focus to the npwp box, the second step of the chain.
    ''' </summary>
    Private Sub obj_Recruitment_name_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles obj_Recruitment_name.KeyDown
        If e.KeyCode = Keys.Enter Then
            obj_Recruitment_npwp.Focus()
        End If
    End Sub

    Private Sub obj_Recruitment_name_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles obj_Recruitment_name.TextChanged

    End Sub

    Private Sub obj_Recruitment_npwp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles obj_Recruitment_npwp.KeyDown
        If e.KeyCode = Keys.Enter Then
            obj_Recruitment_Idno.Focus()
        End If
    End Sub

    Private Sub obj_Recruitment_npwp_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles obj_Recruitment_npwp.TextChanged

    End Sub

    Private Sub obj_Recruitment_Idno_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles obj_Recruitment_Idno.KeyDown
        If e.KeyCode = Keys.Enter Then
            obj_Recruitment_jamsostek.Focus()
        End If
    End Sub

    Private Sub obj_Recruitment_Idno_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles obj_Recruitment_Idno.TextChanged

    End Sub

    Private Sub obj_Recruitment_jamsostek_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles obj_Recruitment_jamsostek.KeyDown
        If e.KeyCode = Keys.Enter Then
            obj_Position_id.Focus()
        End If
    End Sub

    Private Sub obj_Recruitment_jamsostek_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles obj_Recruitment_jamsostek.TextChanged

    End Sub

    Private Sub obj_Position_id2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles obj_Position_id2.KeyDown
        If e.KeyCode = Keys.Enter Then
            obj_Recruitment_entrydate.Focus()
        End If
    End Sub

    Private Sub obj_Position_id2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles obj_Position_id2.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Enter in the entry date switches to the first tab (index 0), then moves on to date of birth.
    ''' </summary>
    Private Sub obj_Recruitment_entrydate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles obj_Recruitment_entrydate.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.ftabDataDetil.SelectedIndex = 0
            obj_Recruitment_dateofbirth.Focus()
        End If
    End Sub

    Private Sub obj_Recruitment_entrydate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles obj_Recruitment_entrydate.ValueChanged

    End Sub

    ''' <summary>
    ''' Date of birth hands focus to the place-of-birth button, so Enter stops at a button rather
    ''' than opening the picker.
    ''' </summary>
    Private Sub obj_Recruitment_dateofbirth_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles obj_Recruitment_dateofbirth.KeyDown
        If e.KeyCode = Keys.Enter Then
            btn_placeofbirth.Focus()
        End If
    End Sub
    Private Sub obj_Recruitment_dateofbirth_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles obj_Recruitment_dateofbirth.ValueChanged

    End Sub

    ''' <summary>
    ''' Gender goes to citizenship, which then goes to the race button.
    ''' </summary>
    Private Sub obj_Recruitment_gender_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles obj_Recruitment_gender.KeyDown
        If e.KeyCode = Keys.Enter Then
            obj_Recruitment_citizenship.Focus()
        End If
    End Sub

    Private Sub obj_Recruitment_gender_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles obj_Recruitment_gender.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Second chain: religion, marital status, blood type, height, weight, and from weight into the
    ''' address tab.
    ''' </summary>
    Private Sub obj_Recruitment_religion_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles obj_Recruitment_religion.KeyDown
        If e.KeyCode = Keys.Enter Then
            obj_Recruitment_maritalstatus.Focus()
        End If
    End Sub

    Private Sub obj_Recruitment_religion_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles obj_Recruitment_religion.SelectedIndexChanged

    End Sub

    Private Sub obj_Recruitment_maritalstatus_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles obj_Recruitment_maritalstatus.KeyDown
        If e.KeyCode = Keys.Enter Then
            obj_Recruitment_bloodtype.Focus()
        End If
    End Sub

    Private Sub obj_Recruitment_bloodtype_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles obj_Recruitment_bloodtype.KeyDown
        If e.KeyCode = Keys.Enter Then
            obj_Recruitment_height.Focus()
        End If
    End Sub

    Private Sub obj_Recruitment_height_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles obj_Recruitment_height.KeyDown
        If e.KeyCode = Keys.Enter Then
            obj_Recruitment_weight.Focus()
        End If
    End Sub

    Private Sub obj_Recruitment_citizenship_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles obj_Recruitment_citizenship.KeyDown
        If e.KeyCode = Keys.Enter Then
            btn_race.Focus()
        End If
    End Sub

    Private Sub obj_Recruitment_citizenship_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles obj_Recruitment_citizenship.TextChanged

    End Sub

    ''' <summary>
    ''' Address chain: address1, notelp1, address2, notelp2. Each step moves focus only, without
    ''' changing tabs.
    ''' </summary>
    Private Sub obj_Recruitment_address1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles obj_Recruitment_address1.KeyDown
        If e.KeyCode = Keys.Enter Then
            obj_Recruitment_notelp1.Focus()
        End If
    End Sub

    Private Sub obj_Recruitment_notelp1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles obj_Recruitment_notelp1.KeyDown
        If e.KeyCode = Keys.Enter Then
            obj_Recruitment_address2.Focus()
        End If
    End Sub

    Private Sub obj_Recruitment_address2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles obj_Recruitment_address2.KeyDown
        If e.KeyCode = Keys.Enter Then
            obj_Recruitment_notelp2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Delegate types with the signatures of the form lifecycle events.
    ''' FormBeforeOpenRowEventHandler matches the ByRef id As Object shape of
    ''' uiMstRecruitment_FormBeforeOpenRow above.
    ''' </summary>
    Private Delegate Sub FormAfterDeleteEventHandler(ByRef id As Object)
    Private Delegate Sub FormAfterNewEventHandler()
    Private Delegate Sub FormAfterOpenRowEventHandler(ByRef id As Object)
    Private Delegate Sub FormAfterSaveEventHandler(ByRef id As Object, ByVal result As uiBase.FormSaveResult)
    Private Delegate Sub FormBeforeDeleteEventHandler(ByRef id As Object)
    Private Delegate Sub FormBeforeNewEventHandler()
    Private Delegate Sub FormBeforeOpenRowEventHandler(ByRef id As Object)
    Private Delegate Sub FormBeforeSaveEventHandler(ByRef id As Object)

End Class
