Imports CALBETIA.clsUtil
''' <summary>
''' The helpers, event handlers and delegates of the premi screen, on the uiMstPremi_* web methods
''' of the wsDalvoRio service.
''' </summary>
Partial Public Class uiMstEmployeepremi
    Inherits uiBase

    ''' <summary>
    ''' Signatures of the form events raised below; the key is passed by reference, so a handler
    ''' receives the same variable the raiser holds.
    ''' </summary>
    Public Delegate Sub FormAfterDeleteEventHandler(ByRef id As Object)
    Public Delegate Sub FormAfterOpenRowEventHandler(ByRef id As Object)
    Public Delegate Sub FormAfterSaveEventHandler(ByRef id As Object, ByVal result As uiBase.FormSaveResult)
    Public Delegate Sub FormBeforeDeleteEventHandler(ByRef id As Object)
    Public Delegate Sub FormBeforeNewEventHandler()
    Public Delegate Sub FormBeforeOpenRowEventHandler(ByRef id As Object)
    Public Delegate Sub FormBeforeSaveEventHandler(ByRef id As Object)

#Region "Layout"
    ''' <summary>
    ''' The employee list grid. uiMstPremi_OpenRow and the FormBeforeOpenRow handler read cells by
    ''' these column names (employee_id, company_id … position_id), so renaming a column breaks
    ''' them.
    ''' </summary>
    Private Function FormatDgvMstEmployee(ByRef objDgv As DataGridView) As Boolean
        objDgv.Columns.Clear()
        objDgv.Columns.AddRange( _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_id", "ID", "employee_id", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_name", "Name", "employee_name", 150), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_personalid", "NIK", "employee_personalid", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_entrydate", "Entry Date", "employee_entrydate", 125), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "company_id", "Company", "company_id", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "office_id", "Office", "office_id", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "division_id", "Division", "division_id", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "department_id", "Department", "department_id", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "unit_id", "Unit", "unit_id", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "grade_id", "Grade", "grade_id", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "position_id", "Position", "position_id", 100))
        ' The list is read-only with full-row selection, so one selected row is one employee;
        ' uiMstPremi_Print works from SelectedRows.
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        ' With AutoGenerateColumns off, binding tbl_MstEmployee (which also carries the paging
        ' column "rows") shows only these columns.
        objDgv.AutoGenerateColumns = False
        objDgv.ReadOnly = True
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
    End Function

    ''' <summary>
    ''' The premium-line grid. Load later inserts tahun and bulan combo columns at positions 0 and
    ''' 1, in front of these.
    ''' </summary>
    Private Function FormatDgvMstItemPajak(ByRef objDgv As DataGridView) As Boolean
        objDgv.Columns.Clear()
        objDgv.Columns.AddRange( _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "item", "Item", "item", 150), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "amount", "Amount", "amount", 120), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "itempajak_createby", "Create by", "itempajak_createby", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "itempajak_createdate", "Create date", "itempajak_createdate", 120))
        ' Amounts show thousands separators and two decimals, e.g. 1234.5 as 1,234.50 under a
        ' culture using comma and dot.
        objDgv.Columns("amount").DefaultCellStyle.Format = "#,##0.00"
        ' The audit columns are shown but cannot be edited in the grid.
        objDgv.Columns("itempajak_createby").ReadOnly = True
        objDgv.Columns("itempajak_createdate").ReadOnly = True
        ' There is no add-row placeholder, so lines come only from Add Row
        ' (uiMstPremi_RowDetilAdd).
        objDgv.AllowUserToAddRows = False
        objDgv.AutoGenerateColumns = False
    End Function

    ''' <summary>
    ''' Called once from Load, before the bindings start and before the tahun and bulan columns are
    ''' inserted.
    ''' </summary>
    Private Function InitLayoutUI() As Boolean
        tbtnNew.Text = "New Data"
        tbtnSave.Text = "Save"
        tbtnPrint.Text = "Print"
        tbtnLoad.Text = "Load Data"
        tbtnQuery.Text = "Query"
        tbtnRowAdd.Text = "Add Row"
        tbtnRowDel.Text = "Del Row"
        ftabMain.Anchor = AnchorStyles.Bottom Or AnchorStyles.Top Or AnchorStyles.Right Or AnchorStyles.Left
        ftabDataDetil.Anchor = AnchorStyles.Bottom Or AnchorStyles.Top Or AnchorStyles.Right Or AnchorStyles.Left
        DgvMstItemPajak.Dock = DockStyle.Fill
        ' Tab 1 is the data tab; ftabMain_SelectedIndexChanged swaps the two tab colours on each
        ' switch.
        ftabMain.TabPages(1).BackColor = Color.Gainsboro
        PnlDfSearch.Dock = DockStyle.Top
        PnlDfSearch.Visible = False
        PnlDfMain.Dock = DockStyle.Fill
        DgvMstEmployee.Dock = DockStyle.Fill
        FormatDgvMstEmployee(DgvMstEmployee)
        FormatDgvMstItemPajak(DgvMstItemPajak)
        ' As on the absen screen: rows are added from the toolbar; Delete and Del Row are hidden.
        tbtnRowAdd.Visible = True
        ' With Del Row and Delete hidden, uiMstPremi_Delete and uiMstPremi_RowDetilDelete have no
        ' button here.
        tbtnRowDel.Visible = False
        tbtnDel.Visible = False
        tbtnPrint.Visible = True
    End Function

    ''' <summary>
    ''' Clears every binding on the header panel and record tab so BindingStart can bind again.
    ''' Adding a second Text binding to the same control would throw.
    ''' </summary>
    Private Function BindingStop() As Boolean
        For Each ctl As Control In PnlDataMaster.Controls
            ctl.DataBindings.Clear()
        Next
        For Each ctl As Control In ftabDataDetil_Record.Controls
            ctl.DataBindings.Clear()
        Next
        Return True
    End Function

    ''' <summary>Binds every obj_ box of the header and record tab to its employee column.</summary>
    Private Function BindingStart() As Boolean
        For Each ctl As Control In PnlDataMaster.Controls
            PremiBind(ctl)
        Next
        For Each ctl As Control In ftabDataDetil_Record.Controls
            PremiBind(ctl)
        Next
        Return True
    End Function

    Private Sub PremiBind(ByVal ctl As Control)
        ' Only controls named obj_ are bound. The rest of the name, lowercased, is the column,
        ' e.g. obj_Employee_name binds to employee_name. A name with no matching column stays
        ' unbound.
        If Not ctl.Name.StartsWith("obj_") Then Return
        Dim column As String = ctl.Name.Substring(4).ToLower
        ' The binding goes through the form's BindingContext for tbl_MstEmployee_Temp. NewData,
        ' Save and OpenRowMaster commit and refresh through that same manager.
        If tbl_MstEmployee_Temp.Columns.Contains(column) Then ctl.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, column))
    End Sub
