' Runs the employee shift master screen: at load it reads startup parameters and fills lookup
' lists, then it switches between a list tab and a detail tab, cascades the search filter combos
' and pages through the list. Tab 0 enables only Load and Query. Tab 1 enables the editing buttons
' and opens either the current grid row or a new record. Each office, division, department and
' unit combo refills from cache when it drops down, filtered by its parent's selected value when
' the parent's checkbox is ticked, and picking a value ticks the next level's checkbox. Page
' buttons change the page number, call the retrieve routine and restore the previous page when
' retrieval returns False. Unsaved changes are found by comparing current table sizes and modified
' rows against the stored sizes, and only then is the user asked to save.
#Region "IMPORT LIST"
Imports System.Data.SqlClient
Imports System.ComponentModel.Design
#End Region

Partial Public Class uiMstEmployeeShift : Inherits uiBase

#Region "Form Attribute"

    '2. Size Data Frame 
    '------------------
    '3. Master Table 
    '---------------

    '4. Selected Search Parameter
    '----------------------------

    '5. Distinct Table for Property
    '----------------------------------------
    '------------------------------------------------------------------------------

#End Region

#Region "Controls"
#End Region

#Region "Transaction"
    ''' <summary>
    ''' Returns True when the caller may go on: nothing changed, the user saved successfully, or the
    ''' user chose No. Returns False when the user cancels or the save fails.
    ''' </summary>
    Private Function uiMstEmployeeShift_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean
        Dim conn As OleDb.OleDbConnection = New OleDb.OleDbConnection(DSN)
        Dim trans As OleDb.OleDbTransaction
        Dim i As Integer = 0
        Dim Cancel As Boolean = True
        Dim key As Object = New Object
        Dim ChildState As DataRowState
        Dim DelDetil As Boolean = True
        Dim r As Integer
        Dim cancelAction As Boolean = False
        Dim FormSave As FormSaveResult


        'End edit row and data grid.
        BindingContext(tbl_MstEmployeeshift_Temp).EndCurrentEdit()
        ' Pending edits on both bindings are committed before comparing, so a value still being
        ' typed counts as a modification instead of slipping past the check.
        BindingContext(tbl_MstEmployeeShiftDetil).EndCurrentEdit()
        '1. Confirm if userdata is not change, then return true
        If clsUtil.GetDataTableSize(tbl_MstEmployeeshift_Temp) = tbl_MstEmployeeshift_Temp_Size And tbl_MstEmployeeshift_Temp.GetChanges(DataRowState.Modified) Is Nothing And clsUtil.GetDataTableSize(tbl_MstEmployeeShiftDetil) = tbl_MstEmployeeshiftDetil_Size And tbl_MstEmployeeShiftDetil.GetChanges(DataRowState.Modified) Is Nothing Then
            cancelAction = False
            Return True
        Else
            cancelAction = True
        End If

        '2. Get change content
        If DgvMstEmployeeShift.CurrentCell Is Nothing = False Or cancelAction = True Then
            BindingContext(tbl_MstEmployeeshift_Temp).EndCurrentEdit()
            Dim tbEmployeeChanges As DataTable = tbl_MstEmployeeshift_Temp.GetChanges()

            'End Edit Detil           
            DgvMstEmployeeShiftDetil.EndEdit()
            BindingContext(tbl_MstEmployeeShiftDetil).EndCurrentEdit()
            Dim tbEmployeeShiftDetilChanges As DataTable = tbl_MstEmployeeShiftDetil.GetChanges()

            ' GetChanges returns Nothing when a table has no pending changes, so the prompt
            ' appears only if either table has added, deleted or modified rows; otherwise the move
            ' goes ahead with True.
            If tbEmployeeChanges IsNot Nothing Or tbEmployeeShiftDetilChanges IsNot Nothing Then
                ' Yes continues only if the save returns True. No lets the move go ahead without
                ' saving. Cancel returns False so the caller stays put.
                Select Case MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                    Case Windows.Forms.DialogResult.Yes
                        ' key is still a new empty Object here. The employee id is read only after
                        ' the transaction starts.
                        ' Saved through the service, as btnSave does.
                        Cancel = uiMstEmployeeShift_Save()
                    Case Windows.Forms.DialogResult.No
                        Cancel = True
                    Case Windows.Forms.DialogResult.Cancel
                        Cancel = False
                End Select
            Else
                Cancel = True
            End If
        End If
        Return Cancel
    End Function


    ''' <summary>
    ''' Shows the message and returns True if the Try block throws, otherwise returns False.
    ''' </summary>
    Private Function uiMstEmployeeShift_FormError() As Boolean
        Try

        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return True
        End Try
        Return False
    End Function
#End Region

#Region "BODY"
    ''' <summary>
    ''' Startup reads the hosting parameters, fills the month and year lookups, sets up the paging
    ''' toolbar and bindings, and ends with the same toolbar state as the list tab.
    ''' </summary>
    Private Sub uiMstEmployeeShift_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The disabled page is taken out of the tab control, so the user can never select it.
        ftabMain.TabPages.Remove(ftabMain_Disabled)

        Dim col_Param As New Collection

        ' Any exception ends loading with a message, and the remaining steps, including the default
        ' toolbar state, are skipped.
        Try

            ' Program id, session id, company and the two company flags are read from the
            ' browser's parameter string only when a browser host exists; otherwise those fields
            ' keep their current values.
            If Browser IsNot Nothing Then
                col_Param = GetParameterCollection(Parameter)
                _PROGID = GetValueFromParameter(col_Param, "PROGID")
                _SESSIONID = GetValueFromParameter(col_Param, "SESSIONID")
                _company = GetValueFromParameter(col_Param, "company")
                _company_CANBE_CHANGED = GetBolValueFromParameter(col_Param, "company_CANBE_CHANGED")
                _company_CANBE_BROWSED = GetBolValueFromParameter(col_Param, "company_CANBE_BROWSED")
            End If

            'Bind datagrid to table adapter
            DgvMstEmployeeShift.DataSource = tbl_MstEmployeeShift


            'If Browser not active or UI open not from main control
            If (Browser IsNot Nothing And Me.Name = "MainControl") Or (Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then

                ' Runs only when hosted in a browser under the name MainControl, or outside a
                ' browser in an application not named TransBrowser; in other hosts the program
                ' settings are not merged and the month combo stays empty.
                MergeProgramSetting(_PROGID)


                'Initialize Other Parameter

                DataFillFromCache(tbl_MstMonth, "gcMstGeneral_Select", "general_type = 'Month_name'", "")
                ' The month combo lists cached general records of type Month_name, with
                ' general_code as the value and general_name as the text.
                With obj_Month
                    ComboLink(obj_Month, "general_code", "general_name", tbl_MstMonth, True)
                End With

            End If

            ' Years run from 2010 through next year, so if the current year is Y the list holds Y
            ' - 2008 entries.
            obj_Year.Items.Clear()
            For I As Integer = 2010 To Now.Year + 1
                Call obj_Year.Items.Add(I)
            Next


            'Update table adapter on process
            wsDataset.Url = ServiceUrl

            'Format Toolbar List
            FormatToolbarList()

            'Start Data Relation 
            If (Browser IsNot Nothing And Me.Name = "MainControl") Or (Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then
                ' The page number comes from the saved "page" setting only under the same hosting
                ' condition; either way the current Page value is shown in bnrow.
                Page = GetSetting("page")
            End If
            bnrow.Text = Page

            InitLayoutUI()
            BindingStop()
            BindingStart()

            'Default toolbar menu open
            tbtnSave.Enabled = False
            ' These settings match the tab 0 state in ftabMain_SelectedIndexChanged, so the form
            ' opens as if the list tab were selected.
            tbtnDel.Enabled = False
            tbtnLoad.Enabled = True
            tbtnRowAdd.Enabled = False
            tbtnRowDel.Enabled = False
            tbtnQuery.Enabled = True

            If (Browser IsNot Nothing And Me.Name = "MainControl") Or (Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' Tab 0 is the list, with save, delete and row editing off and Load and Query on. Tab 1
    ''' reverses every button, and the active page gets the lighter WhiteSmoke background.
    ''' </summary>
    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged
        Select Case ftabMain.SelectedIndex
            Case 0
                tbtnSave.Enabled = False : tbtnDel.Enabled = False : tbtnLoad.Enabled = True : tbtnQuery.Enabled = True : tbtnRowAdd.Enabled = False : tbtnRowDel.Enabled = False
                ftabMain.TabPages(0).BackColor = Color.WhiteSmoke
                ftabMain.TabPages(1).BackColor = Color.Gainsboro
            Case 1
                tbtnSave.Enabled = True : tbtnDel.Enabled = True : tbtnLoad.Enabled = False : tbtnQuery.Enabled = False : tbtnRowAdd.Enabled = True : tbtnRowDel.Enabled = True
                ftabMain.TabPages(0).BackColor = Color.Gainsboro
                ftabMain.TabPages(1).BackColor = Color.WhiteSmoke
                ' Entering tab 1 opens the grid's current row by its index, or starts a new record
                ' when the grid has no current row.
                If DgvMstEmployeeShift.CurrentRow IsNot Nothing Then
                    uiMstEmployeeShift_OpenRow(DgvMstEmployeeShift.CurrentRow.Index)
                Else
                    uiMstEmployeeShift_NewData()
                End If
        End Select
    End Sub

    Private Sub ftabMain_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles ftabMain.Selecting
        Select Case ftabMain.SelectedIndex
            Case 0
            Case 1
        End Select
    End Sub

    Private Sub DgvMstEmployee_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstEmployeeShift.CellDoubleClick
        ' Header cells report index -1, so clicks on row or column headers are ignored.
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then Exit Sub
        If DgvMstEmployeeShift.CurrentRow IsNot Nothing Then
            ' Switching the tab raises SelectedIndexChanged, which opens the double-clicked row.
            ftabMain.SelectedIndex = 1
        End If
    End Sub


    ''' <summary>
    ''' Passes the given id to the employee selection dialog as its data requirement, shows the
    ''' dialog centred over this form without a taskbar entry, minimise or maximise buttons, and
    ''' returns whatever OpenDialog returns.
    ''' </summary>
    Friend Function Open_Employee(ByRef employee_id As String) As Object
        Dim _employee_id As String
        Dim mdlgSelectEmployee As dlgSelect_Employee = New dlgSelect_Employee
        _employee_id = employee_id
        mdlgSelectEmployee.ShowInTaskbar = False
        mdlgSelectEmployee.StartPosition = FormStartPosition.CenterParent
        mdlgSelectEmployee.MinimizeBox = False
        mdlgSelectEmployee.MaximizeBox = False

        mdlgSelectEmployee.dlgSetDataRequirementEmployee(employee_id)
        Dim res As Object = mdlgSelectEmployee.OpenDialog(Me, Me, "")

        Return res
    End Function

    Private Sub uiMstEmployeeShift_FormBeforeOpenRow(ByRef id As Object) Handles Me.FormBeforeOpenRow
        Dim _index As Integer = DgvMstEmployeeShift.CurrentRow.Index
    End Sub

    ''' <summary>
    ''' Enables the text box with a white background when value is True, and disables it with a
    ''' Gainsboro background otherwise.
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
    ''' Follows the same colour rule as chkSearch: the combo is enabled and white only while its
    ''' checkbox is ticked.
    ''' </summary>
    Private Sub chkCheckedCmb(ByVal chk As CheckBox, ByVal cmb As ComboBox)
        If chk.Checked = True Then
            cmb.Enabled = True : cmb.BackColor = Color.White
        Else
            cmb.Enabled = False : cmb.BackColor = Color.Gainsboro
        End If
    End Sub

    Private Sub chkCheckedCmbTxt(ByVal chk As CheckBox, ByVal cmb As ComboBox, ByVal txt As TextBox)
        If chk.Checked = True Then
            txt.Enabled = True : txt.BackColor = Color.White
            cmb.Enabled = True : cmb.BackColor = Color.White
        Else
            txt.Enabled = False : txt.BackColor = Color.Gainsboro
            cmb.Enabled = False : cmb.BackColor = Color.Gainsboro
        End If
    End Sub

    Private Sub chkCategories_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCategories.CheckedChanged
        chkCheckedCmb(chkCategories, cboCategories)
    End Sub

    Private Sub chkOffice_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkOffice.CheckedChanged
        ' The combo is enabled first, and chkCheckedCmb then sets its final state from the
        ' checkbox, so an unticked box still leaves it disabled.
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

    Private Sub cboOffice_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboOffice.DropDown
        cboOffice.Enabled = True
        ' The office list is refilled from cache with no filter every time it drops down.
        DataFillFromCache(tbl_MstEmployeeshift_office_search, "gc_MstOffice_SelectComboDefault", "", "")

        ComboLink(cboOffice, "office_id", "office_name", tbl_MstEmployeeshift_office_search, True)
    End Sub

    Private Sub cboDivision_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDivision.DropDown
        ' With the office filter ticked, divisions are limited to the chosen office. For example,
        ' a selected value of OF1 gives the filter office_id='OF1'. Otherwise all divisions load.
        If chkOffice.Checked = True Then
            cboDivision.Enabled = True
            DataFillFromCache(tbl_MstEmployeeshift_division_search, "gc_Mstdivision_SelectComboDefault", String.Format("office_id='{0}'", cboOffice.SelectedValue), "")
            ComboLink(cboDivision, "division_id", "division_name", tbl_MstEmployeeshift_division_search, True)
        Else
            cboDivision.Enabled = True
            DataFillFromCache(tbl_MstEmployeeshift_division_search, "gc_Mstdivision_SelectComboDefault", "", "")
            ComboLink(cboDivision, "division_id", "division_name", tbl_MstEmployeeshift_division_search, True)
        End If
    End Sub

    Private Sub cboDepartment_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDepartment.DropDown
        ' Same pattern one level down: a ticked division filter limits departments through a
        ' division_id filter built from cboDivision.SelectedValue.
        If chkDivision.Checked = True Then
            cboDepartment.Enabled = True
            DataFillFromCache(tbl_MstEmployeeshift_department_search, "gc_Mstdepartment_SelectComboDefault", String.Format("division_id='{0}'", cboDivision.SelectedValue), "")
            ComboLink(cboDepartment, "department_id", "department_name", tbl_MstEmployeeshift_department_search, True)
        Else
            cboDepartment.Enabled = True
            DataFillFromCache(tbl_MstEmployeeshift_department_search, "gc_Mstdepartment_SelectComboDefault", "", "")
            ComboLink(cboDepartment, "department_id", "department_name", tbl_MstEmployeeshift_department_search, True)
        End If
    End Sub

    Private Sub cboUnit_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboUnit.DropDown
        ' A ticked department filter limits units through a department_id filter; without it, all
        ' units load.
        If chkDepartment.Checked = True Then
            cboUnit.Enabled = True
            DataFillFromCache(tbl_MstEmployeeshift_unit_search, "gc_Mstunit_SelectComboDefault", String.Format("department_id='{0}'", cboDepartment.SelectedValue), "")
            ComboLink(cboUnit, "unit_id", "unit_name", tbl_MstEmployeeshift_unit_search, True)
        Else
            cboUnit.Enabled = True
            DataFillFromCache(tbl_MstEmployeeshift_unit_search, "gc_Mstunit_SelectComboDefault", "", "")
            ComboLink(cboUnit, "unit_id", "unit_name", tbl_MstEmployeeshift_unit_search, True)
        End If
    End Sub

    Private Sub cboOffice_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboOffice.SelectedValueChanged
        ' Choosing an office ticks the division box, which enables its combo. The division and
        ' department handlers below continue this chain, so one choice can open every lower filter
        ' in turn.
        chkDivision.Checked = True
    End Sub

    Private Sub cboDivision_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDivision.SelectedValueChanged
        chkDepartment.Checked = True
    End Sub

    Private Sub cboDepartment_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDepartment.SelectedValueChanged
        chkUnit.Checked = True
    End Sub

    Private Sub cboCategories_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCategories.SelectedValueChanged
        ' A category choice enables the free-text search box, even if chkCategories is later
        ' unticked.
        txtSearch.Enabled = True
        txtSearch.BackColor = Color.White
    End Sub

    Private Sub chkAdvSearch_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAdvSearch.CheckedChanged
        If chkAdvSearch.Checked = True Then
            ' The advanced search box follows the checkbox state through chkSearch.
            chkSearch(chkAdvSearch, True, txtAdvSearch)
        Else
            chkSearch(chkAdvSearch, False, txtAdvSearch)
        End If
    End Sub

    Private Sub lnkBuilder_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkBuilder.LinkClicked
        Dim dlg As dlgQueryBuilder = New dlgQueryBuilder
        Dim ret As String = ""

        ' The query builder opens only when the list table has rows. It receives the current
        ' advanced text and an empty copy of the table's schema made by Clone.
        If tbl_MstEmployeeShift.Rows.Count <> 0 Then
            dlg.ShowInTaskbar = False
            dlg.StartPosition = FormStartPosition.CenterParent
            dlg.Init(txtAdvSearch.Text, tbl_MstEmployeeShift.Clone)
            ret = dlg.OpenDialog(Me)
        End If

        ' When the table is empty, ret stays empty, so the advanced search text is cleared.
        txtAdvSearch.Text = ret
    End Sub

    ''' <summary>
    ''' Stores the dataset and the finish and worker flags in the form's fields for the other
    ''' partial class files to read.
    ''' </summary>
    Sub receiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        mdataset = mds
        finish = mfinish
        worker = mworker
    End Sub

