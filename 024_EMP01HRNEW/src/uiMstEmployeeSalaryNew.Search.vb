' Drives the search panel of an employee salary form. Checkboxes switch filter combos and the
' advanced search box on, and each combo refills from cached data just before its list opens.
' Office, division, department and unit form a cascade: choosing a value ticks the next level's
' box, and whether a level's list is narrowed to the parent's selected id depends on the parent's
' checkbox. Picking a category unlocks the plain search box, and a link opens a query builder over
' the employee table's columns.
Imports System.Data.SqlClient

Partial Public Class uiMstEmployeeSalaryNew

    Inherits uiBase

#Region "embeded code for Checkboxes and textboxes of Advance Serach"


    Private Sub chkDepartment_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDepartment.CheckedChanged
        ' The combo is enabled before chkCheckedCmb runs, so whatever state that helper then sets
        ' is the state the user ends with.
        cboDepartment.Enabled = True
        chkCheckedCmb(chkDepartment, cboDepartment)
    End Sub

    Private Sub chkUnit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUnit.CheckedChanged
        cboUnit.Enabled = True
        chkCheckedCmb(chkUnit, cboUnit)
    End Sub


    Private Sub chkAdvSearch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAdvSearch.CheckedChanged
        ' Both branches differ only in the flag, which always equals chkAdvSearch.Checked.
        If chkAdvSearch.Checked = True Then
            chkSearch(chkAdvSearch, True, txtAdvSearch)
        Else
            chkSearch(chkAdvSearch, False, txtAdvSearch)
        End If

    End Sub


#End Region

#Region "Search Code made by me"



    Private Sub cboOffice_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboOffice.DropDown
        cboOffice.Enabled = True
        ' Office is the top of the cascade, so its list is always loaded unfiltered on every
        ' opening.
        DataFillFromCache(tbl_MstEmployee_office_search, "gc_MstOffice_SelectComboDefault", "", "")
        ComboLink(cboOffice, "office_id", "office_name", tbl_MstEmployee_office_search, True)

    End Sub


    Private Sub cboDivision_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDivision.DropDown
        ' The division list is narrowed only while the office box is ticked; otherwise every
        ' division is offered.
        If chkOffice.Checked Then
            cboDivision.Enabled = True
            ' For an office whose selected value is 3 the filter reads office_id='3'; with nothing
            ' selected String.Format writes an empty value, giving office_id=''.
            DataFillFromCache(tbl_MstEmployee_division_search, "gc_Mstdivision_SelectComboDefault", String.Format("office_id='{0}'", cboOffice.SelectedValue), "")
            ComboLink(cboDivision, "division_id", "division_name", tbl_MstEmployee_division_search, True)
        Else
            cboDivision.Enabled = True
            DataFillFromCache(tbl_MstEmployee_division_search, "gc_Mstdivision_SelectComboDefault", "", "")
            ComboLink(cboDivision, "division_id", "division_name", tbl_MstEmployee_division_search, True)
        End If

    End Sub

    Private Sub cboDepartment_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDepartment.DropDown
        ' Same pattern one level down: the division box decides whether departments are narrowed
        ' to the selected division.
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
        ' Units are narrowed to the selected department only while the department box is ticked.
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

    Private Sub cboOffice_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboOffice.SelectedValueChanged
        ' Ticking the division box here means the department list will be filtered by division the
        ' next time it opens.
        chkDivision.Checked = True

    End Sub
    Private Sub cboDivision_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDivision.SelectedValueChanged
        ' Ticking the department box makes the unit list filter by the chosen department.
        chkDepartment.Checked = True
    End Sub

    Private Sub cboDepartment_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDepartment.SelectedValueChanged
        chkUnit.Checked = True
    End Sub
    Private Sub cboCategories_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCategories.SelectedValueChanged
        ' The plain search box stays locked until a category is picked, since the text is searched
        ' within that category.
        txtSearch.Enabled = True
        txtSearch.BackColor = Color.White
    End Sub


#End Region

#Region "Advanced Search"

    Private Sub lnkBuilder_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkBuilder.LinkClicked
        Dim dlg As New dlgQueryBuilder
        Dim strValue As String = txtAdvSearch.Text
        ' With an empty employee table the builder is skipped and the current text is written back
        ' unchanged.
        If tbl_MstEmployee.Rows.Count <> 0 Then
            dlg.ShowInTaskbar = False
            dlg.StartPosition = FormStartPosition.CenterParent
            ' Clone passes only the table's structure, so the builder sees the columns but no
            ' employee rows.
            dlg.Init(txtAdvSearch.Text, tbl_MstEmployee.Clone)
            strValue = dlg.OpenDialog(Me)
        End If
        txtAdvSearch.Text = strValue
    End Sub

#End Region

    ''' <summary>
    ''' The ids and results are passed ByRef, so a handler matching these signatures can replace the
    ''' caller's value.
    ''' </summary>
    Private Delegate Sub FormAfterDeleteEventHandler(ByRef id As Object)
    Private Delegate Sub FormAfterNewEventHandler(ByRef result As Object)
    Private Delegate Sub FormAfterOpenRowEventHandler(ByRef id As Object)
    Private Delegate Sub FormAfterSaveEventHandler(ByRef id As Object, ByVal result As uiBase.FormSaveResult)
    Private Delegate Sub FormBeforeDeleteEventHandler(ByRef id As Object)
    Private Delegate Sub FormBeforeNewEventHandler(ByRef result As Object)
    Private Delegate Sub FormBeforeOpenRowEventHandler(ByRef id As Object)
    Private Delegate Sub FormBeforeSaveEventHandler(ByRef id As Object)

End Class