#End Region

#Region "Data"
    ''' <summary>
    ''' Starts a blank record. It empties the header table, gives the grid a fresh line table, adds
    ''' one header row and records both table sizes as the baseline uiMstPremi_ConfirmSaveBeforeMove
    ''' compares against.
    ''' </summary>
    Private Function uiMstPremi_NewData() As Boolean
        RaiseEvent FormBeforeNew()
        tbl_MstEmployee_Temp.Clear()
        ' A new table object replaces the old one, so the grid must be rebound to it on the next
        ' line.
        tbl_MstItempajak = clsDataset.CreateTblMstItempajak()
        DgvMstItemPajak.DataSource = tbl_MstItempajak
        ' AddNew followed by EndCurrentEdit commits one empty row, giving the bound obj_ boxes a
        ' row to show and edit.
        BindingContext(tbl_MstEmployee_Temp).AddNew()
        BindingContext(tbl_MstEmployee_Temp).EndCurrentEdit()
        ' Sizes are taken after the row is added, so an untouched new record compares equal later.
        tbl_MstEmployee_Temp_Size = GetDataTableSize(tbl_MstEmployee_Temp)
        tbl_MstItempajak_Temp_Size = GetDataTableSize(tbl_MstItempajak)
        Return True
    End Function

    ''' <summary>
    ''' Builds the WHERE text from the search panel, fetches one page of employees through
    ''' DataFillPage and sets the page count. Any error is shown, and the method returns False.
    ''' </summary>
    Private Function uiMstPremi_Retrieve() As Boolean
        Dim TotalRows As Integer
        Dim criteria_ As String
        Dim Where_ As String = List_Criteria
        Dim tb_temp As New TextBox()
        Dim categoryname As String = CType(cboCategories.SelectedItem, String)
        Try
            ' The page size is set to 20 on every retrieve, replacing the value Load put in bnrow.
            bnrow.Text = 20
            Page = bnrow.Text
            If chkCategories.Checked Then
                criteria_ = ""
                ' At most one category applies: ID and NIK use RefParser, NAME uses RefParserLike.
                ' Any other selection, or none, adds nothing.
                If categoryname = "ID" Then criteria_ = RefParser("employee_id", txtSearch)
                If categoryname = "NIK" Then criteria_ = RefParser("employee_personalid", txtSearch)
                If categoryname = "NAME" Then criteria_ = RefParserLike("employee_name", txtSearch)
                If criteria_ <> "" Then Where_ = PremiAnd(Where_, criteria_)
            End If
            ' Each entry holds a checkbox, its combo and a column name. For a checked entry, the
            ' combo's SelectedValue goes through tb_temp so RefParser reads it the way it reads
            ' txtSearch.
            For Each filter As Object() In New Object()() {New Object() {chkOffice, cboOffice, "office_id"}, New Object() {chkDivision, cboDivision, "division_id"}, _
                                                           New Object() {chkDepartment, cboDepartment, "department_id"}, New Object() {chkUnit, cboUnit, "unit_id"}}
                If CType(filter(0), CheckBox).Checked Then
                    tb_temp.Text = CType(filter(1), ComboBox).SelectedValue
                    Where_ = PremiAnd(Where_, RefParser(filter(2), tb_temp))
                End If
            Next
            ' Advanced search text is added as typed, padded with spaces and wrapped in
            ' parentheses by PremiAnd.
            If chkAdvSearch.Checked AndAlso Trim(txtAdvSearch.Text) <> "" Then Where_ = PremiAnd(Where_, " " & txtAdvSearch.Text & " ")

            DataFillPage(tbl_MstEmployee, "empMstEmployee_SelectWS", Where_, bnpage.Text, Page, _CHANNEL)
            ' The total row count comes from the "rows" column of the first returned row; an empty
            ' page leaves TotalRows at 0.
            If (tbl_MstEmployee.Rows.Count > 0) Then TotalRows = tbl_MstEmployee.Rows(0).Item("rows")
            DgvMstEmployee.DataSource = tbl_MstEmployee
            ' Rounds the page count up. 45 rows at 20 per page: 45 Mod 20 = 5 > 0, so Floor(2.25)
            ' + 1 = 3. 40 rows gives 40 / 20 = 2, and 0 rows gives 0.
            bntotalPages.Text = IIf(TotalRows Mod Page > 0, Math.Floor(TotalRows / Page) + 1, TotalRows / Page)
            FormatToolbarList()
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Joins criteria with AND, each in parentheses. "" with a gives " (a) ", and adding b then
    ''' gives " (a)  AND  (b) ".
    ''' </summary>
    Private Shared Function PremiAnd(ByVal where As String, ByVal criteria As String) As String
        If where = "" Then Return " (" & criteria & ") "
        Return where & " AND  (" & criteria & ") "
    End Function

    ''' <summary>
    ''' Sends only the changed premium lines, keyed by the header's employee_id. Header edits are
    ''' committed to tbl_MstEmployee_Temp but are not part of the DataSet sent.
    ''' </summary>
    Private Function uiMstPremi_Save() As Boolean
        Dim whereCondition As Object = New Object()
        Dim KeyValue As Object
        Dim ds As New DataSet()
        Dim SaveResult As FormSaveResult
        RaiseEvent FormBeforeSave(whereCondition)
        ' Commits the pending box edit, the grid cell being typed and the line binding before
        ' GetChanges. Otherwise a half-typed value would be left out.
        BindingContext(tbl_MstEmployee_Temp).EndCurrentEdit()
        DgvMstItemPajak.EndEdit()
        BindingContext(tbl_MstItempajak).EndCurrentEdit()
        If tbl_MstItempajak.GetChanges() IsNot Nothing Then
            Try
                ' The key comes from header row 0. An empty header table makes this throw, which
                ' is reported as a save error.
                KeyValue = tbl_MstEmployee_Temp.Rows(0)("employee_id")
                whereCondition = KeyValue
                For Each row As DataRow In tbl_MstItempajak.Rows
                    ' Only newly added lines get the employee_id stamped; existing lines keep
                    ' theirs.
                    If row.RowState = DataRowState.Added Then row("employee_id") = KeyValue
                Next
                ' GetChanges holds only the added, modified and deleted rows, and the copy is sent
                ' under the table name tbl_MstItempajak_Temp.
                ds.Tables.Add(tbl_MstItempajak.GetChanges())
                ds.Tables(0).TableName = "tbl_MstItempajak_Temp"
                If wsDataset.uiMstPremi_Save(ds, KeyValue, UserName) = False Then Throw New Exception("Cannot Save Data")
                ' AcceptChanges runs only after the service returns True, so a failed save leaves
                ' the rows marked as changed for another try. The size baseline is also renewed.
                tbl_MstItempajak.AcceptChanges()
                tbl_MstItempajak_Temp_Size = GetDataTableSize(tbl_MstItempajak)
                SaveResult = FormSaveResult.SaveSuccess
                MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                SaveResult = FormSaveResult.SaveError
                MessageBox.Show("Data Cannot Be Saved" & vbCrLf & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            SaveResult = FormSaveResult.Nochanges
            MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        ' Handlers get the employee key on the save path; otherwise they get the object set before
        ' FormBeforeSave, or whatever a FormBeforeSave handler put there.
        RaiseEvent FormAfterSave(whereCondition, SaveResult)
        ' Nochanges counts as success; only SaveError returns False.
        Return SaveResult <> FormSaveResult.SaveError
    End Function

    ''' <summary>
    ''' True (refused) when the current line's month is posted, has no payroll for the employee, or
    ''' lacks its year or month; the message says which.
    ''' </summary>
    Private Function uiMstPremi_FormError() As Boolean
        Try
            ' With no current line, row is Nothing and the next line throws into the Catch, so the
            ' result is True (refused). A DBNull tahun or bulan makes CStr throw as well.
            Dim row As DataGridViewRow = DgvMstItemPajak.CurrentRow
            Dim tahun As String = CStr(row.DataBoundItem("tahun"))
            Dim bulan As String = CStr(row.DataBoundItem("bulan"))
            If tahun = "" Then
                objFormError.SetError(DgvMstItemPajak, "Tahun harus diisi  !!!")
                Throw New Exception("Tahun harus diisi  !!!")
            End If
            If bulan = "" Then
                objFormError.SetError(DgvMstItemPajak, "Bulan harus diisi")
                Throw New Exception("Bulan harus diisi")
            End If
            ' Getpayroll is checked with the header's department id and Getblth with its personal
            ' id. A service exception is also shown and refused.
            If wsDataset.Getpayroll(tahun, bulan, obj_Department_id.Text) Then Throw New Exception("Data sudah Posting")
            If Not wsDataset.Getblth(tahun, bulan, obj_Employee_personalid.Text) Then Throw New Exception("Data payroll tidak ada !!")
        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return True
        End Try
        Return False
    End Function

    ''' <summary>Prints or previews the premium lines of the employees selected in the list.</summary>
    Private Function uiMstPremi_Print(ByVal preview As Boolean) As Boolean
        ' With nothing selected, the method only sets WarningMessage and returns False, without
        ' printing.
        If DgvMstEmployee.SelectedRows.Count <= 0 Then
            WarningMessage = "Belum ada data yang dipilih"
            Return False
        End If
        Dim printDoc As New PrnMain_Premi
        ' PrnMain_Premi prepares from the selected list rows, and its FillEmployee override, at
        ' the end of this file, supplies each employee's lines.
        printDoc.Prepare(Me, DgvMstEmployee.SelectedRows)
        If preview Then printDoc.PreviewDocuments() Else printDoc.PrintDocuments()
        Return True
    End Function

    ''' <summary>Delete is hidden on this screen; it removes the current premium line after asking.</summary>
    Private Function uiMstPremi_Delete() As Boolean
        ' msg is only handed to the before and after delete events; the line is removed only after
        ' the user answers Yes.
        Dim msg As Object = New Object
        RaiseEvent FormBeforeDelete(msg)
        If DgvMstItemPajak.CurrentRow IsNot Nothing AndAlso _
           MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            ' Removing a bound grid row deletes its row in tbl_MstItempajak (an unsaved added row
            ' disappears entirely). A deletion reaches the service only at the next save.
            uiMstPremi_RowDetilDelete()
        End If
        RaiseEvent FormAfterDelete(msg)
        Return True
    End Function

    Private Function uiMstPremi_OpenRow(ByVal rowIndex As Integer) As Boolean
        ' The FormBeforeOpenRow handler reads DgvMstEmployee.CurrentRow, not rowIndex, so callers
        ' make rowIndex current first, as uiMstPremi_MoveTo does.
        Dim employee_id As String = CStr(DgvMstEmployee.Rows(rowIndex).Cells("employee_id").Value)
        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeOpenRow(employee_id)
        Try
            ' The header is loaded first and blocks until its thread finishes; the lines follow.
            ' An error in either is shown, not rethrown, so the method always returns True.
            uiMstPremi_OpenRowMaster(employee_id)
            uiMstPremi_OpenRowDetil(employee_id)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Master Premi: uiMstPremi_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        RaiseEvent FormAfterOpenRow(employee_id)
        ' Reached after an error too, because the Catch does not rethrow.
        Me.Cursor = Cursors.Arrow
        Return True
    End Function

    ''' <summary>
    ''' Fetches the header on a worker thread while this thread pumps messages. The worker gets the
    ''' fresh mdataset and this form, and the loop sleeps 10 ms between DoEvents calls until
    ''' receiveThread sets finish.
    ''' </summary>
    Private Function uiMstPremi_OpenRowMaster(ByVal employee_id As String) As Boolean
        mdataset = New DataSet
        ' finish must be cleared before Start; a True left over from the last open would end the
        ' loop at once and read the old dataset.
        finish = False
        objThreadClass = New clsThread_OpenRowAbsen(employee_id, mdataset, ServiceUrl, Me, proxy, proxyip, proxyport, UserName, UserPassword)
        objNewThread = New System.Threading.Thread(AddressOf objThreadClass.StartThreadOpenRowMaster)
        objNewThread.Start()
        While Not finish
            ' DoEvents keeps the window painting, but it also lets other UI events, such as clicks
            ' or tab changes, run inside this call.
            Application.DoEvents()
            System.Threading.Thread.Sleep(10)
        End While
        tbl_MstEmployee_Temp.Clear()
        ' If the returned set has no tbl_MstEmployee table, Tables returns Nothing and this line
        ' throws; uiMstPremi_OpenRow shows that error.
        For Each row As DataRow In mdataset.Tables("tbl_MstEmployee").Rows
            tbl_MstEmployee_Temp.ImportRow(row)
        Next
        ' The imported rows are marked unchanged, so uiMstPremi_ConfirmSaveBeforeMove sees no
        ' modification until the user edits.
        tbl_MstEmployee_Temp.AcceptChanges()
        ' Refreshing the currency manager makes the bound obj_ boxes show the newly imported row.
        CType(BindingContext(tbl_MstEmployee_Temp), CurrencyManager).Refresh()
        tbl_MstEmployee_Temp_Size = GetDataTableSize(tbl_MstEmployee_Temp)
        Return True
    End Function

    ''' <summary>
    ''' Fetches the lines synchronously on this thread. It builds a new table from clsDataset's
    ''' schema, merges in only that schema's columns (MissingSchemaAction.Ignore), marks them
    ''' unchanged, rebinds and records the size. Errors are rethrown with the method name prefixed.
    ''' </summary>
    Private Function uiMstPremi_OpenRowDetil(ByVal employee_id As String) As Boolean
        Dim ds As New DataSet
        ' The old table is emptied before the call, so after a failure the grid shows no lines.
        tbl_MstItempajak.Clear()
        Try
            wsDataset.uiMstPremi_OpenRowDetil(ds, employee_id)
            tbl_MstItempajak = clsDataset.CreateTblMstItempajak()
            ' Merge with preserveChanges False takes the service's values; extra columns in the
            ' service table are dropped.
            tbl_MstItempajak.Merge(ds.Tables("tbl_MstItempajak"), False, MissingSchemaAction.Ignore)
            tbl_MstItempajak.AcceptChanges()
            DgvMstItemPajak.DataSource = tbl_MstItempajak
            tbl_MstItempajak_Temp_Size = GetDataTableSize(tbl_MstItempajak)
        Catch ex As Exception
            Throw New Exception("Master Premi: uiMstPremi_OpenRowDetil()" + vbCrLf + ex.Message)
        End Try
        Return True
    End Function

    Private Function uiMstPremi_RowDetilAdd() As Boolean
        ' Adds a line through the binding manager. Save or uiMstPremi_ConfirmSaveBeforeMove
        ' commits it with EndCurrentEdit, and Save fills its employee_id.
        BindingContext(tbl_MstItempajak).AddNew()
        Return True
    End Function

    Private Function uiMstPremi_RowDetilDelete() As Boolean
        ' Skips when there is no current line or the current line is the grid's new-row
        ' placeholder, which Rows.Remove cannot remove.
        If DgvMstItemPajak.CurrentRow IsNot Nothing AndAlso DgvMstItemPajak.CurrentRow.IsNewRow = False Then
            DgvMstItemPajak.Rows.Remove(DgvMstItemPajak.CurrentRow)
        End If
        Return True
    End Function

    ''' <summary>Moves the employee list to row index (-1: stays), asking to save first on the data tab.</summary>
    Private Function uiMstPremi_MoveTo(ByVal index As Integer, ByVal where As String) As Boolean
        ' An empty list has nothing to move to.
        If DgvMstEmployee.Rows.Count = 0 Then Return False
        ' The save question comes only on the data tab with the data unlocked; Cancel stops the
        ' move here.
        If ftabMain.SelectedIndex = 1 AndAlso Not DATA_ISLOCKED Then
            If Not uiMstPremi_ConfirmSaveBeforeMove("Data has been changed. " & vbCrLf & "Save data changes before move to " & where & " record ?") Then Return False
        End If
        ' An out-of-range index, e.g. Prev from row 0 (-1) or Next from the last row, returns
        ' False after any save question has already been asked.
        If index < 0 OrElse index >= DgvMstEmployee.Rows.Count Then Return False
        ' Setting CurrentCell moves the current row that the FormBeforeOpenRow handler reads.
        DgvMstEmployee.CurrentCell = DgvMstEmployee.Item(1, index)
        ' On the list tab only the selection moves; the record loads when the data tab is entered.
        If ftabMain.SelectedIndex = 1 Then uiMstPremi_OpenRow(index)
        Return True
    End Function

    Private Function CurrentIndex() As Integer
        ' No current cell counts as row 0, so Prev asks for -1 (rejected) and Next asks for 1.
        If DgvMstEmployee.CurrentCell Is Nothing Then Return 0
        Return DgvMstEmployee.CurrentCell.RowIndex
    End Function

    Private Function uiMstPremi_First() As Boolean
        Return uiMstPremi_MoveTo(0, "first")
    End Function

    Private Function uiMstPremi_Prev() As Boolean
        Return uiMstPremi_MoveTo(CurrentIndex() - 1, "previous")
    End Function

    Private Function uiMstPremi_Next() As Boolean
        Return uiMstPremi_MoveTo(CurrentIndex() + 1, "next")
    End Function

    Private Function uiMstPremi_Last() As Boolean
        Return uiMstPremi_MoveTo(DgvMstEmployee.Rows.Count - 1, "last")
    End Function

    ''' <summary>
    ''' True when the move may go on: nothing changed, Yes (saved), or No; Cancel keeps the record.
    ''' </summary>
    Private Function uiMstPremi_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean
        ' Commits pending edits first, so the sizes and GetChanges below include them.
        BindingContext(tbl_MstEmployee_Temp).EndCurrentEdit()
        DgvMstItemPajak.EndEdit()
        BindingContext(tbl_MstItempajak).EndCurrentEdit()
        ' Unchanged means both tables keep the sizes recorded at open, new or save, and have no
        ' modified rows. The non-short-circuit And evaluates all four checks.
        If GetDataTableSize(tbl_MstEmployee_Temp) = tbl_MstEmployee_Temp_Size And tbl_MstEmployee_Temp.GetChanges(DataRowState.Modified) Is Nothing And GetDataTableSize(tbl_MstItempajak) = tbl_MstItempajak_Temp_Size And tbl_MstItempajak.GetChanges(DataRowState.Modified) Is Nothing Then Return True
        ' Even when only the header changed, no question is asked unless the lines have changes,
        ' matching what Save sends.
        If tbl_MstItempajak.GetChanges() Is Nothing Then Return True
        ' Yes returns Save's result, so a failed save stops the move. No moves on, and the next
        ' open reloads both tables. Cancel, or closing the box, returns False.
        Select Case MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            Case DialogResult.Yes
                Return uiMstPremi_Save()
            Case DialogResult.No
                Return True
        End Select
        Return False
    End Function
#End Region

#Region "Form Event"
    Private Sub uiMstEmployeepremi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Removes the disabled tab, reads the launch parameters when hosted in a Browser, points
        ' the proxy at ServiceUrl, loads the page size, builds layout and bindings, adds the tahun
        ' and bulan combos and sets the toolbar. Any exception ends Load with no message.
        ftabMain.TabPages.Remove(ftabMain_Disabled)
        Try
            If Not Me.Browser Is Nothing Then
                Dim Parameters As Collection = Me.GetParameterCollection(Me.Parameter)
                Me._PROGID = Me.GetValueFromParameter(Parameters, "PROGID")
                Me._SESSIONID = Me.GetValueFromParameter(Parameters, "SESSIONID")
                Me._company = Me.GetValueFromParameter(Parameters, "company")
                Me._company_CANBE_CHANGED = Me.GetBolValueFromParameter(Parameters, "company_CANBE_CHANGED")
                Me._company_CANBE_BROWSED = Me.GetBolValueFromParameter(Parameters, "company_CANBE_BROWSED")
            End If
            Me.DgvMstEmployee.DataSource = Me.tbl_MstEmployee
            wsDataset.Url = Me.ServiceUrl
            ' Program settings and page size are loaded only when hosted as MainControl in a
            ' Browser, or when running without a Browser outside the host application named in the
            ' check.
            If ((Not (Me.Browser Is Nothing)) And (Me.Name = "MainControl")) Or ((Me.Browser Is Nothing) And Not (Application.ProductName = "TransBrowser")) Then
                MergeProgramSetting(Me._PROGID)
                Me.Page = GetSetting("page")
            End If
            bnrow.Text = Page
            Me.InitLayoutUI()
            Me.FormatToolbarList()
            ' Stop before start, so each obj_ box has a single binding.
            Me.BindingStop()
            Me.BindingStart()
            Me.DgvMstItemPajak.DataSource = tbl_MstItempajak
            ' The year and month of a line are picked from lists, as on the absen screen.
            Dim bulanCollection As New DataTable, tahunCollection As New DataTable
            bulanCollection.Columns.Add("bulan")
            bulanCollection.Columns.Add("name")
            ' Months 1 to 12 are keyed as text, with names from the id-ID culture, e.g. "1" paired
            ' with that culture's name for the first month.
            For i As Integer = 1 To 12
                bulanCollection.Rows.Add(CStr(i), New Globalization.CultureInfo("id-ID").DateTimeFormat.GetMonthName(i))
            Next
            tahunCollection.Columns.Add("tahun")
            ' Years run from 2012 to the year after the current one, so the list grows by one
            ' entry each calendar year.
            For j As Integer = 2012 To (Date.Now.Year + 1)
                tahunCollection.Rows.Add(CStr(j))
            Next
            ' Inserted at positions 0 and 1 so tahun and bulan come before the columns from
            ' FormatDgvMstItemPajak; the lists below feed them.
            DgvMstItemPajak.Columns.Insert(0, CreateDataGridViewColumn(New DataGridViewComboBoxColumn, "tahun", "Tahun", "tahun", 80))
            DgvMstItemPajak.Columns.Insert(1, CreateDataGridViewColumn(New DataGridViewComboBoxColumn, "bulan", "Bulan", "bulan", 100))
            Me.CreateDataGridViewComboBinding(Me.DgvMstItemPajak, "bulan", "bulan", "name", bulanCollection)
            Me.CreateDataGridViewComboBinding(Me.DgvMstItemPajak, "tahun", "tahun", "tahun", tahunCollection)
            ' The screen starts on the list tab, where only Load and Query are enabled.
            tbtnSave.Enabled = False
            tbtnDel.Enabled = False
            tbtnLoad.Enabled = True
            tbtnRowAdd.Enabled = False
            tbtnRowDel.Enabled = False
            tbtnQuery.Enabled = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged
        ' Tab 1 is the data tab: Save, Add Row and Del Row work there, Load and Query on the list,
        ' and Delete stays disabled on both.
        Dim onData As Boolean = (ftabMain.SelectedIndex = 1)
        tbtnSave.Enabled = onData
        tbtnDel.Enabled = False
        tbtnLoad.Enabled = Not onData
        tbtnQuery.Enabled = Not onData
        tbtnRowAdd.Enabled = onData
        tbtnRowDel.Enabled = onData
        ftabMain.TabPages(0).BackColor = IIf(onData, Color.Gainsboro, Color.WhiteSmoke)
        ftabMain.TabPages(1).BackColor = IIf(onData, Color.WhiteSmoke, Color.Gainsboro)
        ' Entering the data tab opens the current list employee, or a blank record when there is
        ' none. Leaving the tab asks nothing.
        If onData Then
            If Not Me.DgvMstEmployee.CurrentRow Is Nothing Then
                Me.uiMstPremi_OpenRow(Me.DgvMstEmployee.CurrentRow.Index)
            Else
                Me.uiMstPremi_NewData()
            End If
        End If
    End Sub

    Private Sub DgvMstEmployee_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstEmployee.CellDoubleClick
        ' Clicks on headers (index -1) are ignored. A cell double-click switches to tab 1, whose
        ' handler opens the row.
        If ((e.ColumnIndex < 0) Or (e.RowIndex < 0)) Then Return
        If (Not Me.DgvMstEmployee.CurrentRow Is Nothing) Then ftabMain.SelectedIndex = 1
    End Sub

    ''' <summary>Picks an employee (dlgSelect_Employee) into the header, then loads its premium lines.</summary>
    Public Overridable Function Load_Employee() As Boolean
        ' Opens the employee picker for the current id. A non-Nothing result is read as a
        ' Collection keyed by field names and fills the header boxes. Lines then load for whatever
        ' id the box holds, even when nothing was picked.
        Dim temp As Object = Me.Open_Employee(obj_Employee_id.Text)
        If Not (temp Is Nothing) Then
            Dim values As Collection = CType(temp, Microsoft.VisualBasic.Collection)
            Me.obj_Employee_id.Text = CType(values.Item("employee_id"), String)
            Me.obj_Employee_name.Text = CType(values.Item("employee_name"), String)
            Me.obj_Employee_personalid.Text = CType(values.Item("employee_personalid"), String)
            Me.obj_Employee_entrydate.Text = CType(values.Item("employee_entrydate"), String)
            PremiNames(values.Item("company_id"), values.Item("office_id"), values.Item("division_id"), values.Item("department_id"), _
                       values.Item("unit_id"), values.Item("grade_id"), values.Item("position_id"))
            ' Pushes the text typed into the boxes into the bound header row.
            Me.BindingContext(tbl_MstEmployee_Temp).EndCurrentEdit()
        End If
        Try
            Me.uiMstPremi_OpenRowDetil(Me.obj_Employee_id.Text)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Master Premi: Load_Employee()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return True
    End Function

    Friend Function Open_Employee(ByRef employee_id As String) As Object
        Dim dlgOpen_Employee As New dlgSelect_Employee
        dlgOpen_Employee.ShowInTaskbar = False
        dlgOpen_Employee.StartPosition = FormStartPosition.CenterParent
        dlgOpen_Employee.MinimizeBox = False
        dlgOpen_Employee.MaximizeBox = False
        dlgOpen_Employee.dlgSetDataRequirementEmployee(employee_id)
        ' Returns whatever OpenDialog yields; Load_Employee checks it for Nothing before casting.
        Return dlgOpen_Employee.OpenDialog(Me, Me, "")
    End Function

    Private Sub uiMstEmployeepremi_FormBeforeOpenRow(ByRef id As Object) Handles Me.FormBeforeOpenRow
        ' Reads the list's current row, not the id passed in, so the current row must already be
        ' the one being opened.
        Dim cells As DataGridViewCellCollection = Me.DgvMstEmployee.CurrentRow.Cells
        PremiNames(cells("company_id").Value, cells("office_id").Value, cells("division_id").Value, cells("department_id").Value, _
                   cells("unit_id").Value, cells("grade_id").Value, cells("position_id").Value)
    End Sub

    ''' <summary>Shows the ids and the names (from the cached combo lists) of the employee's organisation.</summary>
    Private Sub PremiNames(ByVal company_id As Object, ByVal office_id As Object, ByVal division_id As Object, ByVal department_id As Object, _
                           ByVal unit_id As Object, ByVal grade_id As Object, ByVal position_id As Object)
        PremiName(company_id, obj_Company_id, obj_company_name, "gc_MstCompany_SelectComboDefault", "company")
        PremiName(office_id, obj_Office_id, obj_office_name, "gc_MstOffice_SelectComboDefault", "office")
        PremiName(division_id, obj_Division_id, obj_Division_name, "gc_MstDivision_SelectComboDefault", "division")
        PremiName(department_id, obj_Department_id, obj_Department_name, "gc_MstDepartment_SelectComboDefault", "department")
        PremiName(unit_id, obj_Unit_id, obj_Unit_name, "gc_MstUnit_SelectComboDefault", "unit")
        PremiName(grade_id, obj_Grade_id, obj_Grade_name, "gc_MstGrade_SelectComboDefault", "grade")
        PremiName(position_id, obj_Position_id, obj_Position_name, "gc_MstPosition_SelectComboDefault", "position")
    End Sub

    Private Sub PremiName(ByVal id As Object, ByVal idBox As Control, ByVal nameBox As TextBox, ByVal procedure As String, ByVal prefix As String)
        ' DBNull becomes "" and the value is trimmed; "0" counts as no id. For example " 12 "
        ' becomes "12", while "0" leaves both boxes empty and skips the lookup.
        Dim value As String = Trim(If(IsDBNull(id), "", CStr(id)))
        idBox.Text = IIf(value = "0", "", value)
        nameBox.Text = ""
        If idBox.Text = "" Then Return
        Dim dt As New DataTable
        ' Quotes are doubled, so O'Neil is filtered as 'O''Neil'. The first cached match's
        ' prefix_name is shown; no match leaves the name box empty.
        Me.DataFillFromCache(dt, procedure, prefix & "_id = '" & Replace(value, "'", "''") & "'", "")
        If dt.Rows.Count > 0 Then nameBox.Text = CStr(dt.Rows(0).Item(prefix & "_name"))
    End Sub

    Private Sub uiMstEmployeepremi_FormAfterSave(ByRef id As Object, ByVal result As FormSaveResult) Handles Me.FormAfterSave
    End Sub

    ''' <summary>
    ''' clsThread_OpenRowAbsen calls this from its worker thread. mdataset is assigned before
    ''' finish, and finish = True ends the wait loop in uiMstPremi_OpenRowMaster, which then reads
    ''' mdataset.
    ''' </summary>
    Public Sub receiveThread(ByVal mds As System.Data.DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        mdataset = mds
        finish = mfinish
        worker = mworker
    End Sub
#End Region

#Region "Search panel"
    Private Shared Sub PremiEnable(ByVal chk As CheckBox, ByVal ctl As Control)
        ' Enabled follows the checkbox: white when on, gainsboro when off.
        ctl.Enabled = chk.Checked
        ctl.BackColor = IIf(chk.Checked, Color.White, Color.Gainsboro)
    End Sub

    Private Sub chkCategories_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCategories.CheckedChanged
        PremiEnable(chkCategories, cboCategories)
    End Sub

    Private Sub chkOffice_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOffice.CheckedChanged
        PremiEnable(chkOffice, cboOffice)
    End Sub

    Private Sub chkDivision_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDivision.CheckedChanged
        PremiEnable(chkDivision, cboDivision)
    End Sub

    Private Sub chkDepartment_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDepartment.CheckedChanged
        PremiEnable(chkDepartment, cboDepartment)
    End Sub

    Private Sub chkUnit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUnit.CheckedChanged
        PremiEnable(chkUnit, cboUnit)
    End Sub

    Private Sub chkAdvSearch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAdvSearch.CheckedChanged
        PremiEnable(chkAdvSearch, txtAdvSearch)
    End Sub

    Private Sub cboCategories_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCategories.SelectedValueChanged
        ' Choosing any category enables the search box.
        Me.txtSearch.Enabled = True
        Me.txtSearch.BackColor = Color.White
    End Sub

    ''' <summary>Fills a search combo from the cache, limited to the parent picked when its box is checked.</summary>
    Private Sub PremiComboFill(ByVal cbo As ComboBox, ByVal table As DataTable, ByVal name As String, ByVal parentChk As CheckBox, ByVal parentCbo As ComboBox, ByVal parent As String)
        Dim criteria As String = " isdisabled=0"
        ' By default only entries with isdisabled=0 are listed. With the parent box checked, only
        ' children of the parent's selected value are listed, e.g. divisions where office_id='X'.
        If parentChk IsNot Nothing AndAlso parentChk.Checked Then criteria = String.Format("{0}_id='{1}' and isdisabled=0", parent, Replace(CStr(parentCbo.SelectedValue), "'", "''"))
        ' Cleared first, so opening the drop-down again does not add the rows twice.
        table.Clear()
        Me.DataFillFromCache(table, "gc_Mst" & name & "_SelectComboDefault", criteria, "")
        Me.ComboLink(cbo, name & "_id", name & "_name", table, True)
    End Sub

    Private Sub cboOffice_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboOffice.DropDown
        ' Office is the top level and has no parent filter.
        PremiComboFill(cboOffice, tbl_MstEmployee_office_search, "office", Nothing, Nothing, "")
    End Sub

    Private Sub cboDivision_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDivision.DropDown
        PremiComboFill(cboDivision, tbl_MstEmployee_division_search, "division", chkOffice, cboOffice, "office")
    End Sub

    Private Sub cboDepartment_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDepartment.DropDown
        PremiComboFill(cboDepartment, tbl_MstEmployee_department_search, "department", chkDivision, cboDivision, "division")
    End Sub

    Private Sub cboUnit_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboUnit.DropDown
        PremiComboFill(cboUnit, tbl_MstEmployee_unit_search, "unit", chkDepartment, cboDepartment, "department")
    End Sub

    Private Sub cboOffice_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboOffice.SelectedValueChanged
        ' Picking a parent ticks the next level's box, which enables its combo and makes both its
        ' list and the retrieve filter by that parent: office, then division, department and unit.
        Me.chkDivision.Checked = True
    End Sub

    Private Sub cboDivision_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDivision.SelectedValueChanged
        Me.chkDepartment.Checked = True
    End Sub

    Private Sub cboDepartment_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDepartment.SelectedValueChanged
        Me.chkUnit.Checked = True
    End Sub

    Private Sub lnkBuilder_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkBuilder.LinkClicked
        Dim dlgBuilder As New dlgQueryBuilder
        Dim result As String = ""
        ' The builder opens only when the list has rows and works on a schema-only Clone. With an
        ' empty list, result stays "" and the advanced text is cleared.
        If (Not Me.tbl_MstEmployee.Rows.Count = 0) Then
            dlgBuilder.ShowInTaskbar = False
            dlgBuilder.StartPosition = FormStartPosition.CenterParent
            dlgBuilder.Init(Me.txtAdvSearch.Text, Me.tbl_MstEmployee.Clone)
            result = dlgBuilder.OpenDialog(Me)
        End If
        Me.txtAdvSearch.Text = result
    End Sub
#End Region

#Region "Paging"
    Private Function FormatToolbarList() As Boolean
        bnList.Visible = True
        bnpage.Enabled = True
        bntotalPages.Enabled = True
        bnRefresh.Enabled = True
        ' Val of empty or non-numeric text is 0, so the page falls back to 1.
        If Val(bnpage.Text) = 0 Then bnpage.Text = 1
        ' Next and Last are disabled once total pages ≤ current page, e.g. page 3 of 3; First and
        ' Prev are disabled on page 1.
        Dim lastPage As Boolean = (Val(bntotalPages.Text) <= Val(bnpage.Text))
        bnMoveLastItem.Enabled = Not lastPage
        bnMoveNextItem.Enabled = Not lastPage
        bnMovePreviousItem.Enabled = CInt(bnpage.Text) > 1
        bnMoveFirstItem.Enabled = CInt(bnpage.Text) > 1
        Return True
    End Function

    Private Sub bnMoveNextItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveNextItem.Click
        ' Each move rewrites bnpage and re-runs the retrieve with the current search settings.
        If (CInt(bnpage.Text) >= CInt(bntotalPages.Text)) Then Return
        bnpage.Text = CStr(CInt(bnpage.Text) + 1)
        uiMstPremi_Retrieve()
    End Sub

    Private Sub bnMovePreviousItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMovePreviousItem.Click
        If (CInt(bnpage.Text) <= 1) Then Return
        bnpage.Text = CStr(CInt(bnpage.Text) - 1)
        uiMstPremi_Retrieve()
    End Sub

    Private Sub bnMoveLastItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveLastItem.Click
        ' Jumps to the page count shown; with a total of 0 the page becomes 0 until
        ' FormatToolbarList resets it to 1.
        bnpage.Text = CStr(CInt(bntotalPages.Text))
        uiMstPremi_Retrieve()
    End Sub

    Private Sub bnMoveFirstItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveFirstItem.Click
        bnpage.Text = 1
        uiMstPremi_Retrieve()
    End Sub

    Private Sub bnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnRefresh.Click
        uiMstPremi_Retrieve()
    End Sub

    ''' <summary>
    ''' Handling DataError stops the grid's default error dialog, e.g. for a tahun or bulan value
    ''' missing from its combo list.
    ''' </summary>
    Private Sub DgvMstItemPajak_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DgvMstItemPajak.DataError
    End Sub
#End Region
End Class

''' <summary>The print of 002's absen screen, on the premium lines of the premi screen.</summary>
Public Class PrnMain_Premi
    Inherits PrnMain_Training

    ''' <summary>
    ''' Fills ds with the employee's premium lines through uiMstPremi_OpenRowDetil and returns its
    ''' tbl_MstItempajak table, or Nothing when the set has none.
    ''' </summary>
    Protected Overrides Function FillEmployee(ByVal ws As wsHRMS.wsDalvoRio, ByVal ds As DataSet, ByVal employee_id As String) As DataTable
        ws.uiMstPremi_OpenRowDetil(ds, employee_id)
        Return ds.Tables("tbl_MstItempajak")
    End Function
End Class
