' Event handlers and helpers for the payroll posting form, which has a list tab and an edit tab.
' Load reads host parameters, fills cached month and department lookups, and sets up the toolbar,
' the year list and the grids. Moving to the edit tab opens the current list row or starts new
' data. ConfirmSaveBeforeMove asks whether to save pending master and detail edits; on Yes it
' writes the detail rows in one OleDb transaction and merges the temporary master table back into
' the list table. Search checkboxes enable their combos, each combo refills from the cache when
' dropped down, and the paging buttons change bnpage before calling the retrieve routine.
Imports System.Data.OleDb

Partial Public Class uiTrnPayrollPosting
    Inherits uiBase

    ''' <summary>
    ''' Returns True when the caller may go on: nothing changed, the user chose No, or the save
    ''' succeeded. Returns False on Cancel or when the save fails. The size checks compare against
    ''' the tbl_..._Size fields, which are recorded outside this file.
    ''' </summary>
    Private Function uiTrnPayrollPosting_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean
        Dim cn As New OleDbConnection(DSN)
        Dim cmd As OleDbTransaction
        Dim idx As Integer = 0
        Dim code As Object = New Object
        Dim rowstate As DataRowState
        Dim tmpResult As Boolean = True
        Dim MustRefreshRowFilter As Boolean = False

        ' Ending the current edits first pushes values still held in bound controls into the rows,
        ' so the size and GetChanges checks see them.
        BindingContext(tbl_TrnPayrollPosting_Temp).EndCurrentEdit()
        BindingContext(tbl_TrnPayrollPostingDetil).EndCurrentEdit()

        ' Both tables must match their stored sizes and hold no edited row for the early return.
        ' Any difference falls through to the change check below without prompting yet.
        If clsUtil.GetDataTableSize(tbl_TrnPayrollPosting_Temp) = tbl_TrnPayrollPosting_Temp_Size And tbl_TrnPayrollPosting_Temp.GetChanges(DataRowState.Modified) Is Nothing And _
            clsUtil.GetDataTableSize(tbl_TrnPayrollPostingDetil) = tbl_TrnPayrollPostingDetil_Size And tbl_TrnPayrollPostingDetil.GetChanges(DataRowState.Modified) Is Nothing Then
            MustRefreshRowFilter = False
            Return True
        Else
            MustRefreshRowFilter = True
        End If

        ' Reaching this line means MustRefreshRowFilter is True, so this block runs on every path
        ' that skipped the early return.
        If Not DgvTrnPayrollPosting.CurrentCell Is Nothing Or MustRefreshRowFilter = True Then
            BindingContext(tbl_TrnPayrollPosting_Temp).EndCurrentEdit()

            Dim dtChanged As DataTable = tbl_TrnPayrollPosting_Temp.GetChanges()
            ' The grid's own EndEdit commits the cell being typed in before the binding edit ends,
            ' so that value shows up in the detail table's GetChanges.
            DgvTrnPayrollPostingDetil.EndEdit()
            BindingContext(tbl_TrnPayrollPostingDetil).EndCurrentEdit()
            Dim dtChanged_Detil As DataTable = tbl_TrnPayrollPostingDetil.GetChanges()

            ' When neither table reports changes, for example when only a size differs, no prompt
            ' is shown and True is returned.
            If Not dtChanged Is Nothing Or Not dtChanged_Detil Is Nothing Then
                Dim confirm As Windows.Forms.DialogResult = MessageBox.Show(Message, mUiName, _
                        MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Select Case confirm
                    Case Windows.Forms.DialogResult.Yes
                        'Execute a save 
                        RaiseEvent FormBeforeSave(code)
                        cn.Open()
                        ' Despite its name, cmd is the transaction. SaveDetil receives it together
                        ' with the connection, so an exception rolls back the detail writes as one
                        ' unit.
                        cmd = cn.BeginTransaction
                        Dim FormSaveResult As uiBase.FormSaveResult
                        Try
                            'Adapter Settings
                            rowstate = tbl_TrnPayrollPosting_Temp.Rows(0).RowState
                            code = tbl_TrnPayrollPosting_Temp.Rows(0)("employee_id")
                            If Not dtChanged_Detil Is Nothing Then
                                ' New detail rows get the master's employee_id so they are linked
                                ' to that record. Existing rows keep the id they already have.
                                For idx = 0 To tbl_TrnPayrollPostingDetil.Rows.Count - 1
                                    If tbl_TrnPayrollPostingDetil.Rows(idx).RowState = DataRowState.Added Then
                                        tbl_TrnPayrollPostingDetil.Rows(idx)("employee_id") = code
                                    End If
                                Next
                                ' A False result is turned into an exception so the Catch block
                                ' handles rollback and the error message in one place.
                                If Not uiTrnPayrollPosting_SaveDetil(cn, cmd, code, dtChanged_Detil, rowstate) Then
                                    Throw New Exception("Cannot Save Detil Data")
                                End If
                            End If
                            ' Only detail changes are written inside this transaction; the master
                            ' row is merged in memory after the commit.
                            cmd.Commit()
                            ' Accepting the detail changes after the commit marks the rows
                            ' unchanged, so the next ConfirmSaveBeforeMove call does not prompt
                            ' for them again.
                            tbl_TrnPayrollPostingDetil.AcceptChanges()
                            ' A new master row is merged in as an extra list row, and the list
                            ' position moves toward the end of the list.
                            If rowstate = DataRowState.Added Then
                                tbl_TrnPayrollPosting.Merge(tbl_TrnPayrollPosting_Temp)
                                BindingContext(tbl_TrnPayrollPosting).Position = BindingContext(tbl_TrnPayrollPosting).Count
                            ElseIf rowstate = DataRowState.Modified Then
                                ' For an edited row, the row shown at the current position is
                                ' taken through DefaultView, which follows the view's order. It is
                                ' removed and the temp copy is merged in its place, and the
                                ' position then moves toward the end of the list.
                                Dim position As Integer = BindingContext(tbl_TrnPayrollPosting).Position
                                tbl_TrnPayrollPosting.Rows.Remove(tbl_TrnPayrollPosting.DefaultView(position).Row)
                                tbl_TrnPayrollPosting.Merge(tbl_TrnPayrollPosting_Temp)
                                BindingContext(tbl_TrnPayrollPosting).Position = BindingContext(tbl_TrnPayrollPosting).Count
                            End If
                            FormSaveResult = uiBase.FormSaveResult.SaveSuccess
                            If True Then MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            tmpResult = True
                        Catch ex As Exception
                            ' Rollback undoes the database writes. AcceptChanges was not reached,
                            ' so the in-memory detail edits are still pending and a later save can
                            ' send them again.
                            cmd.Rollback()
                            FormSaveResult = uiBase.FormSaveResult.SaveError
                            MessageBox.Show("Data Cannot Be Saved" & vbCrLf & ex.Message, mUiName, _
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
                            tmpResult = False
                        End Try
                        cn.Close()
                        ' Handlers receive the employee id taken from the temp row, along with
                        ' SaveSuccess or SaveError.
                        RaiseEvent FormAfterSave(code, FormSaveResult)
                    Case Windows.Forms.DialogResult.No
                        'Continue without save, current data is not saved
                        tmpResult = True
                    Case Windows.Forms.DialogResult.Cancel
                        'Abort further Detil data retrieval
                        tmpResult = False
                End Select
            Else
                'no Master no detil data changed
                tmpResult = True
            End If
        End If
        Return tmpResult

    End Function


    Private Function uiTrnPayrollPosting_FormError() As Boolean
        Try
        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return True
        End Try
        Return False
    End Function


    ''' <summary>
    ''' The disabled and data tab pages are taken out of ftabMain before anything else is set up.
    ''' </summary>
    Private Sub uiTrnPayrollPosting_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ftabMain.TabPages.Remove(ftabMain_Disabled)
        ftabMain.TabPages.Remove(ftabMain_Data)
        Dim parameterCollection As New Collection

        Try
            ' Host parameters are read only when a Browser is present; otherwise the underscore
            ' fields keep their prior values.
            If Not Browser Is Nothing Then
                parameterCollection = GetParameterCollection(Parameter)
                _PROGID = GetValueFromParameter(parameterCollection, "PROGID")
                _SESSIONID = GetValueFromParameter(parameterCollection, "SESSIONID")
                _company = GetValueFromParameter(parameterCollection, "company")
                _company_CANBE_CHANGED = GetBolValueFromParameter(parameterCollection, "company_CANBE_CHANGED")
                _company_CANBE_BROWSED = GetBolValueFromParameter(parameterCollection, "company_CANBE_BROWSED")
            End If

            DgvTrnPayrollPosting.DataSource = tbl_TrnPayrollPosting

            ' This condition, repeated below, is true when the form is hosted as MainControl or
            ' runs standalone outside TransBrowser. Only then are program settings, cached lookups
            ' and lookup bindings loaded.
            If (Not Browser Is Nothing And Me.Name = "MainControl") Or (Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then
                MergeProgramSetting(_PROGID)
                DataFillFromCache(tbl_MstMonth, "gcMstGeneral_Select", "general_type = 'Month_name'", "")
                DataFillFromCache(tbl_Department, "gcMstDepartment_Select", "", "")
                ComboLink(obj_Month, "general_code", "general_name", tbl_MstMonth, True)
            End If

            ' Clearing first keeps a repeated load from doubling the list, which runs from 2010
            ' through next year inclusive.
            obj_Year.Items.Clear()
            For i As Integer = 2010 To DateTime.Now.Year + 1
                obj_Year.Items.Add(i)
            Next

            ' The dataset web service is pointed at ServiceUrl before any retrieve can call it.
            wsDataset.Url = ServiceUrl

            FormatToolbarList()
            bnList.Visible = False
            If (Not Browser Is Nothing And Me.Name = "MainControl") Or (Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then
                ' The page setting is read only in the hosted or standalone case; bnrow then shows
                ' whatever Page holds.
                Page = GetSetting("page")
            End If
            bnrow.Text = Page
            InitLayoutUI()
            ' Stopping and then starting binding re-attaches controls after the data source and
            ' layout setup above.
            BindingStop()
            BindingStart()

            ' These button states match the list tab, the same as case 0 in
            ' ftabMain_SelectedIndexChanged.
            tbtnSave.Enabled = False
            tbtnDel.Enabled = False
            tbtnLoad.Enabled = True
            tbtnRowAdd.Enabled = False
            tbtnRowDel.Enabled = False
            tbtnQuery.Enabled = True

            PnlDfSearch.Visible = False
            PnlDfSearch.Visible = False
            PnlDfSearch.Visible = False

            format_DgvTree()
            If (Not Browser Is Nothing And Me.Name = "MainControl") Or (Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then
                ' This gives the detail grid's department_id column a combo that shows
                ' department_name, using tbl_Department as filled during this load.
                CreateDataGridViewComboBinding(Me.DgvTrnPayrollPostingDetil, "department_id", "department_name", "department_name", Me.tbl_Department)
            End If


            PnlDfSearch.Visible = False

        Catch ex As Exception
            ' Any failure during load is only shown in a message, so the form stays open with the
            ' setup done up to that point.
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Tab 0 is the list: Load and Query are on, editing buttons are off. Tab 1 turns editing on
    ''' and opens the selected list row, or calls NewData when no row is current. The background
    ''' colours mark the active tab.
    ''' </summary>
    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ftabMain.SelectedIndexChanged
        Select Case DirectCast(Me.ftabMain, TabControl).SelectedIndex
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
                tbtnDel.Enabled = True
                tbtnLoad.Enabled = False
                tbtnQuery.Enabled = False
                tbtnRowAdd.Enabled = True
                tbtnRowDel.Enabled = True
                ftabMain.TabPages(0).BackColor = Color.Gainsboro
                ftabMain.TabPages(1).BackColor = Color.WhiteSmoke
                If Not Me.DgvTrnPayrollPosting.CurrentRow Is Nothing Then
                    uiTrnPayrollPosting_OpenRow(Me.DgvTrnPayrollPosting.CurrentRow.Index)
                Else
                    uiTrnPayrollPosting_NewData()
                End If
        End Select
        Dim iTabIdx As Integer
    End Sub

    Private Sub ftabMain_Selecting(ByVal sender As Object, ByVal e As TabControlCancelEventArgs) Handles ftabMain.Selecting
        Select Case DirectCast(Me.ftabMain, TabControl).SelectedIndex
            Case 0
            Case 1
        End Select
        Dim iTabIdx As Integer
    End Sub

    ''' <summary>
    ''' Header cells give negative indexes and are ignored. Selecting tab 1 raises
    ''' SelectedIndexChanged, which opens the row.
    ''' </summary>
    Private Sub DgvMstEmployee_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DgvTrnPayrollPosting.CellDoubleClick
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then Exit Sub
        If Not Me.DgvTrnPayrollPosting.CurrentRow Is Nothing Then
            DirectCast(Me.ftabMain, TabControl).SelectedIndex = 1
        End If
    End Sub

#Region "Function Open Dialog MstEmployee"

    '/// Employee 
    Friend Function Open_Employee(ByRef employee_id As String) As Object
        ' Shows the employee selection dialog centred over this form, with employee_id passed to
        ' the dialog first. It returns whatever OpenDialog returns; the ByRef argument is not
        ' assigned here.
        Dim mobjSelected As dlgSelect_Employee

        mobjSelected = New dlgSelect_Employee
        Dim cValue As String = employee_id
        mobjSelected.ShowInTaskbar = False
        mobjSelected.StartPosition = FormStartPosition.CenterParent
        mobjSelected.MinimizeBox = False
        mobjSelected.MaximizeBox = False
        mobjSelected.dlgSetDataRequirementEmployee(employee_id)
        Return mobjSelected.OpenDialog(Me, Me, "")
    End Function

#End Region

    Private Sub uiTrnPayrollPosting_FormBeforeOpenRow(ByRef id As Object) Handles Me.FormBeforeOpenRow
        Dim idx As Integer = DgvTrnPayrollPosting.CurrentRow.Index
    End Sub

    ''' <summary>
    ''' The chk argument is not read; value alone decides whether the textbox is white and enabled
    ''' or grey and disabled. No return value is set.
    ''' </summary>
    Private Function chkSearch(ByVal chk As CheckBox, ByVal value As Boolean, ByVal txt As TextBox) As Boolean

        If value Then
            txt.BackColor = Color.White
            txt.Enabled = True
        Else
            txt.BackColor = Color.Gainsboro
            txt.Enabled = False
        End If
    End Function

    ''' <summary>
    ''' Shared by the category, office, division, department and unit checkboxes: checked means
    ''' enabled and white, unchecked means disabled and Gainsboro.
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
    ''' Same rule as chkCheckedCmb, applied to a combo and a textbox together.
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
        ' The helper call right after this sets Enabled again from the checkbox, so an unchecked
        ' box still leaves the combo disabled.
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
        ' The office lookup is refilled from the cache each time the list opens, and the combo is
        ' then relinked to it.
        DataFillFromCache(Me.tbl_TrnPayrollPosting_office, "gc_MstOffice_SelectComboDefault", "", "")
        ComboLink(cboOffice, "office_id", "office_name", Me.tbl_TrnPayrollPosting_office, True)
    End Sub

    Private Sub cboDivision_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDivision.DropDown
        ' With the office box checked, the divisions are filtered by the chosen office; for
        ' example, a SelectedValue of 10 gives the filter office_id='10'. When the box is
        ' unchecked, all divisions are loaded.
        If chkOffice.Checked = True Then
            cboDivision.Enabled = True

            DataFillFromCache(Me.tbl_TrnPayrollPosting_division, "gc_Mstdivision_SelectComboDefault", _
                      String.Format("office_id='{0}'", cboOffice.SelectedValue), "")
            ComboLink(cboDivision, "division_id", "division_name", Me.tbl_TrnPayrollPosting_division, True)

        Else

            cboDivision.Enabled = True
            DataFillFromCache(Me.tbl_TrnPayrollPosting_division, "gc_Mstdivision_SelectComboDefault", "", "")
            ComboLink(cboDivision, "division_id", "division_name", Me.tbl_TrnPayrollPosting_division, True)

        End If


    End Sub

    Private Sub cboDepartment_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDepartment.DropDown
        ' Same pattern one level down: the division_id of the chosen division filters the
        ' departments only while the division box is checked.
        If chkDivision.Checked = True Then
            cboDepartment.Enabled = True

            DataFillFromCache(Me.tbl_TrnPayrollPosting_department, "gc_Mstdepartment_SelectComboDefault", _
                     String.Format("division_id='{0}'", cboDivision.SelectedValue), "")
            ComboLink(cboDepartment, "department_id", "department_name", Me.tbl_TrnPayrollPosting_department, True)

        Else

            cboDepartment.Enabled = True
            DataFillFromCache(Me.tbl_TrnPayrollPosting_department, "gc_Mstdepartment_SelectComboDefault", "", "")
            ComboLink(cboDepartment, "department_id", "department_name", Me.tbl_TrnPayrollPosting_department, True)

        End If

    End Sub

    Private Sub cboUnit_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboUnit.DropDown
        ' Units are filtered by the selected department_id only while the department box is
        ' checked.
        If chkDepartment.Checked = True Then
            cboUnit.Enabled = True

            DataFillFromCache(Me.tbl_TrnPayrollPosting_unit, "gc_Mstunit_SelectComboDefault", _
                     String.Format("department_id='{0}'", cboDepartment.SelectedValue), "")
            ComboLink(cboUnit, "unit_id", "unit_name", Me.tbl_TrnPayrollPosting_unit, True)

        Else

            cboUnit.Enabled = True
            DataFillFromCache(Me.tbl_TrnPayrollPosting_unit, "gc_Mstunit_SelectComboDefault", "", "")
            ComboLink(cboUnit, "unit_id", "unit_name", Me.tbl_TrnPayrollPosting_unit, True)

        End If

    End Sub

    ''' <summary>
    ''' Choosing an office checks the division box, which enables its combo through
    ''' chkDivision_CheckedChanged. The next two handlers carry this on down to department and unit.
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

    Private Sub cboCategories_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCategories.SelectedValueChanged
        ' Choosing a category turns on the free-text search box.
        txtSearch.Enabled = True
        txtSearch.BackColor = Color.White
    End Sub
    Private Sub chkAdvSearch_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAdvSearch.CheckedChanged
        If chkAdvSearch.Checked = True Then
            chkSearch(chkAdvSearch, True, txtAdvSearch)
        Else
            chkSearch(chkAdvSearch, False, txtAdvSearch)
        End If
    End Sub

    Private Sub lnkBuilder_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkBuilder.LinkClicked
        Dim dlg As New dlgQueryBuilder
        Dim filter As String = ""
        ' The query builder opens only when the list has rows, and it is given a schema-only clone
        ' along with the current text. With an empty list, filter stays empty and the search text
        ' is cleared.
        If Not tbl_TrnPayrollPosting.Rows.Count = 0 Then
            dlg.ShowInTaskbar = False
            dlg.StartPosition = FormStartPosition.CenterParent
            dlg.Init(Me.txtAdvSearch.Text, Me.tbl_TrnPayrollPosting.Clone())
            filter = dlg.OpenDialog(Me)
        End If
        Me.txtAdvSearch.Text = filter
    End Sub

    ''' <summary>
    ''' Stores the dataset and status flags handed back from a background retrieve into the form's
    ''' fields for later use.
    ''' </summary>
    Sub receiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        mdataset = mds
        finish = mfinish
        worker = mworker
    End Sub

    ''' <summary>
    ''' Sets the paging buttons from bnpage and bntotalPages. A page of 0 becomes 1. Next and Last
    ''' are off on the final page, and Previous and First are off on page 1; for example, page 3 of
    ''' 3 enables only First and Previous. No return value is set.
    ''' </summary>
    Private Function FormatToolbarList() As Boolean
        bnList.Visible = False
        bnpage.Enabled = True
        bntotalPages.Enabled = True
        bnRefresh.Enabled = True

        If bnList.Items("bnpage").Text = 0 Then
            bnList.Items("bnpage").Text = 1
        End If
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


    Private Sub bnMoveNextItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveNextItem.Click
        ' Disabling the button during the retrieve blocks repeated clicks. Finally re-enables it
        ' unless the final page is reached; on an error the page is restored and the error shown.
        bnMoveNextItem.Enabled = False
        Dim prevPage As String = bnpage.Text
        Try
            ' The page number is raised before the retrieve so that it reads the new page; for
            ' example, 2 of 5 becomes 3. On the final page nothing happens.
            If CInt(bnpage.Text) < CInt(bntotalPages.Text) Then
                bnpage.Text = CStr(CInt(bnpage.Text) + 1)
                uiTrnPayrollPosting_Retrieve()
            End If
        Catch ex As Exception
            bnpage.Text = prevPage
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' Val reads non-numeric text as 0 instead of throwing, so this line cannot fail in
            ' Finally.
            bnMoveNextItem.Enabled = Val(bnpage.Text) < Val(bntotalPages.Text)
        End Try

    End Sub

    Private Sub bnMovePreviousItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMovePreviousItem.Click
        ' Errors here are swallowed without a message, and the button is always re-enabled, even
        ' on page 1.
        bnMovePreviousItem.Enabled = False
        Try
            If CInt(bnpage.Text) > 1 Then
                bnpage.Text = CStr(CInt(bnpage.Text) - 1)
                uiTrnPayrollPosting_Retrieve()
            End If
        Catch ex As Exception
        Finally
            bnMovePreviousItem.Enabled = True
        End Try

    End Sub

    Private Sub bnMoveLastItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveLastItem.Click
        bnMoveLastItem.Enabled = False
        Try
            ' Jumps straight to the total page count without comparing it to the current page.
            bnpage.Text = CStr(CInt(bntotalPages.Text))
            uiTrnPayrollPosting_Retrieve()
        Catch ex As Exception
        Finally
            bnMoveLastItem.Enabled = True
        End Try

    End Sub

    Private Sub bnMoveFirstItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveFirstItem.Click
        bnMoveFirstItem.Enabled = False
        Try
            ' Setting page 1 before the retrieve makes it fetch the first page.
            bnpage.Text = 1
            uiTrnPayrollPosting_Retrieve()
        Catch ex As Exception
        Finally
            bnMoveFirstItem.Enabled = True
        End Try

    End Sub

    Private Sub bnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnRefresh.Click
        ' Re-runs the retrieve for the page already shown in bnpage.
        uiTrnPayrollPosting_Retrieve()
    End Sub

    Private Sub obj_Year_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Year.DropDown
    End Sub

    Private Sub obj_Year_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Year.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Appends one detail row per cached department, stamped with the selected month value and the
    ''' year text. Existing detail rows are kept, so two clicks with 4 departments give 8 new rows.
    ''' A null department id is stored as an empty string.
    ''' </summary>
    Private Sub obj_generate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_generate.Click
        Dim mRow As DataRow
        Dim mRowIdx As Integer

        DataFillFromCache(Me.tbl_Department, "gcMstDepartment_Select", "", "")

        For mRowIdx = 0 To Me.tbl_Department.Rows.Count - 1
            mRow = Me.tbl_TrnPayrollPostingDetil.NewRow
            mRow("Department_id") = clsUtil.IsDbNull(Me.tbl_Department.Rows(mRowIdx)("Department_id"), "")
            mRow("payroll_month") = Me.obj_Month.SelectedValue
            mRow("payroll_year") = Me.obj_Year.Text
            Me.tbl_TrnPayrollPostingDetil.Rows.Add(mRow)
        Next mRowIdx
    End Sub

    ''' <summary>
    ''' Lays out DgvMstProject as a C1FlexGrid tree in column 0. Setting one row and 43 columns
    ''' clears any data rows. Columns 1 to 5 are read-only, and column 5 holds Booleans. Zero widths
    ''' hide columns 3 and 7 to 9. The "|..." combo lists give columns 0 and 6 a cell button, and
    ''' column 0 is shaded Gainsboro. Overridable, so a derived form can replace this layout.
    ''' </summary>
    Public Overridable Sub format_DgvTree()

        With Me.DgvMstProject

            .Tree.Column = 0
            .Rows.Count = 1
            .Cols.Count = 43

            .Rows(0).Height = 30

            .Cols(1).Caption = "Year"
            .Cols(2).Caption = "Month"
            .Cols(3).Caption = "Department"
            .Cols(4).Caption = "Department"
            .Cols(5).Caption = "Is Posting"
            .Cols(6).Caption = "POST"

            .Cols(1).AllowEditing = False
            .Cols(2).AllowEditing = False
            .Cols(3).AllowEditing = False
            .Cols(4).AllowEditing = False
            .Cols(5).AllowEditing = False
            .Cols(5).DataType = GetType(Boolean)

            .Cols(6).ComboList = "|..."
            .Cols(0).ComboList = "|..."

            .Cols(1).Width = 40
            .Cols(2).Width = 40
            .Cols(3).Width = 0
            .Cols(4).Width = 200
            .Cols(5).Width = 70
            .Cols(6).Width = 40
            .Cols(7).Width = 0
            .Cols(8).Width = 0
            .Cols(9).Width = 0
            .Cols(10).Width = 70
            .Cols(11).Width = 200

            .Tree.Style = C1.Win.C1FlexGrid.TreeStyleFlags.CompleteLeaf
            .Tree.LineStyle = Drawing2D.DashStyle.Solid
            .Tree.LineColor = Color.DarkGray


            .BackColor = Color.White


            .Cols(0).StyleNew.BackColor = Color.Gainsboro


        End With

    End Sub


End Class
