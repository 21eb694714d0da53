' Runs the payroll form: start-up, switching between the list tab and the detail tab, cascading
' search filters, page navigation of the list, and building one detail row per department for a
' chosen month and year. Load reads host parameters, fills lookup tables and the year list, and
' sets the list-tab toolbar. Choosing the detail tab opens the current list row, or starts new
' data when no row is current. Before a move, uiTrnPayroll_ConfirmSaveBeforeMove compares both
' tables with their recorded sizes and pending changes, then asks whether to save. The page
' buttons change the number in bnpage and reload through uiTrnPayroll_Retrieve.
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports C1.Win.C1FlexGrid

Partial Public Class uiTrnPayroll
    Inherits uiBase

    ''' <summary>
    ''' Handler signatures for the form's lifecycle events. Every one except the before-new handler
    ''' takes the id ByRef, so a handler can replace the id the form goes on to use. The after-save
    ''' handler also receives the FormSaveResult.
    ''' </summary>
    Public Delegate Sub FormBeforeNewEventHandler()
    Public Delegate Sub FormBeforeOpenRowEventHandler(ByRef id As Object)
    Public Delegate Sub FormBeforeDeleteEventHandler(ByRef id As Object)
    Public Delegate Sub FormAfterOpenRowEventHandler(ByRef id As Object)
    Public Delegate Sub FormAfterDeleteEventHandler(ByRef id As Object)


    Public Delegate Sub FormBeforeSaveEventHandler(ByRef id As Object)
    Public Delegate Sub FormAfterSaveEventHandler(ByRef id As Object, ByVal result As FormSaveResult)

    'Validate Data Size


    Private Function uiTrnPayroll_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean

        Dim cnHRIS As New OleDb.OleDbConnection(DSN)
        Dim Tra As OleDbTransaction

        Dim ctr As Integer = 0
        Dim employee_id As New Object

        Dim Status As DataRowState
        Dim Result As Boolean = True
        Dim Move As Boolean = False

      ' Pushes any pending edit from the bound controls into both tables, so the size and
      ' GetChanges checks below see the latest values.
      Me.BindingContext(tbl_TrnPayroll_Temp).EndCurrentEdit()
      Me.BindingContext(tbl_TrnPayrollDetil).EndCurrentEdit()


        ' The sizes recorded in the two size fields are the baseline. If both tables still match
        ' them and hold no edited row, nothing is treated as changed and the dialog is skipped.
        If clsUtil.GetDataTableSize(tbl_TrnPayroll_Temp) = tbl_TrnPayroll_Temp_Size And tbl_TrnPayroll_Temp.GetChanges(DataRowState.Modified) Is Nothing And _
           clsUtil.GetDataTableSize(tbl_TrnPayrollDetil) = tbl_TrnPayrollDetil_Size And tbl_TrnPayrollDetil.GetChanges(DataRowState.Modified) Is Nothing Then
            Move = False
            Return True
        Else
            Move = True
        End If


        ' Both tables are ended again, and then each table's full change set is taken. That set
        ' includes added and deleted rows, not only the modified ones the size test looked at.
        If Me.DgvTrnPayroll.CurrentCell IsNot Nothing Or Move Then
            Me.BindingContext(tbl_TrnPayroll_Temp).EndCurrentEdit()

            Dim tbl_TrnPayroll_Temp_Changes As DataTable = tbl_TrnPayroll_Temp.GetChanges


            ' The grid's open cell edit is committed before the binding edit is ended, so a value
            ' still being typed reaches the row before GetChanges runs.
            DgvTrnPayrollDetil.EndEdit()
            Me.BindingContext(tbl_TrnPayrollDetil).EndCurrentEdit()
            Dim tbl_TrnPayrollDetil_Changes As DataTable = tbl_TrnPayrollDetil.GetChanges
            ' The dialog appears only if either table has pending changes; otherwise Result stays
            ' True and the move goes ahead.
            If tbl_TrnPayroll_Temp_Changes IsNot Nothing Or tbl_TrnPayrollDetil_Changes IsNot Nothing Then
                ' Yes returns whatever uiTrnPayroll_Save returns. No returns True and leaves the
                ' pending changes in the tables. Cancel returns False so the caller can stay where
                ' it is.
                Select Case MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                    Case Windows.Forms.DialogResult.Yes
                        Return uiTrnPayroll_Save()
                        RaiseEvent FormBeforeSave(employee_id)

                        cnHRIS.Open()
                        Tra = cnHRIS.BeginTransaction
                        Dim fsr As FormSaveResult
                        Try

                            Status = tbl_TrnPayroll_Temp.Rows(0).RowState
                            employee_id = tbl_TrnPayroll_Temp.Rows(0)("employee_id")

                            'special block for detil, update rowstate added if employee id 
                            If Not tbl_TrnPayrollDetil_Changes Is Nothing Then
                                For ctr = 0 To tbl_TrnPayrollDetil.Rows.Count - 1
                                    If tbl_TrnPayrollDetil.Rows(ctr).RowState = DataRowState.Added Then
                                        tbl_TrnPayrollDetil.Rows(ctr)("employee_id") = employee_id
                                    End If
                                Next
                                Dim mTrnPayrollCommand As Boolean
                                mTrnPayrollCommand = uiTrnPayroll_SaveDetil(cnHRIS, Tra, employee_id, tbl_TrnPayrollDetil_Changes, Status)

                                If Not (mTrnPayrollCommand = True) Then

                                    Throw New Exception("Cannot Save Detil Data")

                                End If
                            End If
                            'special block for detil

                            Tra.Commit()
                            ' AcceptChanges is reached only after a committed save. On failure
                            ' the rows keep their pending state and can be saved again.
                            tbl_TrnPayrollDetil.AcceptChanges()
                            If Status = DataRowState.Added Then
                                tbl_TrnPayroll.Merge(tbl_TrnPayroll_Temp)
                                Me.BindingContext(tbl_TrnPayroll).Position = Me.BindingContext(tbl_TrnPayroll).Count
                            ElseIf Status = DataRowState.Modified Then
                                Dim idx As Integer = tbl_TrnPayroll.Rows.IndexOf(CType(Me.BindingContext(tbl_TrnPayroll).Current, DataRowView).Row)
                                tbl_TrnPayroll.Rows.RemoveAt(idx)
                                tbl_TrnPayroll.Merge(tbl_TrnPayroll_Temp)
                                Me.BindingContext(tbl_TrnPayroll).Position = Me.BindingContext(tbl_TrnPayroll).Count
                            End If
                            fsr = FormSaveResult.SaveSuccess

                            If True Then

                                MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                            Result = True

                        Catch ex As Exception
                            Tra.Rollback()
                            fsr = FormSaveResult.SaveError
                            MessageBox.Show("Data Cannot Be Saved" & vbCrLf & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Result = False
                        Finally
                            cnHRIS.Close()
                        End Try

                        RaiseEvent FormAfterSave(employee_id, fsr)

                    Case Windows.Forms.DialogResult.No
                        Result = True
                    Case Windows.Forms.DialogResult.Cancel
                        Result = False
                End Select
            Else
                Result = True
            End If
        End If

        Return Result
    End Function

    Private Function uiTrnPayroll_FormError() As Boolean
        Try
        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return True
        End Try
        Return False
    End Function


    Private Sub uiTrnPayroll_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Takes the ftabMain_Disabled page out of the tab control so only the usable tabs are
        ' shown.
        ftabMain.TabPages.Remove(ftabMain_Disabled)

        Dim ParameterCollection As New Collection
        Try


            ' Host parameters are parsed only when a browser hosts the form. Otherwise _PROGID,
            ' _SESSIONID, _company and the two company flags keep whatever values they already
            ' had.
            If Browser IsNot Nothing Then
                ParameterCollection = GetParameterCollection(Parameter)

                _PROGID = GetValueFromParameter(ParameterCollection, "PROGID")
                _SESSIONID = GetValueFromParameter(ParameterCollection, "SESSIONID")
                _company = GetValueFromParameter(ParameterCollection, "company")
                _company_CANBE_CHANGED = GetBolValueFromParameter(ParameterCollection, "company_CANBE_CHANGED")
                _company_CANBE_BROWSED = GetBolValueFromParameter(ParameterCollection, "company_CANBE_BROWSED")

            End If
            ' The list grid is bound to tbl_TrnPayroll before any data arrives, so later fills of
            ' that table show up without rebinding.
            DgvTrnPayroll.DataSource = tbl_TrnPayroll


            ' Settings and lookup fills run only when the form is the browser's "MainControl", or
            ' when it runs outside a browser in an application whose product name is not
            ' "TransBrowser". The same test guards the page setting and the department column
            ' below.
            If (Browser IsNot Nothing And Me.Name = "MainControl") Or (Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then
                MergeProgramSetting(_PROGID)

                'filling data 
                DataFillFromCache(tbl_MstMonth, "gcMstGeneral_Select", "general_type = 'Month_name'", "")
                DataFillFromCache(tbl_Department, "gcMstDepartment_Select", "", "")

                ComboLink(obj_Month, "general_code", "general_name", tbl_MstMonth, True)

            End If

            'filling Year
            obj_Year.Items.Clear()
            ' Lists the years from 2010 up to one year past the current year, inclusive, so the
            ' year after the current one can already be picked.
            For i As Integer = 2010 To Date.Now.Year + 1
                obj_Year.Items.Add(i)
            Next

            wsDataset.Url = ServiceUrl
            FormatToolbarList()
            bnList.Visible = False
            ' The page value is read from the "page" setting only under the hosting condition
            ' above, then shown in bnrow either way.
            If (Browser IsNot Nothing And Me.Name = "MainControl") Or (Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then
                Page = GetSetting("page")
            End If
            bnrow.Text = Page
            InitLayoutUI()
            BindingStop()
            BindingStart()

            ' Starting state for the list tab: only Load and Query are usable until the detail tab
            ' is opened.
            tbtnSave.Enabled = False
            tbtnDel.Enabled = False
            tbtnLoad.Enabled = True
            tbtnRowAdd.Enabled = False
            tbtnRowDel.Enabled = False
            tbtnQuery.Enabled = True


            If (Browser IsNot Nothing And Me.Name = "MainControl") Or (Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then
                ' Makes the detail grid's department_id column a combo that shows department_name
                ' from tbl_Department, which was filled above under the same condition.
                CreateDataGridViewComboBinding(DgvTrnPayrollDetil, "department_id", "department_name", "department_name", tbl_Department)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged
        ' Tab 0 is the list and tab 1 is the detail. Each case enables the matching toolbar
        ' buttons and lightens the active tab's background.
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
                tbtnDel.Enabled = True
                tbtnLoad.Enabled = False
                tbtnQuery.Enabled = False
                tbtnRowAdd.Enabled = True
                tbtnRowDel.Enabled = True
                ftabMain.TabPages(0).BackColor = Color.Gainsboro
                ftabMain.TabPages(1).BackColor = Color.WhiteSmoke
                ' Entering the detail tab opens the list's current row by index. With no current
                ' row it starts new data instead.
                If Not DgvTrnPayroll.CurrentRow Is Nothing Then
                    uiTrnPayroll_OpenRow(DgvTrnPayroll.CurrentRow.Index)

                Else
                    uiTrnPayroll_NewData()
                End If
        End Select
    End Sub

    Private Sub ftabMain_Selecting(ByVal sender As Object, _
                          ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles ftabMain.Selecting

        Select Case ftabMain.SelectedIndex
            Case 0
            Case 1
        End Select
    End Sub

    Private Sub DgvMstEmployee_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvTrnPayroll.CellDoubleClick
        ' Ignores double-clicks on header cells, which report a negative column or row index.
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then Exit Sub
        If DgvTrnPayroll.CurrentRow Is Nothing Then Exit Sub
        ' Setting the tab index raises SelectedIndexChanged, which opens the current row in the
        ' detail tab.
        ftabMain.SelectedIndex = 1
    End Sub

    Friend Function Open_Employee(ByRef employee_id As String) As Object

        ' Shows the employee picker as a centred, fixed-size child that does not appear in the
        ' taskbar. It passes employee_id as the data requirement and returns whatever OpenDialog
        ' returns.
        Dim dlgSelect_Employee As New dlgSelect_Employee
        Dim part_cd = employee_id

        dlgSelect_Employee.ShowInTaskbar = False
        dlgSelect_Employee.StartPosition = FormStartPosition.CenterParent
        dlgSelect_Employee.MinimizeBox = False
        dlgSelect_Employee.MaximizeBox = False

        dlgSelect_Employee.dlgSetDataRequirementEmployee(employee_id)

        Return dlgSelect_Employee.OpenDialog(Me, Me, "")

    End Function


    Private Sub uiTrnPayroll_FormBeforeOpenRow(ByRef id As Object) Handles Me.FormBeforeOpenRow
        Dim row As Integer = DgvTrnPayroll.CurrentRow.Index
    End Sub

#Region "Search Function"
    Private Function chkSearch(ByVal chk As CheckBox, ByVal value As Boolean, ByVal txt As TextBox) As Boolean
        ' Enables the text box with a white background when value is True, otherwise disables it
        ' and greys it out. The check box argument is not read.
        If value = True Then
            txt.BackColor = Color.White
            txt.Enabled = True
        Else
            txt.BackColor = Color.Gainsboro
            txt.Enabled = False
        End If

    End Function

    ''' <summary>
    ''' Matches the combo's enabled state and background to the check box.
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



    Private Sub chkCategories_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCategories.CheckedChanged
        chkCheckedCmb(chkCategories, cboCategories)
    End Sub

    Private Sub chkOffice_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkOffice.CheckedChanged
        ' The helper sets the final Enabled state from the check box, so the combo ends up
        ' disabled when Office is unchecked.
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
    ''' The office list is refilled from the cache each time it drops down and is then relinked to
    ''' the combo.
    ''' </summary>
    Private Sub cboOffice_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboOffice.DropDown
        cboOffice.Enabled = True
        DataFillFromCache(tbl_TrnPayroll_office, "gc_MstOffice_SelectComboDefault", "", "")
        ComboLink(cboOffice, "office_id", "office_name", tbl_TrnPayroll_office, True)
    End Sub

    Private Sub cboDivision_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDivision.DropDown

        ' Cascading filter. When Office is checked, divisions are limited to the selected office,
        ' for example office_id='X' for a selected value X; otherwise all divisions are loaded.
        If chkOffice.Checked Then
            cboDivision.Enabled = True
            DataFillFromCache(tbl_TrnPayroll_division, "gc_Mstdivision_SelectComboDefault", String.Format("office_id='{0}'", cboOffice.SelectedValue), "")
            ComboLink(cboDivision, "division_id", "division_name", tbl_TrnPayroll_division, True)
        Else
            cboDivision.Enabled = True
            DataFillFromCache(tbl_TrnPayroll_division, "gc_Mstdivision_SelectComboDefault", "", "")
            ComboLink(cboDivision, "division_id", "division_name", tbl_TrnPayroll_division, True)
        End If
    End Sub

    Private Sub cboDepartment_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDepartment.DropDown
        ' Same cascade one level down: departments are filtered by the selected division only
        ' while Division is checked.
        If chkDivision.Checked Then
            cboDepartment.Enabled = True
            DataFillFromCache(tbl_TrnPayroll_department, "gc_Mstdepartment_SelectComboDefault", String.Format("division_id='{0}'", cboDivision.SelectedValue), "")
            ComboLink(cboDepartment, "department_id", "department_name", tbl_TrnPayroll_department, True)
        Else
            cboDepartment.Enabled = True
            DataFillFromCache(tbl_TrnPayroll_department, "gc_Mstdepartment_SelectComboDefault", "", "")
            ComboLink(cboDepartment, "department_id", "department_name", tbl_TrnPayroll_department, True)
        End If
    End Sub

    Private Sub cboUnit_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboUnit.DropDown
        ' Units are filtered by the selected department only while Department is checked.
        If chkDepartment.Checked Then
            cboUnit.Enabled = True
            DataFillFromCache(tbl_TrnPayroll_unit, "gc_Mstunit_SelectComboDefault", String.Format("department_id='{0}'", cboDepartment.SelectedValue), "")
            ComboLink(cboUnit, "unit_id", "unit_name", tbl_TrnPayroll_unit, True)
        Else
            cboUnit.Enabled = True
            DataFillFromCache(tbl_TrnPayroll_unit, "gc_Mstunit_SelectComboDefault", "", "")
            ComboLink(cboUnit, "unit_id", "unit_name", tbl_TrnPayroll_unit, True)
        End If
    End Sub

    Private Sub cboOffice_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboOffice.SelectedValueChanged

        ' Choosing an office checks Division, which enables the division combo through its
        ' CheckedChanged handler. The department and unit handlers below continue this chain.
        chkDivision.Checked = True
    End Sub

    Private Sub cboDivision_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDivision.SelectedValueChanged

        chkDepartment.Checked = True
    End Sub

    Private Sub cboDepartment_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDepartment.SelectedValueChanged

        chkUnit.Checked = True
    End Sub

    Private Sub cboCategories_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCategories.SelectedValueChanged
        ' Once a category is chosen, the free-text search box becomes usable.
        txtSearch.Enabled = True
        txtSearch.BackColor = Color.White
    End Sub

    Private Sub chkAdvSearch_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAdvSearch.CheckedChanged
        ' Passes the check state through to chkSearch, so the advanced search text box is usable
        ' only while chkAdvSearch is checked.
        If chkAdvSearch.Checked = True Then
            chkSearch(Me.chkAdvSearch, True, Me.txtAdvSearch)
        Else
            chkSearch(Me.chkAdvSearch, False, Me.txtAdvSearch)
        End If
    End Sub

    Private Sub lnkBuilder_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkBuilder.LinkClicked
        Dim dlgQueryBuilder As New dlgQueryBuilder
        Dim reStr As String = ""
        ' The query builder opens only when the list holds rows. It gets the current text and an
        ' empty copy of the list table's columns (Clone copies the schema, not the rows).
        If tbl_TrnPayroll.Rows.Count <> 0 Then
            dlgQueryBuilder.ShowInTaskbar = False
            dlgQueryBuilder.StartPosition = FormStartPosition.CenterParent
            dlgQueryBuilder.Init(txtAdvSearch.Text, tbl_TrnPayroll.Clone)
            reStr = dlgQueryBuilder.OpenDialog(Me)
        End If

        ' The text box always takes reStr, so it is cleared when the list is empty and the builder
        ' never opened.
        txtAdvSearch.Text = reStr

    End Sub
