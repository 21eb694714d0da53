' Runs the employee installment form's search filters, list paging, detail-grid editing and
' installment schedule loading. Each search check box enables or greys its combo box, and opening
' a search combo refills it from cached lookup data filtered by its parent combo, so office,
' division, department and unit cascade. The paging buttons change the page number in the toolbar
' and then call uiMstemployeeExit_Retrieve to reload. The detail table tbl_Installmentdetil is
' shared: Button1 reloads it in place from the cash web call, while GenerateDetail swaps in a new
' schedule table from the web service and binds it to the detail grid.
Partial Public Class uiEmpInstallment
    Inherits uiBase

    ''' <summary>
    ''' Every id is ByRef, so an event handler built on these signatures can replace the id that the
    ''' raising code then goes on to use.
    ''' </summary>
    Private Delegate Sub FormAfterDeleteEventHandler(ByRef id As Object)
    Private Delegate Sub FormAfterSaveEventHandler(ByRef id As Object, ByVal result As uiBase.FormSaveResult)
    Private Delegate Sub FormBeforeOpenRowEventHandler(ByRef id As Object)
    Private Delegate Sub FormAfterOpenRowEventHandler(ByRef id As Object)
    Private Delegate Sub FormBeforeDeleteEventHandler(ByRef id As Object)
    Private Delegate Sub FormBeforeSaveEventHandler(ByRef id As Object)
    Private Delegate Sub FormBeforeNewEventHandler()
    ''' <summary>
    ''' Marks an invalid input control with an error icon and message, as Button1_Click does for the
    ''' loan type.
    ''' </summary>
    Private objFormError As System.Windows.Forms.ErrorProvider
    ''' <summary>
    ''' Detail rows shown in DgvMstAssetdetail. Button1_Click reloads this same object in place,
    ''' while uiMstworkschemamonth_GetWorkschemaMonthNew replaces it with a new table.
    ''' </summary>
    Private tbl_Installmentdetil As DataTable
    ''' <summary>
    ''' Lookup tables behind the four search combos; the matching drop-down handler refills each one
    ''' every time its list opens.
    ''' </summary>
    Private tbl_MstEmployee_office_search As DataTable
    Private tbl_MstEmployee_division_search As DataTable
    Private tbl_MstEmployee_department_search As DataTable
    Private tbl_MstEmployee_unit_search As DataTable

    ''' <summary>
    ''' Web service proxy that returns installment detail data into a DataSet passed to it.
    ''' </summary>
    Friend wsDataset As wsINSTALLMENT.wsINSTALLMENT

    ''' <summary>
    ''' These three hold whatever receiveThread was last handed.
    ''' </summary>
    Private mdataset As DataSet
    Private worker As Boolean
    Private finish As Boolean

    ''' <summary>
    ''' Its text is the transaction id passed to the web calls and to the open-row events.
    ''' </summary>
    Friend WithEvents obj_Transaction_installmentid As System.Windows.Forms.TextBox
    Friend WithEvents cboSearchOffice As System.Windows.Forms.ComboBox
    Friend WithEvents chkSearchOffice As System.Windows.Forms.CheckBox
    Friend WithEvents cboSearchUnit As System.Windows.Forms.ComboBox
    Friend WithEvents chkSearchUnit As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' When the box is ticked, the combo and text box are enabled and set to white; otherwise both
    ''' are disabled and greyed with Gainsboro.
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

    ''' <summary>
    ''' The ID filter check box turns the filter combo and its text box on or off together.
    ''' </summary>
    Private Sub chkID_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkID.CheckedChanged
        chkCheckedWithTextbox(chkID, cmbFilter, txtFilter)
    End Sub

    ''' <summary>
    ''' Toggles only the office combo; the other search check boxes below follow the same pattern
    ''' for their own combos.
    ''' </summary>
    Private Sub chkSearchOffice_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        chkChecked(chkSearchOffice, cboSearchOffice)
    End Sub
    Private Sub chkSearchDivision_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSearchDivision.CheckedChanged
        chkChecked(chkSearchDivision, cboSearchDivision)
    End Sub
    Private Sub chkSearchDepartment_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSearchDepartment.CheckedChanged
        chkChecked(chkSearchDepartment, cboSearchDepartment)
    End Sub
    Private Sub chkSearchUnit_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        chkChecked(chkSearchUnit, cboSearchUnit)
    End Sub
    ''' <summary>
    ''' Checked enables both controls and sets them white; unchecked disables them and sets them
    ''' Gainsboro.
    ''' </summary>
    Private Sub chkCheckedWithTextbox(ByVal chk As CheckBox, ByVal cmb As ComboBox, ByVal txt As TextBox)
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

    ''' <summary>
    ''' Single-combo form of the toggle: the check box drives the combo.
    ''' </summary>
    Private Sub chkChecked(ByVal chk As CheckBox, ByVal cmb As ComboBox)
        If chk.Checked Then
            cmb.Enabled = True
            cmb.BackColor = Color.White
        Else
            cmb.Enabled = False
            cmb.BackColor = Color.Gainsboro
        End If

    End Sub

    ''' <summary>
    ''' Works in the opposite direction: the combo's Enabled state sets the check box. Setting
    ''' Checked raises the box's CheckedChanged, whose handler applies the same colours again.
    ''' </summary>
    Private Sub chkCheckedCombo(ByVal chk As CheckBox, ByVal cmb As ComboBox)
        If cmb.Enabled Then
            cmb.BackColor = Color.White
            chk.Checked = True
        Else
            cmb.BackColor = Color.Gainsboro
            chk.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' The division combo is enabled before chkCheckedCombo runs, so the division check box comes
    ''' out ticked. The office list is then reloaded from cache.
    ''' </summary>
    Private Sub cboSearchOffice_DropDown(ByVal sender As Object, ByVal e As System.EventArgs)
        cboSearchDivision.Enabled = True

        chkCheckedCombo(chkSearchDivision, cboSearchDivision)

        DataFillFromCache(tbl_MstEmployee_office_search, "gc_MstOffice_SelectComboDefault", "", "")
        ComboLink(cboSearchOffice, "office_id", "office_name", tbl_MstEmployee_office_search, True)
        ' Whenever the office list is opened, the division choice is reset to value 0.
        cboSearchDivision.SelectedValue = 0
    End Sub
    ''' <summary>
    ''' Enables and ticks the department filter, then loads divisions for the selected company. For
    ''' example, company value 5 gives the filter "company_id='5' order by division_name asc".
    ''' </summary>
    Private Sub cboSearchDivision_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSearchDivision.DropDown
        cboSearchDepartment.Enabled = True

        chkCheckedCombo(chkSearchDepartment, cboSearchDepartment)

        DataFillFromCache(tbl_MstEmployee_division_search, "gc_MstDivision_SelectComboDefault", _
                         String.Format("company_id='{0}' order by division_name asc", cboCompany.SelectedValue), "")
        ComboLink(cboSearchDivision, "division_id", "division_name", tbl_MstEmployee_division_search, True)
        ' Resets the department choice each time the division list opens.
        cboSearchDepartment.SelectedValue = 0
    End Sub
    ''' <summary>
    ''' Filters departments by the current division value; after a reset this becomes
    ''' division_id='0'.
    ''' </summary>
    Private Sub cboSearchDepartment_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSearchDepartment.DropDown
        DataFillFromCache(tbl_MstEmployee_department_search, "gc_MstDepartment_SelectComboDefault", _
                         String.Format("division_id='{0}' order by department_name asc", cboSearchDivision.SelectedValue), "")
        ComboLink(cboSearchDepartment, "Department_id", "Department_name", tbl_MstEmployee_department_search, True)
    End Sub
    ''' <summary>
    ''' Filters units by the current department value, as with the combos above.
    ''' </summary>
    Private Sub cboSearchUnit_DropDown(ByVal sender As Object, ByVal e As System.EventArgs)
        DataFillFromCache(tbl_MstEmployee_unit_search, "gc_MstUnit_SelectComboDefault", _
                        String.Format("department_id='{0}' order by unit_name asc", cboSearchDepartment.SelectedValue), "")
        ComboLink(cboSearchUnit, "unit_id", "unit_name", tbl_MstEmployee_unit_search, True)
    End Sub

    Private Function ForStatusName(ByVal status_id As String) As Boolean
        Dim dtz As New DataTable
        Return True
    End Function
    ''' <summary>
    ''' Stores the dataset and the two flags as they are passed in.
    ''' </summary>
    Public Sub receiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        mdataset = mds
        finish = mfinish
        worker = mworker
    End Sub

    ''' <summary>
    ''' Shows the paging toolbar and sets the page to 1 if it shows 0. On the last page, next and
    ''' last are turned off; on page 1, previous and first are turned off. For example, page 3 of 3
    ''' disables next and last and enables previous and first.
    ''' </summary>
    Private Function FormatToolbarList() As Boolean
        bnList.Visible = True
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

    ''' <summary>
    ''' The button disables itself while the retrieve runs, and Finally turns it back on even if the
    ''' retrieve throws. Any error is swallowed. The page moves only while it is below the total, so
    ''' page 2 of 5 becomes 3 and page 5 of 5 stays unchanged.
    ''' </summary>
    Private Sub bnMoveNextItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveNextItem.Click
        bnMoveNextItem.Enabled = False

        Try
            If CInt(bnpage.Text) >= CInt(bntotalPages.Text) Then
                'do nothing
            Else
                bnpage.Text = CInt(bnpage.Text) + 1
                Call uiMstemployeeExit_Retrieve()
            End If
        Catch ex As Exception
        Finally
            bnMoveNextItem.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Moves back one page only when above page 1, then reloads; otherwise it matches the next-page
    ''' handler.
    ''' </summary>
    Private Sub bnMovePreviousItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMovePreviousItem.Click
        bnMovePreviousItem.Enabled = False

        Try
            If CInt(bnpage.Text) <= 1 Then
                'do nothing
            Else
                bnpage.Text = CInt(bnpage.Text) - 1
                Call uiMstemployeeExit_Retrieve()
            End If
        Catch ex As Exception
        Finally
            bnMovePreviousItem.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Jumps straight to the page count shown in bntotalPages with no comparison, then reloads.
    ''' </summary>
    Private Sub bnMoveLastItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveLastItem.Click
        bnMoveLastItem.Enabled = False

        Try
            bnpage.Text = CInt(bntotalPages.Text)
            Call uiMstemployeeExit_Retrieve()
        Catch ex As Exception
        Finally
            bnMoveLastItem.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Sets page 1 and reloads, disabling the button for the duration as the others do.
    ''' </summary>
    Private Sub bnMoveFirstItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveFirstItem.Click
        bnMoveFirstItem.Enabled = False

        Try
            bnpage.Text = 1
            Call uiMstemployeeExit_Retrieve()
        Catch ex As Exception
        Finally
            bnMoveFirstItem.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the current page without changing the page number.
    ''' </summary>
    Private Sub bnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnRefresh.Click
        Call uiMstemployeeExit_Retrieve()
    End Sub

    ''' <summary>
    ''' Adds a row through the binding manager for tbl_Installmentdetil, but only while the Detil
    ''' tab is selected. Because the binding manager is looked up by the table reference, it follows
    ''' whichever table the field holds at that moment.
    ''' </summary>
    Private Function uiMstEmployeeExit_RowDetilAdd() As Boolean
        Select Case ftabDataDetil.SelectedTab.Name
            Case "ftabDataDetil_Detil"
                Me.BindingContext(tbl_Installmentdetil).AddNew()
        End Select
    End Function

    ''' <summary>
    ''' On the Detil tab, removes the grid's current row. On the Salary tab, nothing happens.
    ''' </summary>
    Private Function uiMstEmployeeExit_RowDetilDelete() As Boolean
        Select Case ftabDataDetil.SelectedTab.Name
            Case "ftabDataDetil_Detil"
                Try
                    Dim currRows As DataGridViewCell
                    ' Indexing SelectedCells(0) throws when no cell is selected, and the Catch
                    ' then exits without removing anything.
                    currRows = DgvMstAssetdetail.SelectedCells(0)
                Catch ex As Exception
                    Exit Function
                End Try
                If Not DgvMstAssetdetail.CurrentRow Is Nothing Then
                    ' The placeholder new row at the bottom of the grid cannot be removed, so it
                    ' is skipped.
                    If (Not DgvMstAssetdetail.CurrentRow.IsNewRow) Then
                        DgvMstAssetdetail.Rows.Remove(DgvMstAssetdetail.CurrentRow)
                    End If
                End If
            Case "ftabDataDetil_Salary"
                Try
                Catch ex As Exception
                End Try
        End Select

    End Function

    Private Sub DgvMstEmployeeexit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DgvMstInstallment.Click
    End Sub

    ''' <summary>
    ''' Handling DataError stops the grid from showing its default error dialog for cell values it
    ''' cannot format or parse; such errors are simply ignored here.
    ''' </summary>
    Private Sub DgvMstSalarydetail_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DgvMstAssetdetail.DataError

    End Sub

    ''' <summary>
    ''' Requires a loan type before doing anything. It then fetches the loan's unpaid lines for the
    ''' payment and transaction ids and loads them into the detail table.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim bank_interest, Installment_amount, Installment_amountyear As Decimal
        Dim Installment_number, Installment_amountmonth, Installment_bank As Decimal
        Dim message As String = ""


        Dim retVal As Boolean = False

        ' Or evaluates both sides. A Nothing value compares equal to an empty string, not to "0",
        ' so the first test does not throw.
        If obj_Installment_id.SelectedValue = "0" Or obj_Installment_id.SelectedValue Is Nothing Then
            message = "loan type Can't be Empty!!!"
            objFormError.SetError(obj_Installment_id, message)
            MsgBox(message, MsgBoxStyle.Information)
            obj_Installment_id.Focus()
            Exit Sub
        End If
        ' The cash layout has no interest or term boxes: Posting lists the loan's unpaid lines.
        Dim ds As New DataSet
        wsDataset.uiMstinstallment_cashnew(ds, obj_payment_id.Text, obj_Transaction_installmentid.Text)
        tbl_Installmentdetil.Clear()
        ' Clearing first removes old rows. Loading into the existing table keeps the grid binding
        ' and the binding manager attached to the same object. Upsert updates rows whose primary
        ' key matches and adds the rest.
        tbl_Installmentdetil.Load(ds.Tables(0).CreateDataReader(), LoadOption.Upsert)
        Exit Sub
        If Not IsNumeric(obj_Installment_number.Text) OrElse obj_Installment_number.Text = 0 Then
            message = "installment Can't be Empty!!!"
            objFormError.SetError(obj_Installment_number, message)
            MsgBox(message, MsgBoxStyle.Information)
            obj_Installment_number.Focus()
            Exit Sub
        End If


        If Not IsNumeric(obj_Installment_amount.Text) OrElse Not IsNumeric(obj_Bank_interest.Text) OrElse Not IsNumeric(obj_Installment_amountyear.Text) Then
            message = "amount, interest and yearly interest must be numeric!!!"
            MsgBox(message, MsgBoxStyle.Information)
            Exit Sub
        End If

        ' The texts are checked as numeric above before CDec converts them.
        Installment_amount = CDec(obj_Installment_amount.Text)
        bank_interest = CDec(obj_Bank_interest.Text)
        Installment_number = CDec(obj_Installment_number.Text)
        Installment_amountyear = CDec(obj_Installment_amountyear.Text)

        If Installment_amountyear = 0 Then
            Installment_amountyear = Installment_amount * bank_interest / 100.0
            Installment_bank = Installment_amount + Installment_amountyear
            Installment_amountmonth = Installment_bank / Installment_number
        Else
            Installment_bank = Installment_amount + Installment_amountyear
            Installment_amountmonth = Installment_bank / Installment_number
        End If
        obj_Installment_amountyear.Text = Installment_amountyear
        obj_Installment_bank.Text = Installment_bank
        If obj_Installment_number.Text = "0" Or obj_Installment_number.Text = "" Then
            obj_Installment_amountmonth.Text = Installment_bank
        Else
            obj_Installment_amountmonth.Text = Installment_amountmonth
        End If

    End Sub
    ''' <summary>
    ''' Reads the id, date and installment count, then loads the schedule and the row detail between
    ''' the before and after open-row events. A failure in either load is shown in a message box,
    ''' yet the after event still fires, the cursor is restored and True is returned.
    ''' </summary>
    Private Function GenerateDetail() As Boolean
        Dim dbConn As New OleDb.OleDbConnection(DSN)
        Dim TransinstallID As String
        Dim transinstallDate As DateTime
        Dim installNumber As Decimal
        TransinstallID = obj_Transaction_installmentid.Text
        transinstallDate = obj_Transaction_installmentdate.Value
        ' This runs before the Try, so non-numeric count text throws out to the caller.
        installNumber = CDec(obj_Installment_number.Text)

        Me.Cursor = Cursors.WaitCursor

        ' The id is passed by reference, so a handler's change reaches both loads below.
        RaiseEvent FormBeforeOpenRow(TransinstallID)

        Try
            ' The schedule is fetched first, then the row detail is opened for the same id over
            ' the same connection object.
            Call uiMstworkschemamonth_GetWorkschemaMonthNew(TransinstallID, transinstallDate, installNumber, dbConn)
            Call uiMstEmployeeExit_OpenRowDetil(TransinstallID, dbConn)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Employee Installment: uiMstWorkSchemaMonth_GenerateDetail()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
        End Try

        RaiseEvent FormAfterOpenRow(TransinstallID)

        Me.Cursor = Cursors.Arrow

        Return True
    End Function


    ''' <summary>
    ''' Passes the count as a string, takes the table named "tbl_installmentdetil_Temp" from the
    ''' result, makes it the new tbl_Installmentdetil and binds the grid to it. The earlier Clear
    ''' empties the old table for anything still holding it. If no table with that name comes back,
    ''' the lookup returns Nothing, and both the field and the grid source become Nothing.
    ''' </summary>
    Private Function uiMstworkschemamonth_GetWorkschemaMonthNew(ByVal transaction_installmentid As String, ByVal transaction_installmentdate As DateTime, ByVal installment_number As Decimal, ByVal dbConn As OleDb.OleDbConnection) As Boolean
        tbl_Installmentdetil.Clear()
        Dim myDs As New DataSet

        fLoadingIndicator.SetMessage("Loading Open Data Master")
        fLoadingIndicator.Refresh()

        tbl_Installmentdetil.Clear()

        Try
            wsDataset.uiMstinstallment_GeschemaMonthNew(myDs, transaction_installmentid, transaction_installmentdate, CStr(installment_number))
            tbl_Installmentdetil = myDs.Tables("tbl_installmentdetil_Temp")
            DgvMstAssetdetail.DataSource = tbl_Installmentdetil
        Catch ex As Exception
            ' Prefixes the method name so GenerateDetail's message box shows where the failure
            ' came from.
            Throw New Exception("Employee Installment: uiMstworkschemamonth_GetWorkschemaMonthNew()" & vbCrLf & ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' As with the detail grid, an empty DataError handler suppresses the default error dialog for
    ''' this grid.
    ''' </summary>
    Private Sub DgvMstInstallment_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DgvMstInstallment.DataError

    End Sub

    Private Function cek_installment() As Boolean

    End Function
End Class
