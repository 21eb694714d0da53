' uiMstEmployee's form events' delegates, Load and the list/tab handlers, and the save, delete,
' print and navigation methods.
Imports System.Data.OleDb
Partial Public Class uiMstEmployee
    Inherits uiBase

    ''' <summary>
    ''' Each delegate with an id parameter takes it ByRef, so a handler can replace the key object
    ''' held by the method that raises the event. The save and delete methods below raise these
    ''' events with a KeyValue local.
    ''' </summary>
    Public Delegate Sub FormBeforeOpenRowEventHandler(ByRef id As Object)
    Public Delegate Sub FormAfterOpenRowEventHandler(ByRef id As Object)
    Public Delegate Sub FormBeforeSaveEventHandler(ByRef id As Object)
    Public Delegate Sub FormAfterSaveEventHandler(ByRef id As Object, ByVal result As uiBase.FormSaveResult)
    Public Delegate Sub FormBeforeNewEventHandler()
    Public Delegate Sub FormBeforeDeleteEventHandler(ByRef id As Object)
    Public Delegate Sub FormAfterDeleteEventHandler(ByRef id As Object)
    Public Delegate Sub FormAfterNewEventHandler()

    ''' <summary>
    ''' The disabled tab page is removed before anything else, so at run time ftabMain keeps only
    ''' the list tab (index 0) and the data tab (index 1) that the handlers below switch on.
    ''' </summary>
    Private Sub uiMstEmployee_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ftabMain.TabPages.Remove(ftabMain_Disabled)

        Dim iCollection As New Collection

        ' The program id, session id, company and the company change and browse flags come from
        ' the host's parameter string only when a Browser is present. Otherwise the values set in
        ' the constructor stay.
        If Not (Browser Is Nothing) Then
            iCollection = GetParameterCollection(Parameter)
            _PROGID = GetValueFromParameter(iCollection, "PROGID")
            _SESSIONID = GetValueFromParameter(iCollection, "SESSIONID")
            _company = GetValueFromParameter(iCollection, "company")
            _company_CANBE_CHANGED = GetBolValueFromParameter(iCollection, "company_CANBE_CHANGED")
            _company_CANBE_BROWSED = GetBolValueFromParameter(iCollection, "company_CANBE_BROWSED")
        End If

        ' The lookups are loaded only when the form runs as the Browser's MainControl, or runs
        ' without a Browser under a product other than TransBrowser. The same test guards the page
        ' setting and the grid combo bindings further down.
        If (Not (Browser Is Nothing) And Me.Name = "MainControl") Or (Browser Is Nothing And Application.ProductName <> "TransBrowser") Then
            MergeProgramSetting(_PROGID)
            ' Each header combo is filled from its cached source and then linked on an id column
            ' and a name column.
            DataFillFromCache(tbl_MstEmployee_company, "gc_Mstcompany_SelectComboDefault", "", "")
            ComboLink(obj_Company_id, "company_id", "company_name", tbl_MstEmployee_company, True)
            DataFillFromCache(tbl_MstEmployee_office, "gc_MstOffice_SelectComboDefault", "", "")
            ComboLink(obj_Office_id, "office_id", "office_name", tbl_MstEmployee_office, True)
            DataFillFromCache(tbl_MstEmployee_division, "gc_Mstdivision_SelectComboDefault", "", "")
            ComboLink(obj_Division_id, "division_id", "division_name", tbl_MstEmployee_division, True)
            DataFillFromCache(tbl_MstEmployee_department, "gc_Mstdepartment_SelectComboDefault", "", "")
            ComboLink(obj_Department_id, "department_id", "department_name", tbl_MstEmployee_department, True)
            DataFillFromCache(tbl_MstEmployee_unit, "gc_Mstunit_SelectComboDefault", "", "")
            ComboLink(obj_Unit_id, "unit_id", "unit_name", tbl_MstEmployee_unit, True)
            DataFillFromCache(tbl_MstEmployee_grade, "gc_Mstgrade_SelectComboDefault", "", "")
            ComboLink(obj_Grade_id, "grade_id", "grade_name", tbl_MstEmployee_grade, True)
            DataFillFromCache(tbl_MstEmployee_position, "gc_Mstposition_SelectComboDefault", "", "")
            ComboLink(obj_Position_id, "position_id", "position_name", tbl_MstEmployee_position, True)
            DataFillFromCache(tbl_MstEmployee_employeetype, "gc_Mstemployeetype_SelectComboDefault", "", "")
            ComboLink(obj_employeetype_id, "employeetype_id", "employeetype_name", tbl_MstEmployee_employeetype, True)
            DataFillFromCache(tbl_MstEmployee_ptkp, "gc_Mstptkp_SelectComboDefault", "", "")
            ComboLink(obj_Ptkp_id, "ptkp_id", "ptkp_name", tbl_MstEmployee_ptkp, True)
            DataFillFromCache(tbl_MstEmployee_employeetypedetail, "gc_Mstemployeetypedetail_SelectComboDefault", "", "")
            ComboLink(obj_employeetypedetail_id, "employeetypedetail_id", "employeetypedetail_name", tbl_MstEmployee_employeetypedetail, True)

            ' These four tables share one source and differ only in the general_type filter. They
            ' feed the combo columns of the education, family and relation grids bound below.
            DataFillFromCache(tbl_MstEmployee_education, "gcMstGeneral_Select", "general_type = 'Education_level'", "")
            DataFillFromCache(tbl_MstEmployee_family, "gcMstGeneral_Select", "general_type = 'Family'", "")
            DataFillFromCache(tbl_MstEmployee_gender, "gcMstGeneral_Select", "general_type = 'Gender'", "")
            DataFillFromCache(tbl_MstEmployee_relation, "gcMstGeneral_Select", "general_type = 'Relation'", "")

            ' These are separate tables for the mutation and contract grid combos. Division,
            ' department and unit use the gc_AdmMst sources here, while the header combos above
            ' use the gc_Mst sources.
            DataFillFromCache(tbl_employeetype, "gc_Mstemployeetype_SelectComboDefault", "", "")
            DataFillFromCache(tbl_employeetypedetail, "gc_Mstemployeetypedetail_SelectComboDefault", "", "")
            DataFillFromCache(tbl_office, "gc_MstOffice_SelectComboDefault", "", "")
            DataFillFromCache(tbl_division, "gc_AdmMstDivision_SelectComboDefault", "", "")
            DataFillFromCache(tbl_department, "gc_AdmMstDepartment_SelectComboDefault", "", "")
            DataFillFromCache(tbl_unit, "gc_AdmMstUnit_SelectComboDefault", "", "")
            DataFillFromCache(tbl_grade, "gc_Mstgrade_SelectComboDefault", "", "")
            DataFillFromCache(tbl_position, "gc_Mstposition_SelectComboDefault", "", "")
        End If

        ' The service address is set before any wsDataset call. Opening a row and saving both go
        ' through this client.
        wsDataset.Url = ServiceUrl

        If (Not (Browser Is Nothing) And Me.Name = "MainControl") Or (Browser Is Nothing And Application.ProductName <> "TransBrowser") Then
            Page = GetSetting("page")
        End If
        ' When the guard above is false, Page keeps whatever value it already held.
        bnrow.Text = Page

        DgvMstEmployee.DataSource = tbl_MstEmployee

        InitLayoutUI()
        ' The bindings are stopped before they are started again. The toolbar states below then
        ' match the list tab, which is the tab shown first.
        BindingStop()
        BindingStart()
        ' New and Delete stay usable (027 disabled them for good): New starts a record from the list
        ' (btnNew_Click's tab-0 branch) or the data tab, Delete removes the record shown.
        tbtnNew.Enabled = True
        tbtnSave.Enabled = False
        tbtnDel.Enabled = False
        tbtnLoad.Enabled = True
        tbtnRowAdd.Enabled = False
        tbtnRowDel.Enabled = False
        tbtnQuery.Enabled = True

        If (Not (Browser Is Nothing) And Me.Name = "MainControl") Or (Browser Is Nothing And Application.ProductName <> "TransBrowser") Then
            ' The education, family and relation columns pass general_name as both the third and
            ' fourth argument. The mutation and contract columns pass an id column and a name
            ' column instead.
            CreateDataGridViewComboBinding(DgvMstEmployeeeducation, "employeeeducation_level", "general_name", "general_name", tbl_MstEmployee_education)
            CreateDataGridViewComboBinding(DgvMstEmployeefamily, "employeefamily_type", "general_name", "general_name", tbl_MstEmployee_family)
            CreateDataGridViewComboBinding(DgvMstEmployeefamily, "employeefamily_gender", "general_name", "general_name", tbl_MstEmployee_gender)
            CreateDataGridViewComboBinding(DgvMstEmployeerelation, "employeerelation_relation", "general_name", "general_name", tbl_MstEmployee_relation)
            CreateDataGridViewComboBinding(DgvMstEmployeemutation, "office_id", "office_id", "office_name", tbl_office)
            CreateDataGridViewComboBinding(DgvMstEmployeemutation, "division_id", "division_id", "division_name", tbl_division)
            CreateDataGridViewComboBinding(DgvMstEmployeemutation, "department_id", "department_id", "department_name", tbl_department)
            CreateDataGridViewComboBinding(DgvMstEmployeemutation, "unit_id", "unit_id", "unit_name", tbl_unit)
            CreateDataGridViewComboBinding(DgvMstEmployeemutation, "grade_id", "grade_id", "grade_name", tbl_grade)
            CreateDataGridViewComboBinding(DgvMstEmployeemutation, "position_id", "position_id", "position_name", tbl_position)
            CreateDataGridViewComboBinding(DgvMstEmployeecontract, "employeetype_id", "employeetype_id", "employeetype_name", tbl_employeetype)
            CreateDataGridViewComboBinding(DgvMstEmployeecontract, "employeetypedetail_id", "employeetypedetail_id", "employeetypedetail_name", tbl_employeetypedetail)
        End If

        FormatToolbarList()
    End Sub

    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged
        Select Case ftabMain.SelectedIndex
            ' On the list tab Save, Delete and the row buttons are off and Load and Query are on.
            ' The back colours mark which tab is active.
            Case 0  ' List
                tbtnSave.Enabled = False
                tbtnDel.Enabled = False
                tbtnLoad.Enabled = True
                tbtnQuery.Enabled = True
                tbtnRowAdd.Enabled = False
                tbtnRowDel.Enabled = False
                ftabMain.TabPages(0).BackColor = Color.WhiteSmoke
                ftabMain.TabPages(1).BackColor = Color.Gainsboro

            Case 1  ' Data
                tbtnNew.Enabled = True
                tbtnSave.Enabled = True
                tbtnDel.Enabled = True
                tbtnLoad.Enabled = False
                tbtnQuery.Enabled = False
                tbtnRowAdd.Enabled = True
                tbtnRowDel.Enabled = False
                ftabMain.TabPages(0).BackColor = Color.Gainsboro
                ftabMain.TabPages(1).BackColor = Color.WhiteSmoke

                ' Entering the data tab reloads the record under the grid's current row, or starts
                ' a blank record when the list has no current row.
                If Not DgvMstEmployee.CurrentRow Is Nothing Then
                    uiMstEmployee_OpenRow(DgvMstEmployee.CurrentRow.Index)
                Else
                    uiMstEmployee_NewData()
                End If
        End Select
    End Sub

    Private Sub ftabMain_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles ftabMain.Selecting
    End Sub

    Private Sub DgvMstEmployee_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstEmployee.CellDoubleClick
        ' A double-click on a header has row or column index -1 and is ignored. Setting
        ' SelectedIndex to 1 fires SelectedIndexChanged, and that handler opens the record.
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then
            Exit Sub
        End If
        If Not DgvMstEmployee.CurrentRow Is Nothing Then
            ftabMain.SelectedIndex = 1
        End If
    End Sub

    Private Sub obj_Company_id_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Company_id.DropDown
        ' The company list is refilled from the cache each time the drop-down opens.
        obj_Company_id.Enabled = True
        DataFillFromCache(tbl_MstEmployee_company, "gc_Mstcompany_SelectComboDefault", "", "")
        ComboLink(obj_Company_id, "company_id", "company_name", tbl_MstEmployee_company, True)
    End Sub

    Private Sub lnkClear_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkClear.LinkClicked
        txtAdvSearch.Text = ""
    End Sub

    ''' <summary>
    ''' Fills tbl_MstEmployee_Temp with the record from the service and takes its size for the
    ''' unsaved-changes check.
    ''' </summary>
    Private Function uiMstEmployee_OpenRowMaster(ByVal company_id As String, ByVal employee_id As String, ByVal dbConn As OleDb.OleDbConnection) As Boolean
        Dim m_Ds As New System.Data.DataSet
        ' The table is cleared first so that only the fetched record is left in it.
        tbl_MstEmployee_Temp.Clear()
        wsDataset.uiMstEmployee_OpenRowHeader(m_Ds, employee_id, UserName, UserNameweb, UserPassword)
        tbl_MstEmployee_Temp.Load(m_Ds.Tables("tbl_MstEmployee_Temp").CreateDataReader())
        ' Accepting the changes marks the loaded row Unchanged. GetChanges in the save and confirm
        ' methods then reports only what the user edits afterwards.
        tbl_MstEmployee_Temp.AcceptChanges()
        tbl_MstEmployee_Temp_Size = clsUtil.GetDataTableSize(tbl_MstEmployee_Temp)
        Return True
    End Function

    ''' <summary>
    ''' Returns True for SaveSuccess and Nochanges and False for SaveError. ConfirmSaveBeforeMove
    ''' relies on this to decide whether a move may go on.
    ''' </summary>
    Private Function uiMstEmployee_Save() As Boolean
        Dim bolstatus As Boolean
        Dim objDs As New DataSet
        Dim objDt As DataTable
        Dim KeyValue As Object = New Object
        Dim objSaveResult As FormSaveResult
        ' details and detailNames are parallel arrays. Index i pairs a table with the name it is
        ' sent under, so both must keep the same order.
        Dim details() As DataTable = {tbl_MstEmployeeeducation, tbl_MstEmployeetrainingexp, tbl_MstEmployeefamily, tbl_MstEmployeeworkexp, _
                                      tbl_MstEmployeerelation, tbl_MstEmployeecontract, tbl_MstEmployeemutation, tbl_MstEmployeerekening}
        Dim detailNames() As String = {"tbl_MstEmployeeeducation", "tbl_MstEmployeetrainingexp", "tbl_MstEmployeefamily", "tbl_MstEmployeeworkexp", _
                                       "tbl_MstEmployeerelation", "tbl_MstEmployeecontract", "tbl_MstEmployeemutation", "tbl_MstEmployeerekening"}
        Dim changed As Boolean
        Dim i As Integer

        Me.Cursor = Cursors.WaitCursor

        RaiseEvent FormBeforeSave(KeyValue)

        ' EndCurrentEdit pushes a pending control edit into the table. Without it a value still
        ' being typed would not show up in GetChanges.
        Me.BindingContext(tbl_MstEmployee_Temp).EndCurrentEdit()
        objDt = tbl_MstEmployee_Temp.GetChanges()
        changed = Not (objDt Is Nothing)
        For i = 0 To details.Length - 1
            Me.BindingContext(details(i)).EndCurrentEdit()
            If Not (details(i).GetChanges() Is Nothing) Then changed = True
        Next

        If changed Then
            Try
                ' With no row in the temp table, Rows(0) throws, and the Catch reports SaveError.
                KeyValue = tbl_MstEmployee_Temp.Rows(0)("employee_id")

                If Not (objDt Is Nothing) Then
                    objDt.TableName = "tbl_MstEmployee_Temp"
                    objDs.Tables.Add(objDt)
                End If

                For i = 0 To details.Length - 1
                    For Each row As DataRow In details(i).Rows
                        ' New detail rows get the header's employee_id before GetChanges copies
                        ' them, so every added row is sent carrying its key.
                        If row.RowState = DataRowState.Added Then row("employee_id") = KeyValue
                    Next
                    Dim objDetil As DataTable = details(i).GetChanges()
                    If Not (objDetil Is Nothing) Then
                        ' Each detail change set is sent under its table name plus "_Temp", for
                        ' example "tbl_MstEmployeefamily_Temp".
                        objDetil.TableName = detailNames(i) & "_Temp"
                        objDs.Tables.Add(objDetil)
                    End If
                Next

                bolstatus = wsDataset.uiMstEmployee_Save(objDs, CStr(KeyValue), UserName)
                If Not bolstatus Then
                    Throw New Exception("Cannot Save Data")
                End If

                ' This table is in objDs only when the header itself had changes. When only detail
                ' rows changed, the reload and the list update are skipped.
                If Not (objDs.Tables("tbl_MstEmployee_Temp") Is Nothing) Then
                    Me.tbl_MstEmployee_Temp.Clear()
                    Me.tbl_MstEmployee_Temp.Load(objDs.Tables("tbl_MstEmployee_Temp").CreateDataReader())
                    KeyValue = tbl_MstEmployee_Temp.Rows(0)("employee_id")
                    ' The saved record stands in the list as the list shows it: a new one is added and
                    ' made current, so the reopen below (and a Delete) finds it.
                    Dim criteria As String = "employee_id = '" & Replace(CStr(KeyValue), "'", "''") & "'"
                    Dim saved As DataTable = tbl_MstEmployee.Clone
                    DataFill(saved, "empMstEmployee_SelectWS", criteria, _CHANNEL)
                    Dim listed() As DataRow = tbl_MstEmployee.Select(criteria)
                    ' No matching list row means the record is new, so it is appended and its Name
                    ' cell made current. A matching row is overwritten in place, keeping its grid
                    ' position.
                    If listed.Length = 0 Then
                        tbl_MstEmployee.ImportRow(saved.Rows(0))
                        DgvMstEmployee.CurrentCell = DgvMstEmployee(1, DgvMstEmployee.Rows.Count - 1)
                    Else
                        listed(0).ItemArray = saved.Rows(0).ItemArray
                    End If
                    ' Accepting on the list table leaves the imported or overwritten row
                    ' Unchanged.
                    tbl_MstEmployee.AcceptChanges()
                End If
                Me.tbl_MstEmployee_Temp.AcceptChanges()
                For i = 0 To details.Length - 1
                    details(i).AcceptChanges()
                Next
                ' The size is taken again after the save so the unsaved-changes check starts from
                ' the saved state.
                tbl_MstEmployee_Temp_Size = clsUtil.GetDataTableSize(tbl_MstEmployee_Temp)
                objSaveResult = FormSaveResult.SaveSuccess

                If SHOW_SAVE_CONFIRMATION Then
                    MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            Catch ex As Exception
                objSaveResult = FormSaveResult.SaveError
                MessageBox.Show("Data Cannot Be Saved" & vbCrLf & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            objSaveResult = FormSaveResult.Nochanges
            If SHOW_SAVE_CONFIRMATION Then
                MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If

        ' FormAfterSave is raised for all three outcomes. With no changes, KeyValue is still the
        ' blank object created at the start.
        RaiseEvent FormAfterSave(KeyValue, objSaveResult)

        ' On the data tab this reopens the current list row, so the form shows the record as
        ' stored.
        uiMstEmployee_RefreshPosition()
        Me.Cursor = Cursors.Arrow
        Return objSaveResult <> FormSaveResult.SaveError
    End Function

    Private Function uiMstEmployee_Print(ByVal preview As Boolean) As Boolean
        Dim printDocument As PrnEmployeeReport = New PrnEmployeeReport

        ' With no selected list rows the method sets a warning and leaves, returning False. Print
        ' and preview both work from the selected rows, not the current one.
        If DgvMstEmployee.SelectedRows.Count <= 0 Then
            WarningMessage = "Belum ada data yang dipilih"
            Exit Function
        End If

        printDocument.Prepare(Me, DgvMstEmployee.SelectedRows)
        If preview Then
            printDocument.PreviewDocuments()
        Else
            printDocument.PrintDocuments()
        End If
        Return True
    End Function

    Private Function uiMstEmployee_Delete() As Boolean
        Dim KeyValue As Object = New Object

        ' FormBeforeDelete is raised before the confirmation, with a blank key.
        RaiseEvent FormBeforeDelete(KeyValue)

        Me.Cursor = Cursors.WaitCursor
        If Not (DgvMstEmployee.CurrentRow Is Nothing) Then
            If MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                ' The key is read before the detail delete runs on the current row index.
                KeyValue = DgvMstEmployee.CurrentRow.Cells("employee_id").Value
                uiMstEmployee_DeleteRowDetil(DgvMstEmployee.CurrentRow.Index)
            End If
        End If

        ' FormAfterDelete is raised even when the user answers No or no row is current, and then
        ' KeyValue is still blank. The method returns True on every path.
        RaiseEvent FormAfterDelete(KeyValue)
        Me.Cursor = Cursors.Arrow
        Return True
    End Function

    Private Function uiMstEmployee_Move(ByVal Message As String, ByVal rowIndex As Integer) As Boolean
        Dim lSaveSucceed As Boolean

        ' An empty list makes every move return False without asking to save.
        If DgvMstEmployee.Rows.Count <= 0 Then
            Exit Function
        End If

        ' Only the data tab, while the data is not locked, asks to save before moving. From the
        ' list tab the move always goes ahead.
        If CType(ftabMain, TabControl).SelectedIndex = 1 And Not DATA_ISLOCKED Then
            lSaveSucceed = uiMstEmployee_ConfirmSaveBeforeMove(Message)
        Else
            lSaveSucceed = True
        End If

        ' Out-of-range targets leave the position unchanged but still return the save result. For
        ' example, Prev on row 0 asks for row -1 and Next on the last row asks for Rows.Count, so
        ' neither moves.
        If lSaveSucceed = True And rowIndex >= 0 And rowIndex < DgvMstEmployee.Rows.Count Then
            ' Column 1 is used to set the current row. Setting the current cell moves the grid's
            ' current row, which RefreshPosition then opens.
            DgvMstEmployee.CurrentCell = DgvMstEmployee(1, rowIndex)
            Call uiMstEmployee_RefreshPosition()
        End If
        Return lSaveSucceed
    End Function

    Private Function uiMstEmployee_Prev() As Boolean
        ' Without a current cell there is no row to step from, so the function returns False.
        If DgvMstEmployee.CurrentCell Is Nothing Then Exit Function
        Return uiMstEmployee_Move("Data has been changed. " & vbCrLf & "Save data changes before move to previous record ?", DgvMstEmployee.CurrentCell.RowIndex - 1)
    End Function

    Private Function uiMstEmployee_Next() As Boolean
        If DgvMstEmployee.CurrentCell Is Nothing Then Exit Function
        Return uiMstEmployee_Move("Data has been changed. " & vbCrLf & "Save data changes before move to next record ?", DgvMstEmployee.CurrentCell.RowIndex + 1)
    End Function

    Private Function uiMstEmployee_Last() As Boolean
        ' With an empty list, Count - 1 is -1, but Move already returns before the range check.
        Return uiMstEmployee_Move("Data has been changed. " & vbCrLf & "Save data changes before move to last record ?", DgvMstEmployee.Rows.Count - 1)
    End Function

    Private Function uiMstEmployee_RefreshPosition() As Boolean
        ' Reopening happens only on the data tab. On the list tab, moving just changes the
        ' highlighted row.
        If CType(ftabMain, TabControl).SelectedIndex = 1 And Not (DgvMstEmployee.CurrentRow Is Nothing) Then
            Call uiMstEmployee_OpenRow(DgvMstEmployee.CurrentRow.Index)
        End If
    End Function

    ''' <summary>
    ''' Asks to save when the record or a detail table changed since it was opened: Yes saves
    ''' (the move goes on when the save succeeds), No moves on, Cancel stays.
    ''' </summary>
    Private Function uiMstEmployee_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean
        ' When bolConfirmSaveBeforeMove is off, moves never prompt and unsaved edits are left as
        ' they are.
        If bolConfirmSaveBeforeMove = False Then
            Return True
        End If

        ' This check uses the same tables as uiMstEmployee_Save. A detail table added there must
        ' be added here as well, or its edits would pass without a prompt.
        Me.BindingContext(tbl_MstEmployee_Temp).EndCurrentEdit()
        Dim isDataChanged As Boolean = Not (tbl_MstEmployee_Temp.GetChanges() Is Nothing)
        For Each tbl As DataTable In New DataTable() {tbl_MstEmployeeeducation, tbl_MstEmployeetrainingexp, tbl_MstEmployeefamily, tbl_MstEmployeeworkexp, _
                                                      tbl_MstEmployeerelation, tbl_MstEmployeecontract, tbl_MstEmployeemutation, tbl_MstEmployeerekening}
            Me.BindingContext(tbl).EndCurrentEdit()
            If Not (tbl.GetChanges() Is Nothing) Then isDataChanged = True
        Next
        If Not isDataChanged Then
            Return True
        End If

        Select Case MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            Case DialogResult.Yes
                ' Yes returns the save's own result, so a failed save keeps the user on the
                ' current record.
                Return uiMstEmployee_Save()
            Case DialogResult.No
                Return True
            Case Else
                Return False
        End Select
    End Function

    ''' <summary>
    ''' Returns False on every call, so btnSave_Click always goes on to the save.
    ''' </summary>
    Private Function uiMstEmployee_FormError() As Boolean
        Return False
    End Function
End Class
