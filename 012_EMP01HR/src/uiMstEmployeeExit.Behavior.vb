Imports System.Data.OleDb

Partial Public Class uiMstEmployeeExit

    ''' <summary>
    ''' Each id is ByRef. OpenRow converts id to text only after FormBeforeOpenRow is raised, so a
    ''' replacement set by a handler is the id sent to the service. Save reports its local id to
    ''' FormAfterSave.
    ''' </summary>
    Public Delegate Sub FormAfterDeleteEventHandler(ByRef id As Object)
    Public Delegate Sub FormAfterOpenRowEventHandler(ByRef id As Object)
    Public Delegate Sub FormAfterSaveEventHandler(ByRef id As Object, ByVal result As uiBase.FormSaveResult)
    Public Delegate Sub FormBeforeDeleteEventHandler(ByRef id As Object)
    Public Delegate Sub FormBeforeNewEventHandler()
    Public Delegate Sub FormBeforeOpenRowEventHandler(ByRef id As Object)
    Public Delegate Sub FormBeforeSaveEventHandler(ByRef id As Object)

    ''' <summary>
    ''' Stores the dataset and both flags in the form's mdataset, finish and worker fields, with the
    ''' same parameter order as clsDataFiller.ReceiveThread.
    ''' </summary>
    Public Sub receiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        mdataset = mds
        finish = mfinish
        worker = mworker
    End Sub

#Region "Toolbar"
    Public Overrides Function btnQuery_Click() As Boolean
        ' Each click flips the search panel. FILTER_QUERY_MODE and the toolbar button's checked
        ' state are set from the panel's new visibility, so all three stay in step.
        PnlDfSearch.Visible = Not PnlDfSearch.Visible
        FILTER_QUERY_MODE = PnlDfSearch.Visible
        tbtnQuery.CheckState = IIf(PnlDfSearch.Visible, CheckState.Checked, CheckState.Unchecked)
        Return MyBase.btnQuery_Click()
    End Function

    Public Overrides Function btnNew_Click() As Boolean
        Cursor = Cursors.WaitCursor
        ' On the list tab, clearing CurrentCell leaves no current row. Switching to tab 1 then
        ' fires ftabMain_SelectedIndexChanged, which takes its NewData branch instead of opening a
        ' row.
        If ftabMain.SelectedIndex = 0 Then
            DgvMstEmployeeexit.CurrentCell = Nothing
            ftabMain.SelectedIndex = 1
        ElseIf uiMstEmployeeExit_ConfirmSaveBeforeMove("Data has been changed. " & ControlChars.NewLine & "Save data changes ?") Then
            uiMstEmployeeExit_NewData()
        Else
            Cursor = Cursors.Arrow
            Return False
        End If
        ' Both branches end here with an empty header table, so the employee picked in the dialog
        ' becomes the new record's single row.
        Load_Employee()
        Cursor = Cursors.Arrow
        Return MyBase.btnNew_Click()
    End Function

    Public Overrides Function btnLoad_Click() As Boolean
        Cursor = Cursors.WaitCursor
        uiMstEmployeeExit_Retrieve()
        Cursor = Cursors.Arrow
        Return MyBase.btnLoad_Click()
    End Function

    Public Overrides Function btnSave_Click() As Boolean
        ' A missing employee stops the save here. Returning True skips the base handler.
        If uiMstEmployeeExit_FormError() Then Return True
        Cursor = Cursors.WaitCursor
        uiMstEmployeeExit_Save()
        Cursor = Cursors.Arrow
        Return MyBase.btnSave_Click()
    End Function

    Public Overrides Function btnDel_Click() As Boolean
        Cursor = Cursors.WaitCursor
        uiMstEmployeeExit_Delete()
        Cursor = Cursors.Arrow
        Return MyBase.btnDel_Click()
    End Function

    Public Overrides Function btnRowAdd_Click() As Boolean
        uiMstEmployeeExit_RowDetilAdd()
        Return MyBase.btnRowAdd_Click()
    End Function

    Public Overrides Function btnRowDel_Click() As Boolean
        uiMstEmployeeExit_RowDetilDelete()
        Return MyBase.btnRowDel_Click()
    End Function

    Public Overrides Function btnFirst_Click() As Boolean
        uiMstEmployeeExit_Move(0)
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnPrev_Click() As Boolean
        ' Prev and Next step one row from the grid's current row. On the first or last row the
        ' index falls outside the grid, and uiMstEmployeeExit_Move ignores it.
        If DgvMstEmployeeexit.CurrentRow IsNot Nothing Then uiMstEmployeeExit_Move(DgvMstEmployeeexit.CurrentRow.Index - 1)
        Return MyBase.btnPrev_Click()
    End Function

    Public Overrides Function btnNext_Click() As Boolean
        If DgvMstEmployeeexit.CurrentRow IsNot Nothing Then uiMstEmployeeExit_Move(DgvMstEmployeeexit.CurrentRow.Index + 1)
        Return MyBase.btnNext_Click()
    End Function

    Public Overrides Function btnLast_Click() As Boolean
        ' An empty grid gives -1, which uiMstEmployeeExit_Move rejects.
        uiMstEmployeeExit_Move(DgvMstEmployeeexit.Rows.Count - 1)
        Return MyBase.btnLast_Click()
    End Function
#End Region

#Region "Layout"
    Private Sub uiMstEmployeeExit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With this page removed only the list tab (0) and the data tab (1) remain, and the
        ' handlers below test SelectedIndex against exactly those two values.
        ftabMain.TabPages.Remove(ftabMain_Disabled)
        wsDataset = New wsHRMS.wsHRMS02
        fLoadingIndicator = New frmLoading
        objFormError = New ErrorProvider
        ' The list table and the edit buffer come from the same factory, so a row opened into the
        ' buffer has the same columns as the list.
        tbl_MstEmployeeexit = clsDataset.CreateTblMstEmployeeexit()
        tbl_MstEmployeeexit_Temp = clsDataset.CreateTblMstEmployeeexit()
        tbl_MstAssetdetail = clsDataset.CreateTblMstAssetdetail()
        tbl_Exit_reason = New DataTable
        Try
            If Browser IsNot Nothing Then
                Dim col_Param As Collection = GetParameterCollection(Parameter)
                _PROGID = GetValueFromParameter(col_Param, "PROGID")
                _SESSIONID = GetValueFromParameter(col_Param, "SESSIONID")
                _CHANNEL = GetValueFromParameter(col_Param, "CHANNEL")
            End If
            ' Program settings, page size and the exit-reason combo are loaded only when the form
            ' is hosted in a browser as MainControl, or runs without a browser outside the host
            ' named here. Otherwise Page keeps its prior value.
            If (Browser IsNot Nothing And Me.Name = "MainControl") Or (Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then
                MergeProgramSetting(_PROGID)
                Page = GetSetting("page")
                DataFillFromCache(tbl_Exit_reason, "gcMstGeneral_Select", "general_type = 'Exit_reason'", "")
                ComboLink(obj_Employeeexit_reason, "general_code", "general_name", tbl_Exit_reason, True)
            End If
            ' The proxy starts with the address from MySettings. Here it is pointed at ServiceUrl
            ' before any service call is made.
            wsDataset.Url = ServiceUrl
            bnrow.Text = Page
            DgvMstEmployeeexit.DataSource = tbl_MstEmployeeexit
            FormatDgvMstEmployeeexit(DgvMstEmployeeexit)
            FormatDgvMstAssetdetail(DgvMstAssetdetail)
            DgvMstAssetdetail.DataSource = tbl_MstAssetdetail
            PnlDfSearch.Visible = False
            ' Bindings are added only once, at load, because binding the same control property a
            ' second time throws.
            BindingStart()
            ' Startup state is the list tab: only Load and Query are usable until the data tab is
            ' entered.
            tbtnSave.Enabled = False : tbtnDel.Enabled = False : tbtnLoad.Enabled = True
            tbtnRowAdd.Enabled = False : tbtnRowDel.Enabled = False : tbtnQuery.Enabled = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub FormatDgvMstEmployeeexit(ByVal objDgv As DataGridView)
        objDgv.AutoGenerateColumns = False
        objDgv.Columns.Clear()
        objDgv.Columns.AddRange( _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeexit_id", "ID", "employeeexit_id", 60), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_id", "Employee ID", "employee_id", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_name", "Name", "employee_name", 150), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeexit_outdate", "Out Date", "employeeexit_outdate", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeexit_reason", "Reason", "employeeexit_reason", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeexit_status", "Status", "employeeexit_status", 100))
        ' The list grid is read-only. Records are edited through the bound controls on the data
        ' tab.
        objDgv.ReadOnly = True
        objDgv.AllowUserToAddRows = False
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
    End Sub

    Private Sub FormatDgvMstAssetdetail(ByVal objDgv As DataGridView)
        objDgv.AutoGenerateColumns = False
        objDgv.Columns.Clear()
        objDgv.Columns.AddRange( _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "asset_id", "Asset", "asset_id", 120), _
            CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "assetdetail_isback", "Returned", "assetdetail_isback", 70), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "assetdetail_date", "Date", "assetdetail_date", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "assetdetail_description", "Description", "assetdetail_description", 200))
        ' Without the new-row placeholder, asset rows can be added only through btnRowAdd.
        objDgv.AllowUserToAddRows = False
    End Sub

    Private Sub BindingStart()
        ' Every control binds to the current row of the edit buffer, which holds at most one
        ' header row, so an empty buffer leaves the controls blank.
        obj_Employeeexit_id.DataBindings.Add("Text", tbl_MstEmployeeexit_Temp, "employeeexit_id")
        obj_Employee_id.DataBindings.Add("Text", tbl_MstEmployeeexit_Temp, "employee_id")
        obj_Employee_name.DataBindings.Add("Text", tbl_MstEmployeeexit_Temp, "employee_name")
        obj_Employeeexit_status.DataBindings.Add("Text", tbl_MstEmployeeexit_Temp, "employeeexit_status")
        obj_Employeeexit_onleaveleft.DataBindings.Add("Text", tbl_MstEmployeeexit_Temp, "employeeexit_onleaveleft")
        obj_Employeeexit_outdate.DataBindings.Add("Value", tbl_MstEmployeeexit_Temp, "employeeexit_outdate")
        ' The reason combo binds SelectedValue, so the general_code value from ComboLink is stored
        ' rather than the displayed name.
        obj_Employeeexit_reason.DataBindings.Add("SelectedValue", tbl_MstEmployeeexit_Temp, "employeeexit_reason")
        obj_Employeexit_description.DataBindings.Add("Text", tbl_MstEmployeeexit_Temp, "employeeexit_description")
        obj_Employeeexit_createby.DataBindings.Add("Text", tbl_MstEmployeeexit_Temp, "employeeexit_createby")
        obj_Employeeexit_createdate.DataBindings.Add("Text", tbl_MstEmployeeexit_Temp, "employeeexit_createdate")
        obj_Employeeexit_modifyby.DataBindings.Add("Text", tbl_MstEmployeeexit_Temp, "employeeexit_modifyby")
        obj_Employeeexit_modifydate.DataBindings.Add("Text", tbl_MstEmployeeexit_Temp, "employeeexit_modifydate")
    End Sub

    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged
        ' Index 1 is the data tab: edit buttons come on and list buttons go off, and the reverse
        ' happens on the list tab.
        Dim data As Boolean = (ftabMain.SelectedIndex = 1)
        tbtnSave.Enabled = data : tbtnDel.Enabled = data : tbtnRowAdd.Enabled = data : tbtnRowDel.Enabled = data
        tbtnLoad.Enabled = Not data : tbtnQuery.Enabled = Not data
        If data Then
            ' Entering the data tab opens the list's current row. With no current row, for example
            ' after btnNew cleared it, a blank record is started.
            If DgvMstEmployeeexit.CurrentRow IsNot Nothing Then
                uiMstEmployeeExit_OpenRow(DgvMstEmployeeexit.CurrentRow.Index)
            Else
                uiMstEmployeeExit_NewData()
            End If
        End If
    End Sub

    Private Sub ftabMain_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles ftabMain.Selecting
        ' Only a move back to the list tab asks about unsaved changes. Cancel, or a failed save,
        ' keeps the user on the data tab.
        If e.TabPageIndex = 0 AndAlso tbl_MstEmployeeexit_Temp IsNot Nothing Then
            e.Cancel = Not uiMstEmployeeExit_ConfirmSaveBeforeMove("Data has been changed. " & ControlChars.NewLine & "Save data changes ?")
        End If
    End Sub

    Private Sub DgvMstEmployeeexit_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstEmployeeexit.CellDoubleClick
        ' Header clicks report RowIndex -1 and are ignored. For a data row the click has already
        ' made it current, so the tab change opens that row.
        If e.RowIndex >= 0 Then ftabMain.SelectedIndex = 1
    End Sub
#End Region

#Region "Transaction"
    Private Function uiMstEmployeeExit_Retrieve() As Boolean
        ' Filters are appended to List_Criteria, so any base criteria always stay in the query.
        Dim crit As String = List_Criteria
        ' This TextBox is a scratch control, because the RefParser helpers take their value from a
        ' TextBox.
        Dim TxtBox As New TextBox
        Dim tblRows As Integer = 0
        ' The first part is wrapped in parentheses and later parts are ANDed on. For example, a
        ' name filter then a start date give " (name part)  AND  (date part) ".
        Dim add = Sub(part As String) crit = If(String.IsNullOrEmpty(crit), " (" & part & ") ", crit & " AND  (" & part & ") ")
        Try
            ' A page size of zero or less makes the method return False without querying.
            If Page <= 0 Then Exit Function
            If bnpage.Text = "" OrElse bnpage.Text = "0" Then bnpage.Text = 1
            If chkID.Checked Then
                If cmbFilter.Text = "NIK" Then add(clsUtil.RefParser("employee_personalid", txtFilter)) Else add(clsUtil.RefParserLike("employee_name", txtFilter))
            End If
            ' Both date bounds are inclusive and formatted as quoted yyyy-MM-dd text. A date's
            ' time of day is dropped by the format.
            If chkStartDate.Checked Then add(String.Format("employeeexit_outdate >= '{0:yyyy-MM-dd}'", obj_Start_Date.Value))
            If chkEndDate.Checked Then add(String.Format("employeeexit_outdate <= '{0:yyyy-MM-dd}'", obj_end_date.Value))
            ' Each checked organisation filter adds an equality on its column, using the combo's
            ' SelectedValue as text. CStr of Nothing gives an empty string.
            For Each f In {New With {.chk = chkSearchOffice, .cbo = cboSearchOffice, .col = "office_id"}, _
                           New With {.chk = chkSearchDivision, .cbo = cboSearchDivision, .col = "division_id"}, _
                           New With {.chk = chkSearchDepartment, .cbo = cboSearchDepartment, .col = "department_id"}, _
                           New With {.chk = chkSearchUnit, .cbo = cboSearchUnit, .col = "unit_id"}}
                If f.chk.Checked Then
                    TxtBox.Text = CStr(f.cbo.SelectedValue)
                    add(clsUtil.RefParser(f.col, TxtBox))
                End If
            Next
            ' Only the page number in bnpage is fetched, with Page rows per page.
            DataFillPage(tbl_MstEmployeeexit, "empMstEmployeeExit_SelectWS", crit, bnpage.Text, Page, _CHANNEL)
            ' The total across all pages comes from the "rows" column of the first returned row.
            ' An empty result leaves the total at 0.
            If tbl_MstEmployeeexit.Rows.Count > 0 Then tblRows = tbl_MstEmployeeexit.Rows(0).Item("rows")
            obj_total_Record.Text = tblRows
            ' Total pages round up. For example, 45 rows at 20 per page gives 45 Mod 20 = 5, so
            ' Floor(2.25) + 1 = 3; 40 rows gives exactly 2.
            bntotalPages.Text = IIf(tblRows Mod Page > 0, Math.Floor(tblRows / Page) + 1, tblRows / Page)
            FormatToolbarList()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return True
    End Function

    Private Function uiMstEmployeeExit_OpenRow(ByVal rowIndex As Integer) As Boolean
        ' The id is read from the list grid row, not from the edit buffer.
        Dim id As Object = DgvMstEmployeeexit.Rows(rowIndex).Cells("employeeexit_id").Value
        Dim ds As New DataSet
        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeOpenRow(id)
        Try
            ' The buffer is cleared first so Load does not add to or merge with the previously
            ' opened record.
            tbl_MstEmployeeexit_Temp.Clear()
            wsDataset.uiMstEmployeeExit_OpenRowHeader(ds, CStr(id), UserName, UserNameweb, UserPassword)
            tbl_MstEmployeeexit_Temp.Load(ds.Tables(0).CreateDataReader())
            ' AcceptChanges makes the loaded row Unchanged, so GetChanges later reports only the
            ' user's edits.
            tbl_MstEmployeeexit_Temp.AcceptChanges()
            ' Asset details are fetched by the header's employee_id. If the header came back
            ' empty, Rows(0) throws, and the Catch below reports it.
            uiMstEmployeeExit_OpenRowDetil(CStr(tbl_MstEmployeeexit_Temp.Rows(0)("employee_id")))
        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName & ": uiMstEmployeeExit_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' The size snapshot is taken even when loading failed. ConfirmSaveBeforeMove compares
        ' against it to detect added or removed rows.
        tbl_MstEmployeeexit_Temp_Size = clsUtil.GetDataTableSize(tbl_MstEmployeeexit_Temp)
        RaiseEvent FormAfterOpenRow(id)
        Me.Cursor = Cursors.Arrow
        Return True
    End Function

    Private Function uiMstEmployeeExit_OpenRowDetil(ByVal employee_id As String) As Boolean
        Dim ds As New DataSet
        ' Clear, Load and AcceptChanges give the asset table a clean baseline, and the size
        ' snapshot is refreshed to match.
        tbl_MstAssetdetail.Clear()
        wsDataset.uiMstEmployeeExit_OpenRowDetil(ds, employee_id)
        tbl_MstAssetdetail.Load(ds.Tables(0).CreateDataReader())
        tbl_MstAssetdetail.AcceptChanges()
        tbl_MstAssetdetail_Size = clsUtil.GetDataTableSize(tbl_MstAssetdetail)
        Return True
    End Function

    Private Function uiMstEmployeeExit_NewData() As Boolean
        RaiseEvent FormBeforeNew()
        ' Clearing and then accepting makes the empty tables the baseline, so a blank record alone
        ' does not count as a change.
        tbl_MstEmployeeexit_Temp.Clear()
        tbl_MstAssetdetail.Clear()
        tbl_MstEmployeeexit_Temp.AcceptChanges()
        tbl_MstAssetdetail.AcceptChanges()
        tbl_MstEmployeeexit_Temp_Size = clsUtil.GetDataTableSize(tbl_MstEmployeeexit_Temp)
        tbl_MstAssetdetail_Size = clsUtil.GetDataTableSize(tbl_MstAssetdetail)
        Return True
    End Function

    ''' <summary>The new exit's employee, picked in dlgSelect_Employee.</summary>
    Private Function Load_Employee() As Boolean
        Dim dlg As New dlgSelect_Employee
        Dim Response As Collection = dlg.OpenDialog(Me, Me, _CHANNEL)
        ' A cancelled dialog returns Nothing and adds no row. uiMstEmployeeExit_FormError then
        ' blocks saving the empty record.
        If Response IsNot Nothing Then
            Dim row As DataRow = tbl_MstEmployeeexit_Temp.NewRow
            row("employee_id") = Response.Item("employee_id")
            row("employee_name") = Response.Item("employee_name")
            ' The new row is in the Added state, so GetChanges includes it and the buffer size no
            ' longer matches its snapshot.
            tbl_MstEmployeeexit_Temp.Rows.Add(row)
        End If
        Return True
    End Function

    Private Function uiMstEmployeeExit_FormError() As Boolean
        objFormError.Clear()
        ' The buffer must hold a row and the bound employee box must be non-blank. Callers rely on
        ' this before Save reads Rows(0).
        If tbl_MstEmployeeexit_Temp.Rows.Count = 0 OrElse Trim(obj_Employee_id.Text) = "" Then
            objFormError.SetError(obj_Employee_id, "Employee Can't be Empty!!!")
            MessageBox.Show("Employee Can't be Empty!!!", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return True
        End If
        Return False
    End Function

    Private Function uiMstEmployeeExit_Save() As Boolean
        Dim ds As New DataSet
        Dim id As Object = obj_Employeeexit_id.Text
        ' Pending edits in the bound controls and the asset grid are pushed into the tables first.
        ' Without this, GetChanges would miss the last typed value.
        Me.BindingContext(tbl_MstEmployeeexit_Temp).EndCurrentEdit()
        DgvMstAssetdetail.EndEdit()
        Me.BindingContext(tbl_MstAssetdetail).EndCurrentEdit()
        RaiseEvent FormBeforeSave(id)
        ' The caller has already checked through uiMstEmployeeExit_FormError that Rows(0) exists.
        Dim employee_id As String = CStr(tbl_MstEmployeeexit_Temp.Rows(0)("employee_id"))
        ' GetChanges returns Nothing for a table with no added, modified or deleted rows, which is
        ' the test used just below.
        Dim header As DataTable = tbl_MstEmployeeexit_Temp.GetChanges()
        Dim assets As DataTable = tbl_MstAssetdetail.GetChanges()
        If header Is Nothing And assets Is Nothing Then
            MessageBox.Show("No data changes", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            RaiseEvent FormAfterSave(id, FormSaveResult.Nochanges)
            Return True
        End If
        ' The tables are renamed so that the header can be found by name in the dataset after the
        ' service call.
        If header IsNot Nothing Then header.TableName = "tbl_MstEmployeeexit_Temp" : ds.Tables.Add(header)
        If assets IsNot Nothing Then assets.TableName = "tbl_MstAssetdetail_Temp" : ds.Tables.Add(assets)
        Try
            If wsDataset.uiMstEmployeeExit_Save(ds, employee_id, UserName) Then
                ' When the dataset still holds a header row after the call, its employeeexit_id is
                ' taken as the record's id and written into the buffer. The bound id box then
                ' shows it.
                If ds.Tables.Contains("tbl_MstEmployeeexit_Temp") AndAlso ds.Tables("tbl_MstEmployeeexit_Temp").Rows.Count > 0 Then
                    id = ds.Tables("tbl_MstEmployeeexit_Temp").Rows(0)("employeeexit_id")
                    tbl_MstEmployeeexit_Temp.Rows(0)("employeeexit_id") = id
                End If
                ' Accepting changes and reloading the assets make the saved state the new baseline
                ' for both tables and both size snapshots.
                tbl_MstEmployeeexit_Temp.AcceptChanges()
                uiMstEmployeeExit_OpenRowDetil(employee_id)
                tbl_MstEmployeeexit_Temp_Size = clsUtil.GetDataTableSize(tbl_MstEmployeeexit_Temp)
                MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                RaiseEvent FormAfterSave(id, FormSaveResult.SaveSuccess)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName & ": uiMstEmployeeExit_Save()", MessageBoxButtons.OK, MessageBoxIcon.Error)
            RaiseEvent FormAfterSave(id, FormSaveResult.SaveError)
            ' Returning False here makes ConfirmSaveBeforeMove block the tab change or row move.
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' True when the caller may go on: nothing changed, the changes were saved, or the user chose
    ''' No; False on Cancel or a failed save.
    ''' </summary>
    Private Function uiMstEmployeeExit_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean
        Me.BindingContext(tbl_MstEmployeeexit_Temp).EndCurrentEdit()
        Me.BindingContext(tbl_MstAssetdetail).EndCurrentEdit()
        ' If both tables are the same size as their snapshots and neither has Modified rows,
        ' nothing changed. The size comparison covers rows added or removed since the last load or
        ' save.
        If clsUtil.GetDataTableSize(tbl_MstEmployeeexit_Temp) = tbl_MstEmployeeexit_Temp_Size And tbl_MstEmployeeexit_Temp.GetChanges(DataRowState.Modified) Is Nothing And clsUtil.GetDataTableSize(tbl_MstAssetdetail) = tbl_MstAssetdetail_Size And tbl_MstAssetdetail.GetChanges(DataRowState.Modified) Is Nothing Then Return True
        ' Even when a size differs, a move is allowed once neither table reports any pending row
        ' change.
        If tbl_MstEmployeeexit_Temp.GetChanges() Is Nothing And tbl_MstAssetdetail.GetChanges() Is Nothing Then Return True
        Select Case MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            Case Windows.Forms.DialogResult.Yes
                ' Yes leads to a save only when the form passes validation. The move then goes
                ' ahead only if the save succeeds.
                Return Not uiMstEmployeeExit_FormError() AndAlso uiMstEmployeeExit_Save()
            Case Windows.Forms.DialogResult.No
                Return True
        End Select
        ' Cancel, or closing the prompt, gives False, so the caller stays put.
        Return False
    End Function

    Private Function uiMstEmployeeExit_Delete() As Boolean
        Dim obj As Object = obj_Employeeexit_id.Text
        RaiseEvent FormBeforeDelete(obj)
        ' A blank id means the record was never saved. The confirmation and the service call are
        ' skipped, but both delete events still fire.
        If Trim(obj_Employeeexit_id.Text) <> "" Then
            If MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Try
                    wsDataset.uiMstEmployeeExit_DeleteRow(obj_Employeeexit_id.Text, obj_Employee_id.Text)
                    ' The deleted record is found in the list by its trimmed id and removed.
                    ' AcceptChanges then keeps that removal from showing as a pending change.
                    Dim listRow As DataRow = (From r As DataRow In tbl_MstEmployeeexit.Rows Where CStr(r("employeeexit_id")) = Trim(obj_Employeeexit_id.Text)).FirstOrDefault
                    If listRow IsNot Nothing Then tbl_MstEmployeeexit.Rows.Remove(listRow)
                    tbl_MstEmployeeexit.AcceptChanges()
                    ' After the removal the grid's current row moves to a remaining row, which is
                    ' opened. If the list is now empty, a blank record is started.
                    If DgvMstEmployeeexit.CurrentRow IsNot Nothing Then
                        uiMstEmployeeExit_OpenRow(DgvMstEmployeeexit.CurrentRow.Index)
                    Else
                        uiMstEmployeeExit_NewData()
                    End If
                Catch ex As Exception
                    MessageBox.Show(ex.Message, mUiName & ": uiMstEmployeeExit_Delete()", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        End If
        RaiseEvent FormAfterDelete(obj)
        Return True
    End Function

    ''' <summary>First/Prev/Next/Last: asks to save changes on the data tab, then opens the list row.</summary>
    Private Function uiMstEmployeeExit_Move(ByVal rowIndex As Integer) As Boolean
        ' Out-of-range indices such as -1 or Rows.Count are ignored, which covers Prev on the
        ' first row and Next on the last.
        If rowIndex < 0 Or rowIndex >= DgvMstEmployeeexit.Rows.Count Then Exit Function
        ' The save prompt appears only on the data tab and only while DATA_ISLOCKED is not set. A
        ' refusal leaves the selection unchanged.
        If ftabMain.SelectedIndex = 1 AndAlso Not DATA_ISLOCKED AndAlso Not uiMstEmployeeExit_ConfirmSaveBeforeMove("Data has been changed. " & vbCrLf & "Save data changes before move ?") Then Exit Function
        ' Column 1 is Employee ID in the list grid's column order. Setting the current cell there
        ' also makes that row the current row.
        DgvMstEmployeeexit.CurrentCell = DgvMstEmployeeexit.Item(1, rowIndex)
        ' On the list tab only the selection moves. On the data tab the newly selected row is
        ' loaded into the edit buffer.
        If ftabMain.SelectedIndex = 1 Then uiMstEmployeeExit_OpenRow(rowIndex)
        Return True
    End Function
#End Region

#Region "Search and paging"
    Private Sub chkID_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkID.CheckedChanged
        ' Name or NIK search uses both the field combo and the text box, so both are switched on
        ' or greyed out together.
        chkCheckedWithTextbox(chkID, cmbFilter, txtFilter)
    End Sub

    Private Sub chkSearchOffice_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSearchOffice.CheckedChanged
        chkChecked(chkSearchOffice, cboSearchOffice)
    End Sub
    Private Sub chkSearchDivision_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSearchDivision.CheckedChanged
        chkChecked(chkSearchDivision, cboSearchDivision)
    End Sub
    Private Sub chkSearchDepartment_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSearchDepartment.CheckedChanged
        chkChecked(chkSearchDepartment, cboSearchDepartment)
    End Sub
    Private Sub chkSearchUnit_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSearchUnit.CheckedChanged
        chkChecked(chkSearchUnit, cboSearchUnit)
    End Sub
    Private Sub chkStartDate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkStartDate.CheckedChanged
        obj_Start_Date.Enabled = chkStartDate.Checked
    End Sub
    Private Sub chkEndDate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkEndDate.CheckedChanged
        obj_end_date.Enabled = chkEndDate.Checked
    End Sub

    Private Sub chkCheckedWithTextbox(ByVal chk As CheckBox, ByVal cmb As ComboBox, ByVal txt As TextBox)
        txt.Enabled = chk.Checked
        txt.BackColor = IIf(chk.Checked, Color.White, Color.Gainsboro)
        cmb.Enabled = chk.Checked
        cmb.BackColor = IIf(chk.Checked, Color.White, Color.Gainsboro)
    End Sub

    Private Sub chkChecked(ByVal chk As CheckBox, ByVal cmb As ComboBox)
        cmb.Enabled = chk.Checked
        cmb.BackColor = IIf(chk.Checked, Color.White, Color.Gainsboro)
    End Sub

    Private Sub chkCheckedCombo(ByVal chk As CheckBox, ByVal cmb As ComboBox)
        ' The checkbox follows the combo's enabled state. Setting Checked raises the checkbox's
        ' own handler, which repeats the enable and colour step.
        cmb.BackColor = IIf(cmb.Enabled, Color.White, Color.Gainsboro)
        chk.Checked = cmb.Enabled
    End Sub

    Private Sub cboSearchOffice_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSearchOffice.DropDown
        ' Opening a parent combo enables and ticks the next level down. Division, department and
        ' unit are filled in turn from the value chosen above them.
        cboSearchDivision.Enabled = True
        chkCheckedCombo(chkSearchDivision, cboSearchDivision)
        DataFillFromCache(tbl_MstEmployee_office_search, "gc_MstOffice_SelectComboDefault", "", "")
        ComboLink(cboSearchOffice, "office_id", "office_name", tbl_MstEmployee_office_search, True)
        ' The child selection is reset whenever the parent list is reopened, so it cannot keep a
        ' value from another office.
        cboSearchDivision.SelectedValue = 0
    End Sub
    Private Sub cboSearchDivision_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSearchDivision.DropDown
        cboSearchDepartment.Enabled = True
        chkCheckedCombo(chkSearchDepartment, cboSearchDepartment)
        DataFillFromCache(tbl_MstEmployee_division_search, "gc_MstDivision_SelectComboDefault", _
                         String.Format("office_id='{0}' order by division_name asc", cboSearchOffice.SelectedValue), "")
        ComboLink(cboSearchDivision, "division_id", "division_name", tbl_MstEmployee_division_search, True)
        cboSearchDepartment.SelectedValue = 0
    End Sub
    Private Sub cboSearchDepartment_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSearchDepartment.DropDown
        cboSearchUnit.Enabled = True
        chkCheckedCombo(chkSearchUnit, cboSearchUnit)
        DataFillFromCache(tbl_MstEmployee_department_search, "gc_MstDepartment_SelectComboDefault", _
                         String.Format("division_id='{0}' order by department_name asc", cboSearchDivision.SelectedValue), "")
        ComboLink(cboSearchDepartment, "Department_id", "Department_name", tbl_MstEmployee_department_search, True)
        cboSearchUnit.SelectedValue = 0
    End Sub
    Private Sub cboSearchUnit_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSearchUnit.DropDown
        DataFillFromCache(tbl_MstEmployee_unit_search, "gc_MstUnit_SelectComboDefault", _
                        String.Format("department_id='{0}' order by unit_name asc", cboSearchDepartment.SelectedValue), "")
        ComboLink(cboSearchUnit, "unit_id", "unit_name", tbl_MstEmployee_unit_search, True)
    End Sub

    Private Function FormatToolbarList() As Boolean
        bnList.Visible = True
        bnpage.Enabled = True
        bntotalPages.Enabled = True
        bnRefresh.Enabled = True
        ' Page 0 is shown as 1, so the arrow checks below start from page one.
        If bnList.Items("bnpage").Text = 0 Then bnList.Items("bnpage").Text = 1
        ' Next and Last are enabled whenever the current page differs from the total. For example,
        ' page 3 of 3 disables them and page 1 of 3 enables them.
        bnMoveLastItem.Enabled = CInt(bntotalPages.Text) <> CInt(bnpage.Text)
        bnMoveNextItem.Enabled = bnMoveLastItem.Enabled
        ' Previous and First are enabled only past page one.
        bnMovePreviousItem.Enabled = CInt(bnpage.Text) > 1
        bnMoveFirstItem.Enabled = bnMovePreviousItem.Enabled
        Return True
    End Function

    Private Sub bnMoveNextItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveNextItem.Click
        ' The upper bound is checked again here, so with 0 total pages Next does nothing.
        If CInt(bnpage.Text) < CInt(bntotalPages.Text) Then
            bnpage.Text = CInt(bnpage.Text) + 1
            uiMstEmployeeExit_Retrieve()
        End If
    End Sub
    Private Sub bnMovePreviousItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMovePreviousItem.Click
        If CInt(bnpage.Text) > 1 Then
            bnpage.Text = CInt(bnpage.Text) - 1
            uiMstEmployeeExit_Retrieve()
        End If
    End Sub
    Private Sub bnMoveLastItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveLastItem.Click
        ' A total of 0 pages sets the page to 0, and uiMstEmployeeExit_Retrieve turns that back
        ' into 1.
        bnpage.Text = CInt(bntotalPages.Text)
        uiMstEmployeeExit_Retrieve()
    End Sub
    Private Sub bnMoveFirstItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveFirstItem.Click
        bnpage.Text = 1
        uiMstEmployeeExit_Retrieve()
    End Sub
    Private Sub bnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnRefresh.Click
        uiMstEmployeeExit_Retrieve()
    End Sub

    Private Function uiMstEmployeeExit_RowDetilAdd() As Boolean
        ' Rows can be added only while the asset detail tab is showing. Any other tab ignores the
        ' button.
        Select Case ftabDataDetil.SelectedTab.Name
            Case "ftabDataDetil_Detil"
                ' AddNew creates the row through the binding, and EndCurrentEdit commits it. The
                ' table then holds it as Added, so the size check and GetChanges both see it.
                Me.BindingContext(tbl_MstAssetdetail).AddNew()
                Me.BindingContext(tbl_MstAssetdetail).EndCurrentEdit()
        End Select
        Return True
    End Function

    Private Function uiMstEmployeeExit_RowDetilDelete() As Boolean
        ' Only a real, existing asset row is removed. Removing it through the bound grid deletes
        ' the table row, so the deletion is sent with the next save.
        If ftabDataDetil.SelectedTab.Name = "ftabDataDetil_Detil" AndAlso DgvMstAssetdetail.CurrentRow IsNot Nothing AndAlso Not DgvMstAssetdetail.CurrentRow.IsNewRow Then
            DgvMstAssetdetail.Rows.Remove(DgvMstAssetdetail.CurrentRow)
        End If
        Return True
    End Function
#End Region
End Class