#End Region


#Region " PAY05HR TAB Threading "


    ''' <summary>
    ''' Stores the dataset and the two flags passed in by the caller into the form's mdataset,
    ''' finish and worker fields.
    ''' </summary>
    Public Sub receiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        mdataset = mds
        finish = mfinish
        worker = mworker
    End Sub

    Private Function FormatToolbarList() As Boolean
        bnList.Visible = False
        bnpage.Enabled = True
        bntotalPages.Enabled = True
        bnRefresh.Enabled = True


        ' A page number of 0 is shown as 1, so paging always starts at the first page.
        If bnList.Items("bnpage").Text = 0 Then
            bnList.Items("bnpage").Text = 1

        End If
        ' On the last page the Next and Last buttons are disabled. For example, page 3 of 3 turns
        ' them off, while page 2 of 3 leaves them on.
        If CInt(bntotalPages.Text) = CInt(bnpage.Text) Then
            bnMoveLastItem.Enabled = False
            bnMoveNextItem.Enabled = False
            bnMoveLastItem.Enabled = False
        Else
            bnMoveLastItem.Enabled = True
            bnMoveNextItem.Enabled = True
            bnMoveLastItem.Enabled = True


        End If
        ' Previous and First are usable only above page 1, so page 1 of 3 disables them.
        If CInt(bnpage.Text) > 1 Then
            bnMovePreviousItem.Enabled = True
            bnMoveFirstItem.Enabled = True
        Else
            bnMovePreviousItem.Enabled = False
            bnMoveFirstItem.Enabled = False
        End If
    End Function


    Private Sub bnMoveNextItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveNextItem.Click
        ' The button is disabled while the page loads so a second click cannot start another
        ' retrieve. Finally turns it back on even if the retrieve throws.
        Me.bnMoveNextItem.Enabled = False
        Try
            ' Moves forward only while the current page is below the total. On the last page the
            ' click does nothing.
            If CInt(bnpage.Text) < CInt(bntotalPages.Text) Then
                bnpage.Text = CInt(bnpage.Text) + 1
                uiTrnPayroll_Retrieve()
            End If
        Catch ex As Exception

        Finally
            Me.bnMoveNextItem.Enabled = True
        End Try

    End Sub

    Private Sub bnMovePreviousItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMovePreviousItem.Click
        Me.bnMovePreviousItem.Enabled = False
        Try
            ' Moves back only from page 2 or higher.
            If CInt(bnpage.Text) > 1 Then
                bnpage.Text = CInt(bnpage.Text) - 1
                uiTrnPayroll_Retrieve()
            End If
        Catch ex As Exception

        Finally
            Me.bnMovePreviousItem.Enabled = True
        End Try
    End Sub

    Private Sub bnMoveLastItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveLastItem.Click
        Me.bnMoveLastItem.Enabled = False
        Try
            ' Jumps to the page count shown in bntotalPages and reloads.
            bnpage.Text = CInt(bntotalPages.Text)
            uiTrnPayroll_Retrieve()
        Catch ex As Exception
        Finally
            Me.bnMoveLastItem.Enabled = True
        End Try
    End Sub

    Private Sub bnMoveFirstItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveFirstItem.Click
        Me.bnMoveFirstItem.Enabled = False
        Try
            ' Resets to page 1 and reloads.
            bnpage.Text = 1
            uiTrnPayroll_Retrieve()

        Catch ex As Exception
        Finally
            Me.bnMoveFirstItem.Enabled = True
        End Try
    End Sub

    Private Sub bnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnRefresh.Click

        ' Reloads the current page without changing bnpage.
        uiTrnPayroll_Retrieve()
    End Sub

