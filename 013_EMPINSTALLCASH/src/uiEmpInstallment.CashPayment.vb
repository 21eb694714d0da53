Imports System.Data.OleDb

''' <summary>
''' What 014's code half of uiEmpInstallment calls and neither half holds, written for the cash
''' layout of this part: a payment (payment_id) of the unpaid lines of one loan
''' (transaction_installmentid) picked in dlgSelect_installment.
''' </summary>
Partial Public Class uiEmpInstallment
    Private components As System.ComponentModel.IContainer
    Friend WithEvents obj_loan_amount As System.Windows.Forms.TextBox
    Private FILTER_QUERY_MODE As Boolean

    Private Const mUiName As String = "Employee Cash Installment"
    ''' <summary>
    ''' tbl_Cashinstallment holds one page of the list grid, while tbl_Cashinstallment_Temp holds
    ''' the single payment header being edited, which BindingStart binds to the data-tab controls.
    ''' </summary>
    Private tbl_Cashinstallment As DataTable
    Private tbl_Cashinstallment_Temp As DataTable
    Private tbl_company_search As New DataTable
    Private tbl_Installment_type As New DataTable
    Private tbl_Department As New DataTable
    Private tbl_Position As New DataTable
    ''' <summary>
    ''' Both sizes are measured with clsUtil.GetDataTableSize after every open, new and successful
    ''' save of the header or detail tables.
    ''' </summary>
    Private tbl_Cashinstallment_Temp_Size, tbl_Installmentdetil_Size As Long
    ''' <summary>
    ''' Page is the rows-per-page count from the "page" setting. It is set only inside the hosting
    ''' check in Load, and Retrieve does nothing while it is 0 or below.
    ''' </summary>
    Private Page As Integer
    ''' <summary>
    ''' These are read from the parameter string only when a Browser is present. _CHANNEL is passed
    ''' to the paging query and to the loan dialog.
    ''' </summary>
    Private _PROGID, _CHANNEL As String

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub uiEmpInstallment_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ftabMain.TabPages.Remove(ftabMain_Disabled)
        wsDataset = New wsINSTALLMENT.wsINSTALLMENT
        fLoadingIndicator = New frmLoading
        objFormError = New ErrorProvider
        ' The tables are created before BindingStart binds controls to them and before the grids
        ' take them as DataSource. Binding to a table that is not yet there would throw.
        tbl_Cashinstallment = clsDataset.CreateTblCashinstallment()
        tbl_Cashinstallment_Temp = clsDataset.CreateTblCashinstallment()
        ' The extra DateTime column gives the date box bound at 90 a column of its own.
        ' Load_Employee fills it with today's date.
        tbl_Cashinstallment_Temp.Columns.Add("transaction_installmentdate", GetType(DateTime))
        tbl_Installmentdetil = clsDataset.CreateTblCashinstallmentdetil()
        Try
            If Browser IsNot Nothing Then
                Dim col_Param As Collection = GetParameterCollection(Parameter)
                _PROGID = GetValueFromParameter(col_Param, "PROGID")
                _CHANNEL = GetValueFromParameter(col_Param, "CHANNEL")
            End If
            ' The lookup lists and the page size load only when the control is hosted as
            ' MainControl in a browser, or runs outside TransBrowser without one. In any other
            ' host, Page stays 0.
            If (Browser IsNot Nothing And Me.Name = "MainControl") Or (Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then
                MergeProgramSetting(_PROGID)
                Page = GetSetting("page")
                DataFillFromCache(tbl_Installment_type, "gc_Mstinstallment_SelectWS", "", "")
                ComboLink(obj_Installment_id, "installment_id", "installment_name", tbl_Installment_type, True)
                DataFillFromCache(tbl_Department, "gc_Mstdepartment_SelectComboDefault", "", "")
                ComboLink(obj_department_id, "department_id", "department_name", tbl_Department, True)
                DataFillFromCache(tbl_Position, "gc_Mstposition_SelectComboDefault", "", "")
                ComboLink(obj_position_id, "position_id", "position_name", tbl_Position, True)
            End If
            wsDataset.Url = ServiceUrl
            bnrow.Text = Page
            InitLayoutUI()
            DgvMstInstallment.DataSource = tbl_Cashinstallment
            DgvMstAssetdetail.DataSource = tbl_Installmentdetil
            BindingStop()
            BindingStart()
            FormatToolbarList()
        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Text boxes bind Text and combos bind SelectedValue, so the id columns must hold each combo's
    ''' value member. Every binding follows the current row of the Temp table.
    ''' </summary>
    Private Function BindingStart() As Boolean
        obj_payment_id.DataBindings.Add("Text", tbl_Cashinstallment_Temp, "payment_id")
        obj_Transaction_installmentid.DataBindings.Add("Text", tbl_Cashinstallment_Temp, "transaction_installmentid")
        obj_Employee_id.DataBindings.Add("Text", tbl_Cashinstallment_Temp, "employee_id")
        obj_employee_personalid.DataBindings.Add("Text", tbl_Cashinstallment_Temp, "employee_personalid")
        obj_Employee_name.DataBindings.Add("Text", tbl_Cashinstallment_Temp, "employee_name")
        obj_department_id.DataBindings.Add("SelectedValue", tbl_Cashinstallment_Temp, "department_id")
        obj_position_id.DataBindings.Add("SelectedValue", tbl_Cashinstallment_Temp, "position_id")
        obj_Installment_id.DataBindings.Add("SelectedValue", tbl_Cashinstallment_Temp, "installment_id")
        obj_Installment_amount.DataBindings.Add("Text", tbl_Cashinstallment_Temp, "installment_amount")
        obj_Installment_bank.DataBindings.Add("Text", tbl_Cashinstallment_Temp, "installment_bank")
        obj_loan_amount.DataBindings.Add("Text", tbl_Cashinstallment_Temp, "loan_amount")
        obj_Transaction_installmentdate.DataBindings.Add("Text", tbl_Cashinstallment_Temp, "transaction_installmentdate")
        obj_Employeeexit_createby.DataBindings.Add("Text", tbl_Cashinstallment_Temp, "transaction_installmentcreateby")
        obj_Employeeexit_createdate.DataBindings.Add("Text", tbl_Cashinstallment_Temp, "transaction_installmentcreatedate")
        obj_Employeeexit_modifyby.DataBindings.Add("Text", tbl_Cashinstallment_Temp, "transaction_installmentmodifyby")
        obj_Employeeexit_modifydate.DataBindings.Add("Text", tbl_Cashinstallment_Temp, "transaction_installmentmodifydate")
        Return True
    End Function

    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged
        ' Tab index 1 is the data page. Edit, save and row buttons work only there, and load/query
        ' only on the list.
        Dim data As Boolean = (ftabMain.SelectedIndex = 1)
        tbtnSave.Enabled = data : tbtnDel.Enabled = data : tbtnRowAdd.Enabled = data : tbtnRowDel.Enabled = data
        tbtnLoad.Enabled = Not data : tbtnQuery.Enabled = Not data
        ' Entering the data page opens the grid's current row, or starts blank when the list is
        ' empty.
        If data Then
            If DgvMstInstallment.CurrentRow IsNot Nothing Then
                uiMstEmployeeExit_OpenRow(DgvMstInstallment.CurrentRow.Index)
            Else
                uiMstEmployeeExit_NewData()
            End If
        End If
    End Sub

    Private Sub ftabMain_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles ftabMain.Selecting
        ' Selecting fires before the tab changes. Going back to the list is cancelled whenever
        ' ConfirmSaveBeforeMove returns False, that is, on Cancel or on a failed check or save.
        If e.TabPageIndex = 0 AndAlso tbl_Cashinstallment_Temp IsNot Nothing Then
            e.Cancel = Not uiMstEmployeeExit_ConfirmSaveBeforeMove("Data has been changed. " & ControlChars.NewLine & "Save data changes ?")
        End If
    End Sub

    Private Sub DgvMstInstallment_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstInstallment.CellDoubleClick
        ' A header double-click gives RowIndex -1, so only data rows switch tabs. The open itself
        ' happens in SelectedIndexChanged.
        If e.RowIndex >= 0 Then ftabMain.SelectedIndex = 1
    End Sub

    Private Sub chkSearchCompany_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSearchCompany.CheckedChanged
        chkChecked(chkSearchCompany, cboCompany)
    End Sub

    Private Sub cboCompany_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCompany.DropDown
        ' Opening the company list enables and ticks the division filter, reloads the companies
        ' from cache, and resets the division choice to 0.
        cboSearchDivision.Enabled = True
        chkCheckedCombo(chkSearchDivision, cboSearchDivision)
        DataFillFromCache(tbl_company_search, "gc_Mstcompany_SelectComboDefault", "", "")
        ComboLink(cboCompany, "company_id", "company_name", tbl_company_search, True)
        cboSearchDivision.SelectedValue = 0
    End Sub

    Private Function uiMstEmployeeExit_Retrieve() As Boolean
        Dim crit As String = ""
        Dim TxtBox As New TextBox
        Dim tblRows As Integer = 0
        ' Each part is wrapped in parentheses and joined with AND. For example, an ID part a
        ' followed by a company part b gives " (a)  AND  (b) ".
        Dim add = Sub(part As String) crit = If(crit = "", " (" & part & ") ", crit & " AND  (" & part & ") ")
        Try
            ' A zero page size leaves by Exit Function, so the function returns False and nothing
            ' loads.
            If Page <= 0 Then Exit Function
            If bnpage.Text = "" OrElse bnpage.Text = "0" Then bnpage.Text = 1
            ' When cmbFilter reads "NIK", the text filters employee_personalid; any other choice
            ' filters payment_id.
            If chkID.Checked Then add(clsUtil.RefParser(IIf(cmbFilter.Text = "NIK", "employee_personalid", "payment_id"), txtFilter))
            For Each f In {New With {.chk = chkSearchCompany, .cbo = cboCompany, .col = "company_id"}, _
                           New With {.chk = chkSearchDivision, .cbo = cboSearchDivision, .col = "division_id"}, _
                           New With {.chk = chkSearchDepartment, .cbo = cboSearchDepartment, .col = "department_id"}}
                If f.chk.Checked Then
                    ' The scratch TextBox carries the combo's value, because RefParser is handed a
                    ' TextBox.
                    TxtBox.Text = CStr(f.cbo.SelectedValue)
                    add(clsUtil.RefParser(f.col, TxtBox))
                End If
            Next
            DataFillPage(tbl_Cashinstallment, "empcashinstallment_SelectWS", crit, bnpage.Text, Page, _CHANNEL)
            ' The "rows" column of the first row carries the total match count for all pages. An
            ' empty page leaves it at 0.
            If tbl_Cashinstallment.Rows.Count > 0 Then tblRows = tbl_Cashinstallment.Rows(0).Item("rows")
            obj_total_Record.Text = tblRows
            ' With 45 rows and Page 20, 45 Mod 20 = 5, so the result is Floor(2.25) + 1 = 3 pages.
            ' With 40 rows it is 40 / 20 = 2 pages.
            bntotalPages.Text = IIf(tblRows Mod Page > 0, Math.Floor(tblRows / Page) + 1, tblRows / Page)
            FormatToolbarList()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Errors are only shown, so any run that passes the page-size check returns True.
        Return True
    End Function

    Private Function uiMstEmployeeExit_OpenRow(ByVal rowIndex As Integer) As Boolean
        ' The id comes from the row's bound DataRowView, so rowIndex must name a data row of the
        ' list grid.
        Dim id As Object = CType(DgvMstInstallment.Rows(rowIndex).DataBoundItem, DataRowView)("payment_id")
        Dim ds As New DataSet
        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeOpenRow(id)
        Try
            tbl_Cashinstallment_Temp.Clear()
            wsDataset.uiMstcashInstallment_OpenRowHeader(ds, CStr(id), UserName, UserNameweb, UserPassword)
            tbl_Cashinstallment_Temp.Load(ds.Tables(0).CreateDataReader())
            ' AcceptChanges marks the loaded row Unchanged, so a later GetChanges in Save or
            ' ConfirmSaveBeforeMove sees only the user's edits.
            tbl_Cashinstallment_Temp.AcceptChanges()
            uiMstEmployeeExit_OpenRowDetil(CStr(id), New OleDbConnection(DSN))
            ' An opened payment already has its lines, so Posting is disabled until a new header
            ' is picked.
            Button1.Enabled = False
        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName & ": uiMstEmployeeExit_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        tbl_Cashinstallment_Temp_Size = clsUtil.GetDataTableSize(tbl_Cashinstallment_Temp)
        ' The before and after events are raised even when loading fails, because the Catch only
        ' shows a message.
        RaiseEvent FormAfterOpenRow(id)
        Me.Cursor = Cursors.Arrow
        Return True
    End Function

    Private Function uiMstEmployeeExit_OpenRowDetil(ByVal payment_id As String, ByVal dbConn As OleDbConnection) As Boolean
        Dim ds As New DataSet
        tbl_Installmentdetil.Clear()
        wsDataset.uiMstcashinstallment_OpenRowDetil(ds, payment_id)
        ' The lines come from Tables(0) of the service reply for that payment id. AcceptChanges
        ' then makes them Unchanged, so Save sends only later edits.
        tbl_Installmentdetil.Load(ds.Tables(0).CreateDataReader())
        tbl_Installmentdetil.AcceptChanges()
        tbl_Installmentdetil_Size = clsUtil.GetDataTableSize(tbl_Installmentdetil)
        Return True
    End Function

    Private Function uiMstEmployeeExit_NewData() As Boolean
        RaiseEvent FormBeforeNew()
        ' Clearing and then accepting leaves both tables empty with no pending changes, so a move
        ' straight after finds nothing to save.
        tbl_Cashinstallment_Temp.Clear()
        tbl_Installmentdetil.Clear()
        tbl_Cashinstallment_Temp.AcceptChanges()
        tbl_Installmentdetil.AcceptChanges()
        tbl_Cashinstallment_Temp_Size = clsUtil.GetDataTableSize(tbl_Cashinstallment_Temp)
        tbl_Installmentdetil_Size = clsUtil.GetDataTableSize(tbl_Installmentdetil)
        Return True
    End Function

    ''' <summary>The loan picked in dlgSelect_installment becomes the new payment's header.</summary>
    Private Function Load_Employee() As Boolean
        Dim dlg As New dlgSelect_installment
        Dim Response As Collection = dlg.OpenDialog(Me, Me, _CHANNEL)
        ' Nothing is taken to mean the dialog was cancelled, and the header table is left
        ' untouched.
        If Response Is Nothing Then Return False
        Dim row As DataRow = tbl_Cashinstallment_Temp.NewRow
        ' Collection.Item throws ArgumentException for a missing key, so the dialog's response
        ' must carry every listed key.
        For Each key As String In {"transaction_installmentid", "employee_id", "employee_name", "employee_personalid", "department_id", "position_id", "installment_id", "installment_amount", "installment_bank", "loan_amount"}
            row(key) = Response.Item(key)
        Next
        row("transaction_installmentdate") = Today
        ' The row is added in the Added state with payment_id left empty, so Save sends it as a
        ' new header.
        tbl_Cashinstallment_Temp.Rows.Add(row)
        Return True
    End Function

    Private Function uiMstinstallment_FormError() As Boolean
        Dim message As String = ""
        objFormError.Clear()
        ' EndCurrentEdit pushes typed text into the row before the checks read it.
        BindingContext(tbl_Cashinstallment_Temp).EndCurrentEdit()
        ' The header is checked before the lines, so only one message shows at a time. The
        ' function returns True when an error was found.
        If tbl_Cashinstallment_Temp.Rows.Count = 0 OrElse Trim(obj_Transaction_installmentid.Text) = "" Then
            message = "Installment Can't be Empty!!!"
            objFormError.SetError(obj_Transaction_installmentid, message)
        ElseIf tbl_Installmentdetil.Rows.Count = 0 Then
            message = "Press Posting to list the installment lines!!!"
            objFormError.SetError(Button1, message)
        End If
        If message = "" Then Return False
        MsgBox(message, MsgBoxStyle.Information)
        Return True
    End Function

    Private Function uiMstEmployeeExit_Save() As Boolean
        Dim ds As New DataSet
        Dim id As Object = obj_payment_id.Text
        ' All three edits are ended first so that values still being typed in a box or the grid
        ' are included in GetChanges.
        BindingContext(tbl_Cashinstallment_Temp).EndCurrentEdit()
        DgvMstAssetdetail.EndEdit()
        BindingContext(tbl_Installmentdetil).EndCurrentEdit()
        RaiseEvent FormBeforeSave(id)
        Dim header As DataTable = tbl_Cashinstallment_Temp.GetChanges()
        ' Lines listed by Posting are loaded with LoadOption.Upsert into an empty table, which
        ' leaves them Added, so they appear here as changes.
        Dim lines As DataTable = tbl_Installmentdetil.GetChanges()
        If header Is Nothing And lines Is Nothing Then
            MessageBox.Show("No data changes", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            RaiseEvent FormAfterSave(id, FormSaveResult.Nochanges)
            Return True
        End If
        ' The two tables travel under these names in one DataSet, and each is included only when
        ' it has changes.
        If header IsNot Nothing Then header.TableName = "tbl_Cashinstallment_Temp" : ds.Tables.Add(header)
        If lines IsNot Nothing Then lines.TableName = "tbl_Cashinstallmentdetil_Temp" : ds.Tables.Add(lines)
        Try
            ' A False reply shows nothing, raises no after-save event, and still returns True.
            If wsDataset.uiMstcashinstallment_Save(ds, CStr(id), UserName) Then
                ' The saved header is read back from Tables(0) and replaces the edited row. Its
                ' payment_id is then used to reload the lines.
                id = ds.Tables(0).Rows(0)("payment_id")
                tbl_Cashinstallment_Temp.Clear()
                tbl_Cashinstallment_Temp.Load(ds.Tables(0).CreateDataReader())
                tbl_Cashinstallment_Temp.AcceptChanges()
                tbl_Cashinstallment_Temp_Size = clsUtil.GetDataTableSize(tbl_Cashinstallment_Temp)
                uiMstEmployeeExit_OpenRowDetil(CStr(id), Nothing)
                Button1.Enabled = False
                MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                RaiseEvent FormAfterSave(id, FormSaveResult.SaveSuccess)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName & ": uiMstEmployeeExit_Save()", MessageBoxButtons.OK, MessageBoxIcon.Error)
            RaiseEvent FormAfterSave(id, FormSaveResult.SaveError)
            Return False
        End Try
        Return True
    End Function

    Private Function uiMstEmployeeExit_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean
        ' A True result means the caller may go on with its move or tab change.
        BindingContext(tbl_Cashinstallment_Temp).EndCurrentEdit()
        BindingContext(tbl_Installmentdetil).EndCurrentEdit()
        If tbl_Cashinstallment_Temp.GetChanges() Is Nothing And tbl_Installmentdetil.GetChanges() Is Nothing Then Return True
        Select Case MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            Case Windows.Forms.DialogResult.Yes
                ' AndAlso runs the save only when FormError finds nothing, because FormError
                ' returns True on an error.
                Return Not uiMstinstallment_FormError() AndAlso uiMstEmployeeExit_Save()
            Case Windows.Forms.DialogResult.No
                Return True
        End Select
        ' Cancel, or closing the box, ends here and blocks the move.
        Return False
    End Function

    Private Function uiMstEmployeeExit_Delete() As Boolean
        ' The id is captured before the delete, so both events get it even when the user declines
        ' or the id is blank.
        Dim obj As Object = obj_payment_id.Text
        RaiseEvent FormBeforeDelete(obj)
        If Trim(obj_payment_id.Text) <> "" AndAlso MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Try
                wsDataset.uiMstEmployeecashinstallment_DeleteRow(obj_payment_id.Text)
                ' The matching list row is found by its trimmed id and removed. The grid's current
                ' row then moves to a neighbour, which is opened in turn, and an empty list starts
                ' a blank payment.
                Dim listRow As DataRow = (From r As DataRow In tbl_Cashinstallment.Rows Where CStr(r("payment_id")) = Trim(obj_payment_id.Text)).FirstOrDefault
                If listRow IsNot Nothing Then tbl_Cashinstallment.Rows.Remove(listRow)
                tbl_Cashinstallment.AcceptChanges()
                If DgvMstInstallment.CurrentRow IsNot Nothing Then
                    uiMstEmployeeExit_OpenRow(DgvMstInstallment.CurrentRow.Index)
                Else
                    uiMstEmployeeExit_NewData()
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message, mUiName & ": uiMstEmployeeExit_Delete()", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        RaiseEvent FormAfterDelete(obj)
        Return True
    End Function

    Private Function uiMstEmployeeExit_Move(ByVal rowIndex As Integer) As Boolean
        ' Out-of-range requests return False without moving. For example, Prev on row 0 asks for
        ' -1.
        If rowIndex < 0 Or rowIndex >= DgvMstInstallment.Rows.Count Then Exit Function
        ' The save prompt is shown only on the data tab, and declining it with Cancel stops the
        ' move.
        If ftabMain.SelectedIndex = 1 AndAlso Not uiMstEmployeeExit_ConfirmSaveBeforeMove("Data has been changed. " & vbCrLf & "Save data changes before move ?") Then Exit Function
        DgvMstInstallment.CurrentCell = DgvMstInstallment.Item(1, rowIndex)
        ' Setting CurrentCell moves the list selection. The header is reopened only when the data
        ' tab is showing.
        If ftabMain.SelectedIndex = 1 Then uiMstEmployeeExit_OpenRow(rowIndex)
        Return True
    End Function

    Private Function uiMstEmployeeExit_First() As Boolean
        Return uiMstEmployeeExit_Move(0)
    End Function
    Private Function uiMstEmployeeExit_Prev() As Boolean
        Return DgvMstInstallment.CurrentRow IsNot Nothing AndAlso uiMstEmployeeExit_Move(DgvMstInstallment.CurrentRow.Index - 1)
    End Function
    Private Function uiMstEmployeeExit_Next() As Boolean
        Return DgvMstInstallment.CurrentRow IsNot Nothing AndAlso uiMstEmployeeExit_Move(DgvMstInstallment.CurrentRow.Index + 1)
    End Function
    Private Function uiMstEmployeeExit_Last() As Boolean
        ' On an empty grid this asks for row -1, so Move returns False.
        Return uiMstEmployeeExit_Move(DgvMstInstallment.Rows.Count - 1)
    End Function

    ''' <summary>Nothing in the part says what a printout holds (clsPrintForm's print events are empty).</summary>
    Private Function uiMstEmployeeExit_PrintList(ByVal preview As Boolean) As Boolean
        Cursor = Cursors.Arrow
    End Function
    ''' <summary>
    ''' Like PrintList, this only resets the cursor and returns the default False.
    ''' </summary>
    Private Function uiMstEmployeeExit_PrintData(ByVal preview As Boolean) As Boolean
        Cursor = Cursors.Arrow
    End Function
End Class