#End Region

#Region "Primary Table Control"

#End Region

#Region "ComboBox"

    ''' <summary>
    ''' Turns on the paging controls and raises a page number of 0 to 1. Next and last are disabled
    ''' on the final page (for example page 3 of 3), and previous and first are disabled on page 1.
    ''' CInt throws on non-numeric text, and during Load that exception ends loading through its
    ''' Catch.
    ''' </summary>
    Private Function FormatToolbarList() As Boolean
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

    Private Sub bnMoveNextItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveNextItem.Click
        ' The button stays disabled while retrieval runs so repeated clicks cannot stack, and
        ' Finally enables it again even after an error.
        bnMoveNextItem.Enabled = False
        Dim prevPage As String = bnpage.Text
        Try
            ' The page moves only while it is below the total. For example, page 2 of 5 becomes 3,
            ' and drops back to 2 if retrieval returns False.
            If CInt(bnpage.Text) < CInt(bntotalPages.Text) Then
                bnpage.Text = CInt(bnpage.Text) + 1
                If Not uiMstEmployeeShift_Retrieve() Then bnpage.Text = prevPage
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            bnMoveNextItem.Enabled = True
        End Try
    End Sub

    Private Sub bnMovePreviousItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMovePreviousItem.Click
        bnMovePreviousItem.Enabled = False
        Dim prevPage As String = bnpage.Text
        Try
            ' Moves back one page only from page 2 or higher. Exceptions here are caught without
            ' showing a message, unlike the next and last buttons.
            If CInt(bnpage.Text) > 1 Then
                bnpage.Text = CInt(bnpage.Text) - 1
                If Not uiMstEmployeeShift_Retrieve() Then bnpage.Text = prevPage
            End If
        Catch ex As Exception
        Finally
            bnMovePreviousItem.Enabled = True
        End Try
    End Sub

    Private Sub bnMoveLastItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveLastItem.Click
        bnMoveLastItem.Enabled = False
        Dim prevPage As String = bnpage.Text
        Try
            ' Jumps straight to the total page count, then restores the previous page if retrieval
            ' returns False.
            bnpage.Text = CInt(bntotalPages.Text)
            If Not uiMstEmployeeShift_Retrieve() Then bnpage.Text = prevPage
        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            bnMoveLastItem.Enabled = True
        End Try
    End Sub

    Private Sub bnMoveFirstItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveFirstItem.Click
        bnMoveFirstItem.Enabled = False
        Dim prevPage As String = bnpage.Text
        Try
            ' Jumps to page 1, restoring the previous page if retrieval returns False; errors are
            ' not shown.
            bnpage.Text = 1
            If Not uiMstEmployeeShift_Retrieve() Then bnpage.Text = prevPage
        Catch ex As Exception
        Finally
            bnMoveFirstItem.Enabled = True
        End Try
    End Sub


    Private Sub bnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnRefresh.Click
        ' Reloads using the current page number. The result is ignored, so a failed refresh leaves
        ' the page number unchanged.
        uiMstEmployeeShift_Retrieve()
    End Sub

#End Region

End Class
