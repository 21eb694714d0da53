Partial Public Class uiTrnAbsence
    Inherits uiBase

#Region "Form Event"

    ''' <summary>
    ''' Runs once when the screen loads. It reads the program and session ids, points the proxy at
    ''' ServiceUrl, builds the layout and fills the period pickers. It then binds the list grid and
    ''' the detail controls.
    ''' </summary>
    Private Sub uiTrnAbsence_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Without the disabled tab the list is index 0 and the data tab index 1.
        ftabMain.TabPages.Remove(ftabMain_Disabled)
        ' Parameters is filled only when a browser hosts the screen, so without one _PROGID and
        ' _SESSIONID keep the values they already had.
        Dim Parameters As Collection
        If Not Me.Browser Is Nothing Then
            Parameters = Me.GetParameterCollection(Me.Parameter)
            Me._PROGID = Me.GetValueFromParameter(Parameters, "PROGID")
            Me._SESSIONID = Me.GetValueFromParameter(Parameters, "SESSIONID")
        End If
        ' Url is set here, before any service call, so every later wsDataset call in OpenRow,
        ' OpenRowDetil, DeleteRow and Save goes to ServiceUrl and not to the proxy's starting
        ' address.
        wsDataset.Url = ServiceUrl
        ' InitLayoutUI defines the grid columns and turns AutoGenerateColumns off before
        ' DgvMstEmployee gets its data source below, so only those columns appear.
        Call InitLayoutUI()
        ' And binds tighter than Or, so this reads as (a browser is present and the control is
        ' named MainControl) or (there is no browser and the product is not TransBrowser).
        If Not Browser Is Nothing And Me.Name = "MainControl" Or Browser Is Nothing And Not Application.ProductName = "TransBrowser" Then
            MergeProgramSetting(Me._PROGID)
            ' Page is the number of list rows per page. It is shown in bnrow below, and
            ' uiTrnAbsence_Retrieve reads it back from bnrow.
            Me.Page = GetSetting("page")
            ' The search combos are filled only under the condition above. uiTrnAbsence_Retrieve
            ' reads their SelectedValue when the matching search box is checked.
            ComboFill(cboSearchOffice, "office_id", "office_name", tbl_MstEmployee_office, "gc_MstOffice_SelectComboDefault", "")
            ComboFill(cboSearchDivision, "division_id", "division_name", tbl_MstEmployee_division, "gc_Mstdivision_SelectComboDefault", "")
            ComboFill(cboSearchDepartment, "department_id", "department_name", tbl_MstEmployee_department, "gc_Mstdepartment_SelectComboDefault", "")
            ComboFill(cboSearchUnit, "unit_id", "unit_name", tbl_MstEmployee_unit, "gc_Mstunit_SelectComboDefault", "")
        End If
        bnrow.Text = Page
        ' Months keep their number as the value the period query casts to int.
        tbl_MstMonth.Columns.Add("month_id")
        tbl_MstMonth.Columns.Add("month_name")
        ' Each month gets a row holding its number as text ("1" to "12") and its name.
        For m As Integer = 1 To 12
            tbl_MstMonth.Rows.Add(CStr(m), MonthName(m))
        Next
        obj_Month.DataSource = tbl_MstMonth
        obj_Month.ValueMember = "month_id"
        obj_Month.DisplayMember = "month_name"
        ' The selected value is given as a string so it matches the string month_id column. For
        ' example, the fourth month is selected by "4".
        obj_Month.SelectedValue = CStr(Now.Month)
        ' The year list runs from 2012 to one year past the current one, so the next year's period
        ' can also be picked.
        For y As Integer = 2012 To Now.Year + 1
            obj_Year.Items.Add(CStr(y))
        Next
        ' The items are strings, so the current year is selected by its text form.
        obj_Year.SelectedItem = CStr(Now.Year)
        Me.DgvMstEmployee.DataSource = tbl_MstEmployee
        ' BindingStop clears every control's bindings before BindingStart adds them again. This
        ' keeps a control from getting a second Text binding, which would throw.
        Me.BindingStop()
        Me.BindingStart()
        ' InitLayoutUI left Query disabled, and it is enabled only once loading is done.
        tbtnQuery.Enabled = True
    End Sub

    ''' <summary>
    ''' After the disabled tab is removed, index 0 is the list and index 1 is the data tab. Each tab
    ''' enables only its own buttons. Entering the data tab opens the current list row, or starts a
    ''' blank record when the list has no current row.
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
                If Not Me.DgvMstEmployee.CurrentRow Is Nothing Then
                    Me.uiTrnAbsence_OpenRow(Me.DgvMstEmployee.CurrentRow.Index)
                Else
                    Me.uiTrnAbsence_NewData()
                End If
        End Select
    End Sub

    Private Sub ftabMain_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles ftabMain.Selecting
        Select Case ftabMain.SelectedIndex
            Case 0
            Case 1 'Data Entry
        End Select
    End Sub

    ''' <summary>Shows the names of the opened employee's organisation ids.</summary>
    Private Sub uiTrnAbsence_FormBeforeOpenRow(ByRef id As Object) Handles Me.FormBeforeOpenRow
        ' The row is taken from the grid's current row, not from id. Callers must therefore make
        ' the opened row current first, as uiTrnAbsence_MoveTo does by setting CurrentCell before
        ' opening.
        Dim row As DataGridViewRow = Me.DgvMstEmployee.CurrentRow
        ' Each id is looked up with its own cache query, so opening a row runs seven lookups.
        obj_company_name.Text = ForName(row, "company_id", "company_name", "gc_MstCompany_SelectComboDefault")
        obj_office_name.Text = ForName(row, "office_id", "office_name", "gc_MstOffice_SelectComboDefault")
        obj_division_name.Text = ForName(row, "division_id", "division_name", "gc_Mstdivision_SelectComboDefault")
        obj_department_name.Text = ForName(row, "department_id", "department_name", "gc_Mstdepartment_SelectComboDefault")
        obj_unit_name.Text = ForName(row, "unit_id", "unit_name", "gc_Mstunit_SelectComboDefault")
        obj_grade_name.Text = ForName(row, "grade_id", "grade_name", "gc_Mstgrade_SelectComboDefault")
        obj_position_name.Text = ForName(row, "position_id", "position_name", "gc_Mstposition_SelectComboDefault")
    End Sub

    ''' <summary>The name of the row's id from the cached list; "" for an empty or "0" id.</summary>
    Private Function ForName(ByVal row As DataGridViewRow, ByVal idColumn As String, ByVal nameColumn As String, ByVal procedure As String) As String
        ' A DBNull cell becomes "" and the value is trimmed, so a cell holding " 5 " gives "5".
        Dim id As String = Trim(CStr(IIf(IsDBNull(row.Cells(idColumn).Value), "", row.Cells(idColumn).Value)))
        ' A "0" id is treated like a missing one and yields "" without a lookup.
        If id = "" Or id = "0" Then Return ""
        Dim dt As New DataTable
        ' The filter reads like office_id = '5'. Single quotes in the id are doubled, so O'B
        ' becomes 'O''B'.
        Me.DataFillFromCache(dt, procedure, idColumn & " = '" & Replace(id, "'", "''") & "'", "")
        ' Only the first matching row is used. If nothing matches, the name is "".
        Return If(dt.Rows.Count = 0, "", CStr(dt.Rows(0)(nameColumn)))
    End Function

#End Region

#Region "Record"

    ''' <summary>
    ''' Returns True when the period is incomplete, and btnLoad_Click then stops. Or checks both
    ''' pickers, so a missing month or a missing year fails.
    ''' </summary>
    Private Function uiTrnAbsence_FormError() As Boolean
        objFormError.Clear()
        If obj_Month.SelectedValue Is Nothing Or obj_Year.SelectedItem Is Nothing Then
            objFormError.SetError(obj_Month, "Period must be selected")
            MessageBox.Show("Period must be selected", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return True
        End If
        Return False
    End Function

    ''' <summary>Opens the employee of list row rowIndex with his attendance in the chosen month.</summary>
    Private Function uiTrnAbsence_OpenRow(ByVal rowIndex As Integer) As Boolean
        Dim ds As New DataSet
        Dim employee_id As Object = DgvMstEmployee.Rows(rowIndex).Cells("employee_id").Value
        Me.Cursor = Cursors.WaitCursor
        ' The event fires before the service call, so the organisation names are filled even if
        ' the call below fails.
        RaiseEvent FormBeforeOpenRow(employee_id)
        Try
            wsDataset.uiTrnAbsence_OpenRowHeader(ds, CStr(employee_id), UserName, UserNameweb, UserPassword)
            ' Temp is cleared and refilled rather than replaced, so the bindings made by
            ' BindingStart stay attached to the same table.
            tbl_MstEmployee_Temp.Clear()
            For Each r As DataRow In ds.Tables("tbl_MstEmployee").Rows
                tbl_MstEmployee_Temp.ImportRow(r)
            Next
            ' AcceptChanges marks the imported rows Unchanged. GetChanges in Save and
            ' ConfirmSaveBeforeMove then sees only the user's edits.
            tbl_MstEmployee_Temp.AcceptChanges()
            ' The detail is loaded by the list row's finger id, not by the employee id used for
            ' the header.
            uiTrnAbsence_OpenRowDetil(CStr(DgvMstEmployee.Rows(rowIndex).Cells("employee_fingerid").Value))
        Catch ex As Exception
            ' After an error the After event still fires, the cursor is reset and True is
            ' returned.
            MessageBox.Show(ex.Message, "Absence Transaction: uiTrnAbsence_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        RaiseEvent FormAfterOpenRow(employee_id)
        Me.Cursor = Cursors.Arrow
        Return True
    End Function

    Private Function uiTrnAbsence_OpenRowDetil(ByVal employee_fingerid As String) As Boolean
        Dim ds As New DataSet
        ' The period is the whole chosen month. AddMonths(1).AddDays(-1) gives its last day, for
        ' example day 30 for month 4 or day 29 for month 2 of a leap year.
        DateStart = New Date(CInt(obj_Year.SelectedItem), CInt(obj_Month.SelectedValue), 1)
        DateEnd = DateStart.AddMonths(1).AddDays(-1)
        ' The parts are joined without zero padding, so month 4 day 1 becomes year/4/1.
        result_Start_date = DateStart.Year & "/" & DateStart.Month & "/" & DateStart.Day
        result_End_date = DateEnd.Year & "/" & DateEnd.Month & "/" & DateEnd.Day
        wsDataset.uiTrnAbsence_OpenRowDetil(ds, employee_fingerid, result_Start_date, result_End_date)
        ' As with the header, the table is refilled in place and AcceptChanges leaves no pending
        ' changes.
        tbl_Absence.Clear()
        For Each r As DataRow In ds.Tables("tbl_Absence").Rows
            tbl_Absence.ImportRow(r)
        Next
        tbl_Absence.AcceptChanges()
        ' The grid is rebound because uiTrnAbsence_NewData may have replaced tbl_Absence with a
        ' new table object.
        DgvAbsence.DataSource = tbl_Absence
        tbl_MstEmployee_Temp_Size = clsUtil.GetDataTableSize(tbl_MstEmployee_Temp)
        tbl_Absence_Size = clsUtil.GetDataTableSize(tbl_Absence)
        Return True
    End Function

    ''' <summary>Deletes the opened employee's attendance of the month and drops him from the list.</summary>
    Private Function uiTrnAbsence_DeleteRow(ByVal rowIndex As Integer) As Boolean
        Try
            ' CurrentRows skips rows already marked Deleted. Each remaining row costs one service
            ' call. If a call fails midway, the earlier deletes have already been sent and the
            ' list row stays.
            For Each r As DataRow In tbl_Absence.Select("", "", DataViewRowState.CurrentRows)
                wsDataset.uiTrnAbsence_DeleteRow(CStr(r("absence_id")))
            Next
            ' rowIndex is a grid index, so the row is found through DefaultView, which follows the
            ' order the grid shows.
            tbl_MstEmployee.Rows.Remove(tbl_MstEmployee.DefaultView(rowIndex).Row)
            ' Both tables are emptied and accepted so no pending changes remain to trigger a save
            ' prompt.
            tbl_Absence.Clear()
            tbl_Absence.AcceptChanges()
            tbl_MstEmployee_Temp.Clear()
            tbl_MstEmployee_Temp.AcceptChanges()
        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function

    Private Function uiTrnAbsence_RowDetilAdd() As Boolean
        ' EndCurrentEdit commits the blank row into tbl_Absence as Added. Its employee_fingerid is
        ' set from the header when it is saved.
        BindingContext(tbl_Absence).AddNew()
        BindingContext(tbl_Absence).EndCurrentEdit()
    End Function

    Private Function uiTrnAbsence_RowDetilDelete() As Boolean
        ' Removing a grid row bound to tbl_Absence deletes its DataRow. A saved row is marked
        ' Deleted for the next save, while an unsaved Added row simply disappears.
        If DgvAbsence.CurrentRow IsNot Nothing AndAlso DgvAbsence.CurrentRow.IsNewRow = False Then
            DgvAbsence.Rows.Remove(DgvAbsence.CurrentRow)
        End If
    End Function

    ''' <summary>
    ''' First and Last need at least one row. Prev and Next need a current row away from that edge,
    ''' so with 5 rows and row 4 current, Next does nothing.
    ''' </summary>
    Private Function uiTrnAbsence_First() As Boolean
        If DgvMstEmployee.Rows.Count > 0 Then uiTrnAbsence_MoveTo(0, "first")
    End Function

    Private Function uiTrnAbsence_Prev() As Boolean
        If DgvMstEmployee.CurrentRow IsNot Nothing AndAlso DgvMstEmployee.CurrentRow.Index > 0 Then uiTrnAbsence_MoveTo(DgvMstEmployee.CurrentRow.Index - 1, "previous")
    End Function

    Private Function uiTrnAbsence_Next() As Boolean
        If DgvMstEmployee.CurrentRow IsNot Nothing AndAlso DgvMstEmployee.CurrentRow.Index < DgvMstEmployee.Rows.Count - 1 Then uiTrnAbsence_MoveTo(DgvMstEmployee.CurrentRow.Index + 1, "next")
    End Function

    Private Function uiTrnAbsence_Last() As Boolean
        If DgvMstEmployee.Rows.Count > 0 Then uiTrnAbsence_MoveTo(DgvMstEmployee.Rows.Count - 1, "last")
    End Function

    ''' <summary>Moves to list row index (on the data tab after asking to save changes) and opens it there.</summary>
    Private Sub uiTrnAbsence_MoveTo(ByVal index As Integer, ByVal where As String)
        ' The save prompt appears only on the data tab and only while DATA_ISLOCKED is False.
        If ftabMain.SelectedIndex = 1 AndAlso Not DATA_ISLOCKED Then
            ' Cancel, or a Yes whose save fails, ends the move and the current row stays where it
            ' was.
            If Not uiTrnAbsence_ConfirmSaveBeforeMove("Data has been changed. " & vbCrLf & "Save data changes before move to " & where & " record ?") Then Exit Sub
        End If
        ' Column 1 is the visible Name column. Setting CurrentCell moves CurrentRow, which
        ' FormBeforeOpenRow reads.
        DgvMstEmployee.CurrentCell = DgvMstEmployee.Item(1, index)
        ' On the list tab only the selection moves. The row is opened only on the data tab.
        If ftabMain.SelectedIndex = 1 Then uiTrnAbsence_OpenRow(index)
    End Sub

    ''' <summary>True when the move may go on: nothing changed, No, or Yes and the save went through.</summary>
    Private Function uiTrnAbsence_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean
        ' Pending edits in the bound controls and in the grid are pushed into the tables first,
        ' otherwise GetChanges would not see them.
        BindingContext(tbl_MstEmployee_Temp).EndCurrentEdit()
        DgvAbsence.EndEdit()
        BindingContext(tbl_Absence).EndCurrentEdit()
        If tbl_MstEmployee_Temp.GetChanges() Is Nothing And tbl_Absence.GetChanges() Is Nothing Then Return True
        Select Case MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            Case DialogResult.Yes
                uiTrnAbsence_Save()
                ' Success is judged by tbl_Absence alone. A good save reloads the detail through
                ' OpenRowDetil, which accepts its changes, while a failed save leaves them in
                ' place.
                Return tbl_Absence.GetChanges() Is Nothing
            Case DialogResult.No
                Return True
            Case Else
                Return False
        End Select
    End Function

#End Region

#Region "List"

    ''' <summary>
    ''' Stores the three arguments in the shared fields mdataset, finish and worker.
    ''' </summary>
    Public Sub receiveThread(ByVal mds As System.Data.DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        mdataset = mds
        finish = mfinish
        worker = mworker
    End Sub

    Private Function FormatToolbarList() As Boolean
        bnList.Visible = True
        bnpage.Enabled = True
        bntotalPages.Enabled = True
        ' A page number of 0 is shown as 1.
        If bnList.Items("bnpage").Text = 0 Then
            bnList.Items("bnpage").Text = 1
        End If
        ' With page 1 of 3, Next and Last are enabled and First and Previous are not. With page 3
        ' of 3 it is the other way round.
        bnMoveLastItem.Enabled = CInt(bntotalPages.Text) <> CInt(bnpage.Text)
        bnMoveNextItem.Enabled = bnMoveLastItem.Enabled
        bnMovePreviousItem.Enabled = CInt(bnpage.Text) > 1
        bnMoveFirstItem.Enabled = bnMovePreviousItem.Enabled
    End Function

#End Region

End Class