#End Region


    Private Sub obj_Year_DropDown(sender As Object, e As EventArgs) Handles obj_Year.DropDown

    End Sub

    Private Sub obj_Year_SelectedIndexChanged(sender As Object, e As EventArgs) Handles obj_Year.SelectedIndexChanged
    End Sub

    Private Sub obj_generate_Click(sender As Object, e As EventArgs) Handles obj_generate.Click

        Dim tbl_id As Integer = 0
        Dim row As DataRow
        Dim ctr As Integer
        ' The year and month are checked by their displayed text. A placeholder month text or a
        ' year text of "0" shows a message and stops before anything is cleared.
        If obj_Year.Text = "0" Then

            MsgBox("Tahun Belum Dipilih")
            Exit Sub
        End If
        If obj_Month.Text = " -- PILIH -- " Then
            MsgBox("Bulan Belum Dipilih")
            Exit Sub
        End If

        ' Builds a year-plus-two-digit-month number. Year 2015 with month 3 gives "2015"&"0"&"3" =
        ' 201503, while month 12 gives 201512.
        If obj_Month.SelectedValue > 9 Then
            tbl_id = obj_Year.Text & obj_Month.SelectedValue
        Else
            tbl_id = obj_Year.Text & "0" & obj_Month.SelectedValue

        End If
        ' The detail table is emptied before the seed is set and rows are added, so the grid holds
        ' only the rows generated for the chosen period.
        tbl_TrnPayrollDetil.Clear()
        ' The seed is the period number followed by 1000. For 201503 it is 2015031000, so the
        ' generated rows get payroll_id 2015031000, 2015031001 and so on, one step apart.
        tbl_TrnPayrollDetil.Columns("payroll_id").AutoIncrementSeed = tbl_id & 1000
        tbl_TrnPayrollDetil.Columns("payroll_id").AutoIncrementStep = 1
        ' The department list is reloaded from a payroll-specific query and replaces the earlier
        ' contents of tbl_Department.
        DataFillFromCache(tbl_Department, "gcMstDepartment_payrollSelect", "", "")
        ' Adds one detail row per department, carrying the chosen month and year. Null department
        ' ids and names become empty strings, and every row is added in the Added state.
        For ctr = 0 To tbl_Department.Rows.Count - 1

            row = tbl_TrnPayrollDetil.NewRow
            row("department_id") = clsUtil.IsDbNull(tbl_Department.Rows(ctr)("department_id"), "")
            row("department_name") = clsUtil.IsDbNull(tbl_Department.Rows(ctr)("Department_Name"), "")
            row("payroll_month") = obj_Month.SelectedValue
            row("payroll_year") = obj_Year.Text
            tbl_TrnPayrollDetil.Rows.Add(row)


        Next
    End Sub
End Class
