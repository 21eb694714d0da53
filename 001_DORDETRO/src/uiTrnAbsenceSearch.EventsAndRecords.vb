Partial Public Class uiTrnAbsenceSearch
    Inherits uiBase

#Region "Form Event"

    ''' <summary>
    ''' Runs once when the screen loads. PROGID and SESSIONID are read from the parameter string
    ''' only when a Browser host exists. The service URL is set before any call to wsDataset.
    ''' </summary>
    Private Sub uiTrnOvertime_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Parameters As Collection
        If Not Me.Browser Is Nothing Then
            Parameters = Me.GetParameterCollection(Me.Parameter)
            Me._PROGID = Me.GetValueFromParameter(Parameters, "PROGID")
            Me._SESSIONID = Me.GetValueFromParameter(Parameters, "SESSIONID")
        End If
        wsDataset.Url = ServiceUrl
        Call InitLayoutUI()
        ' And binds tighter than Or. Settings and the search combos therefore load in two cases:
        ' when hosted in a Browser under the name MainControl, or when there is no Browser and the
        ' application is not TransBrowser.
        If Not Browser Is Nothing And Me.Name = "MainControl" Or Browser Is Nothing And Not Application.ProductName = "TransBrowser" Then
            MergeProgramSetting(Me._PROGID)
            Me.Page = GetSetting("page")
            ComboFill(cboSearchOffice, "office_id", "office_name", tbl_MstEmployee_office, "gc_MstOffice_SelectComboDefault", "")
            ComboFill(cboSearchDivision, "division_id", "division_name", tbl_MstEmployee_division, "gc_Mstdivision_SelectComboDefault", "")
            ComboFill(cboSearchDepartment, "department_id", "department_name", tbl_MstEmployee_department, "gc_Mstdepartment_SelectComboDefault", "")
            ComboFill(cboSearchUnit, "unit_id", "unit_name", tbl_MstEmployee_unit, "gc_Mstunit_SelectComboDefault", "")
        End If
        ' The row counter shows Page, which GetSetting filled in the branch above.
        bnrow.Text = Page
        Me.BindingStop()
        Me.BindingStart()
        tbtnQuery.Enabled = True
    End Sub

    ''' <summary>
    ''' Tab 0 is the search list and tab 1 is data entry, so the toolbar allows only Load and Query
    ''' on the list and only editing commands on the entry tab. Entering tab 1 opens the list's
    ''' current row, or a blank record when the list has no current row.
    ''' </summary>
    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged
        Select Case ftabMain.SelectedIndex
            Case 0
                tbtnSave.Enabled = False
                tbtnDel.Enabled = False
                tbtnLoad.Enabled = True
                tbtnQuery.Enabled = True
                tbtnRowAdd.Enabled = False
                tbtnRowDel.Enabled = False
            Case 1 'Data Entry
                tbtnSave.Enabled = True
                tbtnDel.Enabled = True
                tbtnLoad.Enabled = False
                tbtnQuery.Enabled = False
                tbtnRowAdd.Enabled = True
                tbtnRowDel.Enabled = True
                If Not Me.DgvMstAbsence.CurrentRow Is Nothing Then
                    Me.uiTrnOvertime_OpenRow(Me.DgvMstAbsence.CurrentRow.Index)
                Else
                    Me.uiTrnOvertime_NewData()
                End If
        End Select
    End Sub

    Private Sub ftabMain_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles ftabMain.Selecting
        Select Case ftabMain.SelectedIndex
            Case 0
            Case 1 'Data Entry
        End Select
    End Sub

    ''' <summary>Leaving the screen with changes offers to save them.</summary>
    Private Sub uiTrnOvertime_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave
        ' The answer is ignored here, so Cancel cannot keep focus on the screen. The prompt
        ' appears only when something actually changed.
        If ftabMain.SelectedIndex = 1 Then uiTrnOvertime_ConfirmSaveBeforeMove("Data has been changed. " & vbCrLf & "Save data changes ?")
    End Sub

    ''' <summary>Closing the screen with changes offers to save them; Cancel, or a save that fails, keeps it open.</summary>
    Private Sub uiTrnOvertime_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If ftabMain.SelectedIndex = 1 Then e.Cancel = Not uiTrnOvertime_ConfirmSaveBeforeMove("Data has been changed. " & vbCrLf & "Save data changes ?")
    End Sub

    ''' <summary>Shows the names of the opened employee's organisation ids.</summary>
    Private Sub uiTrnOvertime_FormBeforeOpenRow(ByRef id As Object) Handles Me.FormBeforeOpenRow
        ' This reads the list's current row rather than the id argument. OpenRow is only reached
        ' with that row's index, so both name the same employee.
        Dim row As DataGridViewRow = Me.DgvMstAbsence.CurrentRow
        obj_company_name.Text = ForName(row, "company_id", "company_name", "gc_MstCompany_SelectComboDefault")
        obj_office_name.Text = ForName(row, "office_id", "office_name", "gc_MstOffice_SelectComboDefault")
        obj_division_name.Text = ForName(row, "division_id", "division_name", "gc_Mstdivision_SelectComboDefault")
        obj_department_name.Text = ForName(row, "department_id", "department_name", "gc_Mstdepartment_SelectComboDefault")
        obj_unit_name.Text = ForName(row, "unit_id", "unit_name", "gc_Mstunit_SelectComboDefault")
        obj_grade_name.Text = ForName(row, "grade_id", "grade_name", "gc_Mstgrade_SelectComboDefault")
        obj_position_name.Text = ForName(row, "position_id", "position_name", "gc_Mstposition_SelectComboDefault")
    End Sub

    ''' <summary>The name of the row's id from the cached list; "" for a missing, empty or "0" id.</summary>
    Private Function ForName(ByVal row As DataGridViewRow, ByVal idColumn As String, ByVal nameColumn As String, ByVal procedure As String) As String
        ' The row must be bound through a DataRowView, as rows of a grid bound to a DataTable are.
        Dim item As DataRowView = CType(row.DataBoundItem, DataRowView)
        ' An id column that the list result lacks gives an empty name instead of an error.
        If Not item.Row.Table.Columns.Contains(idColumn) Then Return ""
        ' DBNull becomes "" before Trim. Both are then treated as "no id" below, as is "0".
        Dim id As String = Trim(CStr(IIf(IsDBNull(item(idColumn)), "", item(idColumn))))
        If id = "" Or id = "0" Then Return ""
        Dim dt As New DataTable
        ' This builds a filter such as office_id = '12'. Single quotes in the id are doubled, so
        ' O'Neil becomes 'O''Neil' and the literal stays closed.
        Me.DataFillFromCache(dt, procedure, idColumn & " = '" & Replace(id, "'", "''") & "'", "")
        ' The first matching row supplies the name. If there is no match the field is left blank.
        Return If(dt.Rows.Count = 0, "", CStr(dt.Rows(0)(nameColumn)))
    End Function

#End Region

#Region "Record"

    ''' <summary>
    ''' Returns True when the form has an error. Old error marks are cleared first, so a corrected
    ''' field loses its icon. Only the dates are compared, so a start and end on the same day pass
    ''' whatever their times.
    ''' </summary>
    Private Function uiTrnOvertime_FormError() As Boolean
        objFormError.Clear()
        If obj_end_date.Value.Date < obj_Start_Date.Value.Date Then
            objFormError.SetError(obj_end_date, "End date must not be before start date")
            MessageBox.Show("End date must not be before start date", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Clears both tables and adds one committed blank header row, so the bound controls show an
    ''' empty record with no detail lines.
    ''' </summary>
    Private Function uiTrnOvertime_NewData() As Boolean
        RaiseEvent FormBeforeNew()
        tbl_MstEmployee_Temp.Clear()
        tbl_Absenceovertime.Clear()
        Me.DgvAbsenceovertime.DataSource = tbl_Absenceovertime
        Me.BindingContext(tbl_MstEmployee_Temp).AddNew()
        Me.BindingContext(tbl_MstEmployee_Temp).EndCurrentEdit()
    End Function

    ''' <summary>Opens the employee of list row rowIndex with his overtime in the chosen period.</summary>
    Private Function uiTrnOvertime_OpenRow(ByVal rowIndex As Integer) As Boolean
        Dim ds As New DataSet
        ' The header is looked up by employee_id. A DBNull id is sent to the service as "".
        Dim employee_id As Object = DgvMstAbsence.Rows(rowIndex).Cells("employee_id").Value
        Me.Cursor = Cursors.WaitCursor
        ' Raised before the fetch so that the handler fills the organisation names from the list
        ' row.
        RaiseEvent FormBeforeOpenRow(employee_id)
        Try
            wsDataset.uiTrnOvertime_OpenRowHeader(ds, CStr(IIf(IsDBNull(employee_id), "", employee_id)), UserName, UserNameweb, UserPassword)
            tbl_MstEmployee_Temp.Clear()
            For Each r As DataRow In ds.Tables("tbl_MstEmployee").Rows
                tbl_MstEmployee_Temp.ImportRow(r)
            Next
            ' ImportRow keeps each row's state. AcceptChanges then marks the rows unchanged, so
            ' ConfirmSaveBeforeMove sees a freshly opened record as unedited.
            tbl_MstEmployee_Temp.AcceptChanges()
            ' The detail is fetched by employee_fingerid, not employee_id, within the dates on the
            ' form.
            uiTrnOvertime_OpenRowDetil(CStr(IIf(IsDBNull(DgvMstAbsence.Rows(rowIndex).Cells("employee_fingerid").Value), "", DgvMstAbsence.Rows(rowIndex).Cells("employee_fingerid").Value)))
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Overtime Transaction: uiTrnOvertime_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        RaiseEvent FormAfterOpenRow(employee_id)
        Me.Cursor = Cursors.Arrow
        Return True
    End Function

    ''' <summary>
    ''' Loads the finger id's overtime in the chosen period (again after a save, so saved rows carry
    ''' their ids); the grid is unbound meanwhile, so it does not start a new row on the emptied table.
    ''' </summary>
    Private Function uiTrnOvertime_OpenRowDetil(ByVal employee_fingerid As String) As Boolean
        Dim ds As New DataSet
        ' The dates are kept in form fields and sent as text without zero padding, so month 3 day
        ' 5 becomes .../3/5.
        DateStart = obj_Start_Date.Value.Date
        DateEnd = obj_end_date.Value.Date
        result_Start_date = DateStart.Year & "/" & DateStart.Month & "/" & DateStart.Day
        result_End_date = DateEnd.Year & "/" & DateEnd.Month & "/" & DateEnd.Day
        wsDataset.uiTrnOvertime_OpenRowDetil(ds, employee_fingerid, result_Start_date, result_End_date)
        DgvAbsenceovertime.DataSource = Nothing
        tbl_Absenceovertime.Clear()
        For Each r As DataRow In ds.Tables("tbl_Absenceovertime").Rows
            tbl_Absenceovertime.ImportRow(r)
        Next
        ' Marks the loaded rows unchanged, so only later edits count as pending changes.
        tbl_Absenceovertime.AcceptChanges()
        DgvAbsenceovertime.DataSource = tbl_Absenceovertime
        Return True
    End Function

    ''' <summary>Deletes the opened employee's overtime rows: they go to the service marked Deleted.</summary>
    Private Function uiTrnOvertime_DeleteRow(ByVal rowIndex As Integer) As Boolean
        Dim ds As New DataSet
        Try
            ' Select returns an array, so deleting inside the loop is allowed. CurrentRows skips
            ' rows already marked Deleted. Delete removes never-saved Added rows outright, so they
            ' are not sent.
            For Each r As DataRow In tbl_Absenceovertime.Select("", "", DataViewRowState.CurrentRows)
                r.Delete()
            Next
            ' GetChanges is Nothing when there was nothing saved to delete, for example an empty
            ' table or only new rows. In that case no service call is made.
            If tbl_Absenceovertime.GetChanges() IsNot Nothing Then
                ds.Tables.Add(tbl_Absenceovertime.GetChanges())
                ds.Tables(0).TableName = "tbl_Absenceovertime_Temp"
                ' The employee id comes from the single opened header row. A False reply from the
                ' service becomes an exception and so takes the rollback path.
                If Not wsDataset.uiTrnOvertime_Save(ds, CStr(tbl_MstEmployee_Temp.Rows(0)("employee_id")), UserName) Then Throw New Exception("Cannot Delete Data")
            End If
            ' Commits the deletions locally, which drops the rows from the table and the grid.
            tbl_Absenceovertime.AcceptChanges()
        Catch ex As Exception
            ' Restores the deleted rows so the grid still matches the stored data. RejectChanges
            ' also undoes any other unsaved edits in the table.
            tbl_Absenceovertime.RejectChanges()
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function

    Private Function uiTrnOvertime_RowDetilAdd() As Boolean
        ' Adding through the BindingContext moves the current position onto the new row.
        ' EndCurrentEdit keeps it in the table as an Added row.
        BindingContext(tbl_Absenceovertime).AddNew()
        BindingContext(tbl_Absenceovertime).EndCurrentEdit()
    End Function

    Private Function uiTrnOvertime_RowDetilDelete() As Boolean
        ' The grid's placeholder new row cannot be removed, so it is skipped. Removing a bound row
        ' deletes its DataRow, which a later save sends as Deleted.
        If DgvAbsenceovertime.CurrentRow IsNot Nothing AndAlso DgvAbsenceovertime.CurrentRow.IsNewRow = False Then
            DgvAbsenceovertime.Rows.Remove(DgvAbsenceovertime.CurrentRow)
        End If
    End Function

    ''' <summary>
    ''' Each navigation function checks bounds before calling MoveTo, so MoveTo always receives an
    ''' index inside the list. The word passed in is used in the save prompt.
    ''' </summary>
    Private Function uiTrnOvertime_First() As Boolean
        If DgvMstAbsence.Rows.Count > 0 Then uiTrnOvertime_MoveTo(0, "first")
    End Function

    Private Function uiTrnOvertime_Prev() As Boolean
        If DgvMstAbsence.CurrentRow IsNot Nothing AndAlso DgvMstAbsence.CurrentRow.Index > 0 Then uiTrnOvertime_MoveTo(DgvMstAbsence.CurrentRow.Index - 1, "previous")
    End Function

    Private Function uiTrnOvertime_Next() As Boolean
        If DgvMstAbsence.CurrentRow IsNot Nothing AndAlso DgvMstAbsence.CurrentRow.Index < DgvMstAbsence.Rows.Count - 1 Then uiTrnOvertime_MoveTo(DgvMstAbsence.CurrentRow.Index + 1, "next")
    End Function

    Private Function uiTrnOvertime_Last() As Boolean
        If DgvMstAbsence.Rows.Count > 0 Then uiTrnOvertime_MoveTo(DgvMstAbsence.Rows.Count - 1, "last")
    End Function

    ''' <summary>Moves to list row index (on the data tab after asking to save changes) and opens it there.</summary>
    Private Sub uiTrnOvertime_MoveTo(ByVal index As Integer, ByVal where As String)
        ' The save prompt applies only on the data tab and when DATA_ISLOCKED is False. Cancel, or
        ' a save that leaves changes behind, keeps the current record.
        If ftabMain.SelectedIndex = 1 AndAlso Not DATA_ISLOCKED Then
            If Not uiTrnOvertime_ConfirmSaveBeforeMove("Data has been changed. " & vbCrLf & "Save data changes before move to " & where & " record ?") Then Exit Sub
        End If
        ' Setting CurrentCell moves the list's CurrentRow, which OpenRow and FormBeforeOpenRow
        ' read.
        DgvMstAbsence.CurrentCell = DgvMstAbsence.Item(1, index)
        ' On the list tab only the selection moves. The record opens later, when tab 1 is entered.
        If ftabMain.SelectedIndex = 1 Then uiTrnOvertime_OpenRow(index)
    End Sub

    ''' <summary>True when the move may go on: nothing changed, No, or Yes and the save went through.</summary>
    Private Function uiTrnOvertime_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean
        ' Pending edits in bound controls and in the grid cell are pushed into the tables first.
        ' Without this, an edit still in progress would not show in GetChanges.
        BindingContext(tbl_MstEmployee_Temp).EndCurrentEdit()
        DgvAbsenceovertime.EndEdit()
        BindingContext(tbl_Absenceovertime).EndCurrentEdit()
        If tbl_MstEmployee_Temp.GetChanges() Is Nothing And tbl_Absenceovertime.GetChanges() Is Nothing Then Return True
        Select Case MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            Case DialogResult.Yes
                uiTrnOvertime_Save()
                ' The save counts as done when the detail table has no pending changes left.
                Return tbl_Absenceovertime.GetChanges() Is Nothing
            Case DialogResult.No
                Return True
            Case Else
                Return False
        End Select
    End Function

    Private Function uiTrnOvertime_Print() As Boolean

    End Function

    ''' <summary>
    ''' Deletion needs both a selected list row and an opened header row. The before and after
    ''' events are raised even when nothing is deleted, and both receive the same objRet.
    ''' </summary>
    Private Function uiTrnOvertime_Delete() As Boolean
        Dim objRet As Object = New Object
        RaiseEvent FormBeforeDelete(objRet)
        If DgvMstAbsence.CurrentRow IsNot Nothing AndAlso tbl_MstEmployee_Temp.Rows.Count > 0 Then
            If MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                uiTrnOvertime_DeleteRow(DgvMstAbsence.CurrentRow.Index)
            End If
        End If
        RaiseEvent FormAfterDelete(objRet)
    End Function
#End Region

End Class
