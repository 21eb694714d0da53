' Drives the list side of the insentif employee form: cascading filter combos, the paging toolbar,
' advanced search, and receipt of a dataset with two flags. Picking an office, division or
' department ticks the checkbox of the next filter level. Paging buttons rewrite the bnpage text
' and then call uiMstinsentif_Retrieve. FormatToolbarList sets which buttons are enabled from
' bnpage and bntotalPages. receiveThread copies its arguments into the shared fields mdataset,
' finish and worker.
Imports FlatTabControl

Partial Public Class uiMstEmployeeinsentif
    Inherits RALNETRO.uiBase

    ''' <summary>
    ''' The id parameters are ByRef, so a handler of these delegates can replace the id its caller
    ''' passes in.
    ''' </summary>
    Public Delegate Sub FormAfterDeleteEventHandler(ByRef id As Object)
    Public Delegate Sub FormAfterOpenRowEventHandler(ByRef id As Object)
    Public Delegate Sub FormAfterSaveEventHandler(ByRef id As Object, ByVal result As uiBase.FormSaveResult)
    Public Delegate Sub FormBeforeDeleteEventHandler(ByRef id As Object)
    Public Delegate Sub FormBeforeNewEventHandler()
    Public Delegate Sub FormBeforeOpenRowEventHandler(ByRef id As Object)
    Public Delegate Sub FormBeforeSaveEventHandler(ByRef id As Object)

