' Drives the list side of the payroll closing form: cascading filter combos, the advanced-search
' query builder, page navigation and the tree grid whose CLOSE button runs the closing. Picking an
' office, division or department ticks a checkbox, and two of those checkboxes decide whether the
' next combo's dropdown loads rows filtered by the parent's selected value or every row. Each
' navigation button rewrites the page number text in the toolbar, then calls
' uiTrnPayrollPosting_Retrieve, and puts the old page back if that throws. receiveThread only
' stores a dataset and two flags in form fields for other code to read.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.Windows.Forms

Partial Public Class uiTrnPayrollClosing

    Inherits uiBase

    ''' <summary>
    ''' The list is refilled on every dropdown, so it follows the current division choice. When
    ''' chkDivision is ticked, the filter text becomes division_id='&lt;cboDivision selected
    ''' value&gt;'.
    ''' </summary>
    Private Sub cboDepartment_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDepartment.DropDown
        If chkDivision.Checked Then
            cboDepartment.Enabled = True
            DataFillFromCache(tbl_TrnPayrollPosting_department, "gc_Mstdepartment_SelectComboDefault", _
                                    String.Format("division_id='{0}'", cboDivision.SelectedValue), "")
            ComboLink(cboDepartment, "department_id", "department_name", tbl_TrnPayrollPosting_department, True)
        Else
            ' With chkDivision unticked, the empty filter loads every department.
            cboDepartment.Enabled = True
            DataFillFromCache(tbl_TrnPayrollPosting_department, "gc_Mstdepartment_SelectComboDefault", "", "")
            ComboLink(cboDepartment, "department_id", "department_name", tbl_TrnPayrollPosting_department, True)
        End If
    End Sub

    ''' <summary>
    ''' This mirrors the department dropdown one level down: chkDepartment decides whether units are
    ''' filtered by department_id='&lt;cboDepartment selected value&gt;'.
    ''' </summary>
    Private Sub cboUnit_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboUnit.DropDown
        If chkDepartment.Checked Then
            cboUnit.Enabled = True
            DataFillFromCache(tbl_TrnPayrollPosting_unit, "gc_Mstunit_SelectComboDefault", _
                                    String.Format("department_id='{0}'", cboDepartment.SelectedValue), "")
            ComboLink(cboUnit, "unit_id", "unit_name", tbl_TrnPayrollPosting_unit, True)
        Else
            cboUnit.Enabled = True
            DataFillFromCache(tbl_TrnPayrollPosting_unit, "gc_Mstunit_SelectComboDefault", "", "")
            ComboLink(cboUnit, "unit_id", "unit_name", tbl_TrnPayrollPosting_unit, True)
        End If
    End Sub

    ''' <summary>
    ''' Ticking chkDivision here makes the next department dropdown filter by the selected division.
    ''' </summary>
    Private Sub cboOffice_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboOffice.SelectedValueChanged
        chkDivision.Checked = True
    End Sub

    ''' <summary>
    ''' Ticking chkDepartment makes the next unit dropdown filter by the selected department.
    ''' </summary>
    Private Sub cboDivision_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDivision.SelectedValueChanged
        chkDepartment.Checked = True
    End Sub

    Private Sub cboDepartment_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDepartment.SelectedValueChanged
        chkUnit.Checked = True
    End Sub

    ''' <summary>
    ''' The search box is enabled only once a category is picked, and it is given a white background
    ''' at the same time.
    ''' </summary>
    Private Sub cboCategories_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCategories.SelectedValueChanged
        txtSearch.Enabled = True
        txtSearch.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Both branches pass the same checkbox and text box to chkSearch; only the flag differs, and
    ''' it matches the checked state.
    ''' </summary>
    Private Sub chkAdvSearch_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAdvSearch.CheckedChanged
        If chkAdvSearch.Checked Then
            chkSearch(chkAdvSearch, True, txtAdvSearch)
        Else
            chkSearch(chkAdvSearch, False, txtAdvSearch)
        End If
    End Sub

    ''' <summary>
    ''' The builder opens only when the list has rows. It gets the current advanced-search text and
    ''' a schema-only Clone of the table. With an empty list, filter stays "" and the
    ''' advanced-search text is cleared.
    ''' </summary>
    Private Sub lnkBuilder_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkBuilder.LinkClicked
        Dim dlg As New dlgQueryBuilder
        Dim filter As String = ""
        If tbl_TrnPayrollPosting.Rows.Count <> 0 Then
            dlg.ShowInTaskbar = False
            dlg.StartPosition = FormStartPosition.CenterParent
            dlg.Init(txtAdvSearch.Text, tbl_TrnPayrollPosting.Clone)
            filter = dlg.OpenDialog(Me)
        End If
        txtAdvSearch.Text = filter
    End Sub

    ''' <summary>
    ''' Only stores the dataset and the finish and worker flags in form fields; nothing else happens
    ''' here.
    ''' </summary>
    Public Sub receiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        mdataset = mds
        finish = mfinish
        worker = mworker
    End Sub

    ''' <summary>
    ''' A page text of 0 is raised to 1 before comparing. For page 1 of 3, next and last are enabled
    ''' and previous and first are disabled; for page 3 of 3 it is the reverse. CInt throws if
    ''' either text is not numeric.
    ''' </summary>
    Private Function FormatToolbarList() As Boolean

        bnList.Visible = False

        bnpage.Enabled = True
        bntotalPages.Enabled = True
        bnRefresh.Enabled = True

        If bnList.Items.Item("bnpage").Text = 0 Then bnList.Items.Item("bnpage").Text = 1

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
    ''' The button is disabled while the page loads, so repeated clicks cannot start overlapping
    ''' retrieves. The page only advances while it is below the total, and the button is re-enabled
    ''' whether or not the load failed.
    ''' </summary>
    Private Sub bnMoveNextItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveNextItem.Click
        bnMoveNextItem.Enabled = False
        Dim oldPage As String = bnpage.Text
        Try
            If CInt(bnpage.Text) < CInt(bntotalPages.Text) Then
                bnpage.Text = CInt(bnpage.Text) + 1
                uiTrnPayrollPosting_Retrieve()
            End If
        Catch ex As Exception
            bnpage.Text = oldPage
            MessageBox.Show(ex.Message)
        End Try
        bnMoveNextItem.Enabled = True
    End Sub

    ''' <summary>
    ''' This works like next, but it stops at page 1: on page 1 nothing is reloaded.
    ''' </summary>
    Private Sub bnMovePreviousItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMovePreviousItem.Click
        bnMovePreviousItem.Enabled = False
        Dim oldPage As String = bnpage.Text
        Try
            If CInt(bnpage.Text) > 1 Then
                bnpage.Text = CInt(bnpage.Text) - 1
                uiTrnPayrollPosting_Retrieve()
            End If
        Catch ex As Exception
            bnpage.Text = oldPage
            MessageBox.Show(ex.Message)
        End Try
        bnMovePreviousItem.Enabled = True
    End Sub

    ''' <summary>
    ''' Jumps to the total page count without comparing, so it reloads even when already on the last
    ''' page.
    ''' </summary>
    Private Sub bnMoveLastItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveLastItem.Click
        bnMoveLastItem.Enabled = False
        Dim oldPage As String = bnpage.Text
        Try
            ' CInt throws if the page count text is not numeric; the catch below shows it.
            bnpage.Text = CInt(bntotalPages.Text)
            uiTrnPayrollPosting_Retrieve()
        Catch ex As Exception
            bnpage.Text = oldPage
            MessageBox.Show(ex.Message)
        End Try
        bnMoveLastItem.Enabled = True
    End Sub

    ''' <summary>
    ''' Always resets to page 1 and reloads, even when already there.
    ''' </summary>
    Private Sub bnMoveFirstItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveFirstItem.Click
        bnMoveFirstItem.Enabled = False
        Dim oldPage As String = bnpage.Text
        Try
            bnpage.Text = 1
            uiTrnPayrollPosting_Retrieve()
        Catch ex As Exception
            bnpage.Text = oldPage
            MessageBox.Show(ex.Message)
        End Try
        bnMoveFirstItem.Enabled = True
    End Sub

    ''' <summary>
    ''' Reloads the current page with no page change.
    ''' </summary>
    Private Sub bnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnRefresh.Click
        uiTrnPayrollPosting_Retrieve()
    End Sub

    Private Sub obj_Year_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Year.DropDown

    End Sub
    Private Sub obj_Year_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Year.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' For each cached department, appends a detail row holding the department id and the chosen
    ''' month and year. Rows are added, not replaced, so a second click adds a second set.
    ''' </summary>
    Private Sub obj_generate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles obj_generate.Click
        DataFillFromCache(tbl_Department, "gcMstDepartment_Select", "", "")
        For i As Integer = 0 To tbl_Department.Rows.Count - 1
            Dim DataRow As DataRow = tbl_TrnPayrollPostingDetil.NewRow
            DataRow("Department_id") = clsUtil.IsDbNull(tbl_Department.Rows(i)("Department_id"), "")
            DataRow("payroll_month") = obj_Month.SelectedValue
            DataRow("payroll_year") = obj_Year.Text
            tbl_TrnPayrollPostingDetil.Rows.Add(DataRow)
        Next
    End Sub

    ''' <summary>
    ''' Builds a 43-column grid with one header row 30 pixels high. Width 0 hides columns 3 and 6 to
    ''' 8. Column 4 is a read-only Boolean checkbox. ComboList "|..." gives column 5 an ellipsis
    ''' button, which raises CellButtonClick.
    ''' </summary>
    Public Overridable Sub format_DgvTree()
        With DgvMstProject
            .Tree.Column = 0
            .Rows.Count = 1
            .Cols.Count = 43
            .Rows(0).Height = 30
            .Cols(1).Caption = "Year"
            .Cols(2).Caption = "Month"
            .Cols(4).Caption = "Is Closing"
            .Cols(5).Caption = "CLOSE"

            .Cols(4).DataType = GetType(Boolean)
            .Cols(1).AllowEditing = False
            .Cols(2).AllowEditing = False
            .Cols(3).AllowEditing = False
            .Cols(4).AllowEditing = False
            .Cols(5).ComboList = "|..."

            .Cols(1).Width = 40
            .Cols(2).Width = 40
            .Cols(3).Width = 0
            .Cols(4).Width = 50
            .Cols(5).Width = 40
            .Cols(6).Width = 0
            .Cols(7).Width = 0
            .Cols(8).Width = 0

            ' Style prop
            .Tree.Style = C1.Win.C1FlexGrid.TreeStyleFlags.CompleteLeaf
            .Tree.LineStyle = Drawing2D.DashStyle.Solid
            .Tree.LineColor = Color.DarkGray
            .BackColor = Color.White
            .Cols(0).StyleNew.BackColor = Color.Gainsboro
        End With

    End Sub

    ''' <summary>
    ''' Only the column 5 CLOSE button acts. Values are read from the clicked row; the web service
    ''' call runs the closing, then the list is reloaded, and the cursor is reset in each catch
    ''' path.
    ''' </summary>
    Private Sub DgvMstProject_CellButtonClick(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles DgvMstProject.CellButtonClick
        Select Case e.Col
            Case 5
                Dim payroll_month As String = CStr(DgvMstProject(e.Row, 3))
                Dim payroll_year As String = CStr(DgvMstProject(e.Row, 3))
                Dim office_id As String = CStr(DgvMstProject(e.Row, 2))


                ' An empty column 3 value ends the click before any service call.
                If payroll_month = "" Then Exit Sub
                Try
                    Me.Cursor = Cursors.WaitCursor
                    wsDataset.uiTrnPayroll_Closing(office_id, payroll_year, "", "")
                    MessageBox.Show("Payroll has been Closing", "CLOSING", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    uiTrnPayrollPosting_Retrieve()
                    Me.Cursor = Cursors.Default
                Catch ex As OleDbException
                    MessageBox.Show(ex.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Me.Cursor = Cursors.Default
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Me.Cursor = Cursors.Default
                Finally
                End Try
        End Select
    End Sub

    ''' <summary>
    ''' These delegate signatures pass id ByRef, so a handler can replace the id seen by the caller.
    ''' </summary>
    Public Delegate Sub FormAfterDeleteEventHandler(ByRef id As Object)
    Public Delegate Sub FormAfterOpenRowEventHandler(ByRef id As Object)
    Public Delegate Sub FormAfterSaveEventHandler(ByRef id As Object, ByVal result As uiBase.FormSaveResult)
    Public Delegate Sub FormBeforeDeleteEventHandler(ByRef id As Object)
    Public Delegate Sub FormBeforeNewEventHandler()
    Public Delegate Sub FormBeforeOpenRowEventHandler(ByRef id As Object)
    Public Delegate Sub FormBeforeSaveEventHandler(ByRef id As Object)

End Class