#Region "change Event"
    ''' <summary>
    ''' The unit list is refilled each time it opens, so it follows the current department. For
    ''' example, department 5 gives the filter department_id='5'.
    ''' </summary>
    Private Sub cboUnit_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboUnit.DropDown
        If chkDepartment.Checked Then
            cboUnit.Enabled = True
            DataFillFromCache(tbl_MstEmployee_unit_search, "gc_Mstunit_SelectComboDefault", String.Format("department_id='{0}'", cboDepartment.SelectedValue), "")
            ComboLink(cboUnit, "unit_id", "unit_name", tbl_MstEmployee_unit_search, True)
        Else
            cboUnit.Enabled = True
            ' Without the department filter, the same cached query refills the table with no
            ' department condition.
            DataFillFromCache(tbl_MstEmployee_unit_search, "gc_Mstunit_SelectComboDefault", "", "")
            ComboLink(cboUnit, "unit_id", "unit_name", tbl_MstEmployee_unit_search, True)
        End If
    End Sub

    ''' <summary>
    ''' Each level's selection ticks the next level's checkbox: office ticks division, division
    ''' ticks department, and department ticks unit.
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
    ''' The search box stays disabled until a category is chosen.
    ''' </summary>
    Private Sub cboCategories_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCategories.SelectedValueChanged
        txtSearch.Enabled = True
        txtSearch.BackColor = Color.White
    End Sub

    Private Function FormatToolbarList() As Boolean
        bnList.Visible = True
        bnpage.Enabled = True
        bntotalPages.Enabled = True
        bnRefresh.Enabled = True

        ' A page of 0 is shown as 1 before the comparisons below. For example, bnpage "0" becomes
        ' "1".
        If bnList.Items("bnpage").Text = 0 Then
            bnList.Items("bnpage").Text = 1
        End If

        ' On the last page, next and last are disabled. For example, page 3 of 3 disables them,
        ' while page 2 of 3 enables them.
        If CInt(bntotalPages.Text) = CInt(bnpage.Text) Then
            bnMoveLastItem.Enabled = False
            bnMoveNextItem.Enabled = False
            bnMoveLastItem.Enabled = False
        Else
            bnMoveLastItem.Enabled = True
            bnMoveNextItem.Enabled = True
            bnMoveLastItem.Enabled = True
        End If

        ' First and previous are enabled only when the page is above 1.
        If CInt(bnpage.Text) > 1 Then
            bnMovePreviousItem.Enabled = True
            bnMoveFirstItem.Enabled = True
        Else
            bnMovePreviousItem.Enabled = False
            bnMoveFirstItem.Enabled = False
        End If
    End Function

    Private Sub bnMoveNextItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveNextItem.Click
        ' The button is disabled while the page loads. The Finally block re-enables it even on the
        ' early Exit Sub.
        bnMoveNextItem.Enabled = False
        Try
            ' Stops at the last page. Page 3 of 3 exits without retrieving, while page 2 of 3
            ' moves to page 3.
            If CInt(bnpage.Text) >= CInt(bntotalPages.Text) Then Exit Sub
            bnpage.Text = CInt(bnpage.Text) + 1
            uiMstinsentif_Retrieve()
        Catch ex As Exception
        Finally
            bnMoveNextItem.Enabled = True
        End Try
    End Sub

    Private Sub bnMovePreviousItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMovePreviousItem.Click
        bnMovePreviousItem.Enabled = False
        Try
            ' Stops at page 1. Page 2 moves to page 1, while page 1 exits.
            If CInt(bnpage.Text) <= 1 Then Exit Sub
            bnpage.Text = CInt(bnpage.Text) - 1
            uiMstinsentif_Retrieve()
        Catch ex As Exception
        Finally
            bnMovePreviousItem.Enabled = True
        End Try
    End Sub

    Private Sub bnMoveLastItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveLastItem.Click
        bnMoveLastItem.Enabled = False
        Try
            ' Jumps straight to the total page count without comparing it to the current page.
            bnpage.Text = CInt(bntotalPages.Text)
            uiMstinsentif_Retrieve()
        Catch ex As Exception
        Finally
            bnMoveLastItem.Enabled = True
        End Try
    End Sub

    Private Sub bnMoveFirstItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveFirstItem.Click
        bnMoveFirstItem.Enabled = False
        Try
            bnpage.Text = 1
            uiMstinsentif_Retrieve()
        Catch ex As Exception
        Finally
            bnMoveFirstItem.Enabled = True
        End Try
    End Sub

    Private Sub bnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnRefresh.Click


        uiMstinsentif_Retrieve()

    End Sub

    ''' <summary>
    ''' Only assigns the three fields, so code reading mdataset, finish or worker sees the values
    ''' from the latest call.
    ''' </summary>
    Public Sub receiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)

        mdataset = mds
        finish = mfinish
        worker = mworker
    End Sub

    Private Sub chkAdvSearch_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAdvSearch.CheckedChanged
        If chkAdvSearch.Checked Then
            ' The checkbox state is passed on, so chkSearch gets True when ticked and False when
            ' cleared.
            chkSearch(chkAdvSearch, True, txtAdvSearch)
        Else
            chkSearch(chkAdvSearch, False, txtAdvSearch)
        End If
    End Sub

    Private Sub lnkBuilder_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkBuilder.LinkClicked
        Dim dlg As New dlgQueryBuilder
        Dim Rtn As String = txtAdvSearch.Text
        ' With no columns loaded the builder is not opened, and Rtn keeps the current advanced
        ' search text.
        If tbl_MstEmployee.Columns.Count = 0 Then

        Else
            dlg.ShowInTaskbar = False
            dlg.StartPosition = FormStartPosition.CenterParent
            ' DataTable.Clone copies only the column schema, so the builder sees the columns
            ' without any rows.
            dlg.Init(txtAdvSearch.Text, tbl_MstEmployee.Clone)
            Rtn = dlg.OpenDialog(Me)
        End If
        ' The text is written back on both paths, so it is unchanged when the builder was not
        ' opened.
        txtAdvSearch.Text = Rtn
    End Sub

    Private Sub DgvMstabsen_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstabsen.CellContentClick

    End Sub

    Private Sub DgvMstabsen_CellErrorTextChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstabsen.CellErrorTextChanged

    End Sub

    ''' <summary>
    ''' With a DataError handler attached, DataGridView does not show its default error dialog for
    ''' data errors in this grid.
    ''' </summary>
    Private Sub DgvMstabsen_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DgvMstabsen.DataError

    End Sub

#End Region
End Class
