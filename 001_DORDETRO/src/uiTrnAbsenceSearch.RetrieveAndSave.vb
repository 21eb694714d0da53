Imports System.Data
Imports System.Data.OleDb
Imports System.Drawing.Printing
Partial Public Class uiTrnAbsenceSearch
    Inherits uiBase

    '----------------------------------------------------
    'data bindings
    '----------------------------------------------------
    Private Function BindingStop() As Boolean
        ' Detaches every employee field from its data source. Run it before BindingStart binds the
        ' same controls again, because adding a second binding for the same Text property throws.
        obj_Employee_id.DataBindings.Clear()
        obj_Employee_name.DataBindings.Clear()
        obj_Employee_personalid.DataBindings.Clear()
        obj_Employee_entrydate.DataBindings.Clear()
        obj_Employee_outdate.DataBindings.Clear()
        obj_Employee_placeofbirthid.DataBindings.Clear()
        obj_Employee_dateofbirth.DataBindings.Clear()
        obj_Employee_gender.DataBindings.Clear()
        obj_Employee_religion.DataBindings.Clear()
        obj_Employee_maritalstatus.DataBindings.Clear()
        obj_Employee_bloodtype.DataBindings.Clear()
        obj_Employee_citizenship.DataBindings.Clear()
        obj_Employee_height.DataBindings.Clear()
        obj_Employee_weight.DataBindings.Clear()
        obj_Employee_jamsostek.DataBindings.Clear()
        obj_Employee_fingerid.DataBindings.Clear()
        obj_Employee_idno.DataBindings.Clear()
        obj_Employee_address1.DataBindings.Clear()
        obj_Employee_address2.DataBindings.Clear()
        obj_Employee_notelp1.DataBindings.Clear()
        obj_Employee_notelp2.DataBindings.Clear()
        obj_Employee_npwp.DataBindings.Clear()
        obj_division_id.DataBindings.Clear()
        obj_department_id.DataBindings.Clear()
        obj_unit_id.DataBindings.Clear()
        obj_grade_id.DataBindings.Clear()
        obj_Race_id.DataBindings.Clear()
        obj_Employee_photo.DataBindings.Clear()
        obj_position_id.DataBindings.Clear()
        obj_Employee_deleted.DataBindings.Clear()
        obj_Employeetype_id.DataBindings.Clear()
        obj_Employeetypedetail_id.DataBindings.Clear()
        obj_Ptkp_id.DataBindings.Clear()
        obj_office_id.DataBindings.Clear()
        obj_company_id.DataBindings.Clear()
        obj_Employee_jamsostekflag.DataBindings.Clear()
        obj_Employee_createdate.DataBindings.Clear()
        obj_Employee_modifyby.DataBindings.Clear()
        obj_Employee_modifydate.DataBindings.Clear()
        obj_Employee_createby.DataBindings.Clear()

        Return True
    End Function

    ''' <summary>
    ''' Binds each employee control's Text to the matching column of tbl_MstEmployee_Temp, so the
    ''' controls show and edit that table's current row. Call BindingStop first when binding again.
    ''' </summary>
    Private Function BindingStart() As Boolean
        obj_Employee_id.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_id"))
        obj_Employee_name.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_name"))
        obj_Employee_personalid.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_personalid"))
        obj_Employee_entrydate.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_entrydate"))
        obj_Employee_outdate.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_outdate"))
        obj_Employee_placeofbirthid.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_placeofbirthid"))
        obj_Employee_dateofbirth.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_dateofbirth"))
        obj_Employee_gender.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_gender"))
        obj_Employee_religion.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_religion"))
        obj_Employee_maritalstatus.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_maritalstatus"))
        obj_Employee_bloodtype.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_bloodtype"))
        obj_Employee_citizenship.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_citizenship"))
        ' Height and weight are bound with formatting on. A DBNull value shows as the null value
        ' 0, numbers use "#,##0.00" (1234.5 shows as "1,234.50"), and OnPropertyChanged writes
        ' each edit back to the table straight away rather than on validation.
        obj_Employee_height.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_height", True, DataSourceUpdateMode.OnPropertyChanged, 0, "#,##0.00"))
        obj_Employee_weight.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_weight", True, DataSourceUpdateMode.OnPropertyChanged, 0, "#,##0.00"))
        obj_Employee_jamsostek.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_jamsostek"))
        obj_Employee_fingerid.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_fingerid"))
        obj_Employee_idno.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_idno"))
        obj_Employee_address1.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_address1"))
        obj_Employee_address2.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_address2"))
        obj_Employee_notelp1.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_notelp1"))
        obj_Employee_notelp2.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_notelp2"))
        obj_Employee_npwp.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_npwp"))
        obj_division_id.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "division_id"))
        obj_department_id.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "department_id"))
        obj_unit_id.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "unit_id"))
        obj_grade_id.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "grade_id"))
        obj_Race_id.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "race_id"))
        obj_Employee_photo.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_photo"))
        obj_position_id.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "position_id"))
        obj_Employee_deleted.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_deleted"))
        obj_Employeetype_id.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employeetype_id"))
        obj_Employeetypedetail_id.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employeetypedetail_id"))
        obj_Ptkp_id.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "ptkp_id"))
        obj_office_id.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "office_id"))
        obj_company_id.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "company_id"))
        obj_Employee_jamsostekflag.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_jamsostekflag"))
        obj_Employee_createdate.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_createdate"))
        obj_Employee_modifyby.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_modifyby"))
        obj_Employee_modifydate.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_modifydate"))
        obj_Employee_createby.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_createby"))

        Return True
    End Function

    ''' <summary>
    ''' Builds a WHERE-style filter from the date range and the checked search options, then fills
    ''' tbl_Absence with one page of results and updates the paging toolbar. Returns the default
    ''' False on every path, including errors and a page size of zero or less.
    ''' </summary>
    Private Function uiTrnOvertime_Retrieve() As Boolean
        Dim iTotalData As Integer
        Dim iRow As Integer = 0
        Dim strSQL As String
        strSQL = ""
        Dim strFilter As String
        Dim strRef As String = ""
        Dim xFilter As String = ""
        Dim cmb As String
        cmb = cmbFilter.Text
        Dim obj_Office As New TextBox

        Dim obj_AbsenceDate As New DateTimePicker

        ' The date parts go into form fields, which the next lines join into year/month/day
        ' strings.
        day_start = obj_Start_Date.Value.Day()
        month_start = obj_Start_Date.Value.Month()
        year_start = obj_Start_Date.Value.Year()

        day_end = obj_end_date.Value.Day()
        month_end = obj_end_date.Value.Month()
        year_end = obj_end_date.Value.Year()

        ' Month and day are not zero-padded, so the third month of a year becomes "3", not "03",
        ' in the filter text.
        result_Start_date = year_start & "/" & month_start & "/" & day_start
        result_End_date = year_end & "/" & month_end & "/" & day_end

        ' The date range is the base condition. Every later option is ANDed onto it, and BETWEEN
        ' includes both end dates.
        strFilter = " absence_Date between '" & result_Start_date & "'" & " and " & "'" & result_End_date & "'"

        ' The text filter applies only when chkID is checked, and only for the four exact combo
        ' captions below. Any other caption adds nothing. Finger ID goes through RefParser, and
        ' the other three go through RefParserLike.
        If chkID.Checked = True Then
            If cmb = "Finger ID" Then
                strRef = clsUtil.RefParser("employee_fingerid", txtFilter)
                ' The first condition to be added starts from strFilter. Each later one is
                ' appended to the filter built so far, so all checked conditions end up joined by
                ' AND.
                If xFilter = "" Then
                    xFilter = strFilter & " AND  (" & strRef & ") "
                Else
                    xFilter = xFilter & " AND  (" & strRef & ") "
                End If
            End If

            If cmb = "Employee Name" Then
                strRef = clsUtil.RefParserLike("employee_name", txtFilter)
                If xFilter = "" Then
                    xFilter = strFilter & " AND  (" & strRef & ") "
                Else
                    xFilter = xFilter & " AND  (" & strRef & ") "
                End If
            End If

            If cmb = "NIK" Then
                strRef = clsUtil.RefParserLike("employee_personalid", txtFilter)
                If xFilter = "" Then
                    xFilter = strFilter & " AND  (" & strRef & ") "
                Else
                    xFilter = xFilter & " AND  (" & strRef & ") "
                End If
            End If

            If cmb = "Absence Code" Then
                strRef = clsUtil.RefParserLike("absence_code", txtFilter)
                If xFilter = "" Then
                    xFilter = strFilter & " AND  (" & strRef & ") "
                Else
                    xFilter = xFilter & " AND  (" & strRef & ") "
                End If
            End If

            If txtFilter.Text = "" Then
                strSQL = ""
            End If

        End If
        ' RefParser takes a text box here, so the selected combo value is copied into the
        ' throwaway obj_Office TextBox. Each later block overwrites its Text before parsing, so
        ' reusing it for division, department and unit is safe.
        If chkSearchOffice.Checked = True Then
            If cboSearchOffice.SelectedValue = "0" Then
                obj_Office.Text = "0"
            Else
                obj_Office.Text = cboSearchOffice.SelectedValue
            End If
            strRef = clsUtil.RefParser("office_id", obj_Office)
            If xFilter = "" Then
                xFilter = strFilter & " AND  (" & strRef & ") "
            Else
                xFilter = xFilter & " AND  (" & strRef & ") "
            End If
        End If

        If chkSearchDivision.Checked = True Then
            If cboSearchDivision.SelectedValue = "0" Then
                obj_Office.Text = "0"
            Else
                obj_Office.Text = cboSearchDivision.SelectedValue
            End If
            strRef = clsUtil.RefParser("division_id", obj_Office)
            If xFilter = "" Then
                xFilter = strFilter & " AND  (" & strRef & ") "
            Else
                xFilter = xFilter & " AND  (" & strRef & ") "
            End If
        End If

        If chkSearchDepartment.Checked = True Then
            If cboSearchDepartment.SelectedValue = "0" Then
                obj_Office.Text = "0"
            Else
                obj_Office.Text = cboSearchDepartment.SelectedValue
            End If
            strRef = clsUtil.RefParser("department_id", obj_Office)
            If xFilter = "" Then
                xFilter = strFilter & " AND  (" & strRef & ") "
            Else
                xFilter = xFilter & " AND  (" & strRef & ") "
            End If
        End If

        If chkSearchUnit.Checked = True Then
            If cboSearchUnit.SelectedValue = "0" Then
                obj_Office.Text = "0"
            Else
                obj_Office.Text = cboSearchUnit.SelectedValue
            End If
            strRef = clsUtil.RefParser("unit_id", obj_Office)
            If xFilter = "" Then
                xFilter = strFilter & " AND  (" & strRef & ") "
            Else
                xFilter = xFilter & " AND  (" & strRef & ") "
            End If
        End If
        ' This code filter reads txtFilterAbsence, not txtFilter. If the combo's "Absence Code"
        ' option is also active, both absence_code conditions are ANDed.
        If ckCode.Checked = True Then
            strRef = clsUtil.RefParser("absence_code", txtFilterAbsence)
            If xFilter = "" Then
                xFilter = strFilter & " AND  (" & strRef & ") "
            Else
                xFilter = xFilter & " AND  (" & strRef & ") "
            End If
        End If
        ' When no option was checked, the filter is the date range alone.
        If xFilter = "" Then
            xFilter = strFilter
        Else
            xFilter = xFilter
        End If
        strSQL = xFilter

        ' The table is cleared before the page-size check. An early exit therefore leaves the
        ' bound grid empty.
        tbl_Absence.Clear()

        Try
            ' Page holds the page size taken from the bnrow box. A value of zero or less stops
            ' here, before any fetch.
            Page = Me.bnrow.Text
            If Page <= 0 Then
                Exit Function
            End If

            ' Passes the filter, the current page number from bnpage and the page size, so only
            ' that page's rows come back into tbl_Absence.
            DataFillPage(tbl_Absence, "absTrnAbsenceSearch2_SelectWS", strSQL, Me.bnpage.Text, Page, _CHANNEL)

            If tbl_Absence.Rows.Count > 0 Then
                ' The total match count is read from the "rows" column of the first returned row.
                ' With no rows it stays 0.
                iTotalData = Me.tbl_Absence.Rows(0).Item("rows")
            End If

            Me.DgvMstAbsence.DataSource = (Me.tbl_Absence)

            ' Pages are rounded up. For example, 45 rows with 20 per page gives 45 Mod 20 = 5, so
            ' Floor(2.25) + 1 = 3. With 40 rows, 40 Mod 20 = 0, so 40 / 20 = 2. Zero rows gives 0.
            Me.bntotalPages.Text = IIf(iTotalData Mod Page > 0, Math.Floor(iTotalData / Page) + 1, iTotalData / Page)

            Me.FormatToolbarList()

        Catch ex As Exception
            ' Errors are only shown to the user. Nothing is rethrown, and the grid keeps whatever
            ' the table holds.
            MsgBox(ex.Message)
        End Try
    End Function


    ''' <summary>
    ''' Stores the dataset and the two flags in form fields for other code in this class to read. It
    ''' performs no work itself.
    ''' </summary>
    Public Sub receiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        mdataset = mds
        finish = mfinish
        worker = mworker
    End Sub
    ''' <summary>
    ''' Makes the paging toolbar visible and sets the navigation buttons from the current page and
    ''' the page count. CInt throws if either box holds non-numeric text.
    ''' </summary>
    Private Function FormatToolbarList() As Boolean
        Me.bnList.Visible = True
        Me.bnpage.Enabled = True
        Me.bntotalPages.Enabled = True
        Me.bnRefresh.Enabled = True

        ' A page of 0 is shown as 1, so the comparisons below never treat page 0 as a real page.
        If Me.bnList.Items("bnpage").Text = 0 Then
            Me.bnList.Items("bnpage").Text = 1
        End If

        ' On the last page, Next and Last are turned off. For example, with 3 pages and the page
        ' box at 3, only First and Previous remain active.
        If CInt(Me.bntotalPages.Text) = CInt(Me.bnpage.Text) Then
            Me.bnMoveLastItem.Enabled = False
            Me.bnMoveNextItem.Enabled = False
            Me.bnMoveLastItem.Enabled = False

        Else
            Me.bnMoveLastItem.Enabled = True
            Me.bnMoveNextItem.Enabled = True
            Me.bnMoveLastItem.Enabled = True

        End If

        ' First and Previous are enabled only past page 1.
        If CInt(Me.bnpage.Text) > 1 Then
            Me.bnMovePreviousItem.Enabled = True
            Me.bnMoveFirstItem.Enabled = True
        Else
            Me.bnMovePreviousItem.Enabled = False
            Me.bnMoveFirstItem.Enabled = False
        End If
    End Function
    ''' <summary>
    ''' Commits pending edits, sends the overtime detail changes to the web service with the
    ''' employee key, then refreshes the master list and reloads the detail. FormBeforeSave and
    ''' FormAfterSave bracket the work on every path, and FormAfterSave reports SaveSuccess,
    ''' SaveError or Nochanges.
    ''' </summary>
    Private Function uiTrnOvertime_Save() As Boolean

        'Data Access
        Dim oConn As OleDbConnection = New OleDbConnection(DSN)
        Dim oTrans As OleDbTransaction

        Dim KeyValue As Object = New Object
        Dim iRow As Integer = 0

        Dim DsHRMS As New DataSet
        Me.Cursor = Cursors.WaitCursor

        Dim SaveResult As FormSaveResult

        'obj Save Handler
        RaiseEvent FormBeforeSave(KeyValue)

        ' EndCurrentEdit pushes any value still being typed in a bound control into the table.
        ' Without it, GetChanges would miss the last edit.
        Me.BindingContext.Item(tbl_MstEmployee_Temp).EndCurrentEdit()

        'Get the change from DataSet
        Dim dt_Temp As DataTable = tbl_MstEmployee_Temp.GetChanges

        'End the edit in the DataGridView
        DgvAbsenceovertime.EndEdit()
        ' The grid edit is ended first and then the binding edit, so a cell being edited is
        ' counted in the detail changes.
        Me.BindingContext.Item(tbl_Absenceovertime).EndCurrentEdit()
        Dim dt_AbsenceOvertime As DataTable = tbl_Absenceovertime.GetChanges

        'Check for any changes
        If Not (dt_Temp Is Nothing) Or Not (dt_AbsenceOvertime Is Nothing) Then
            Dim eAction As DataRowState
            Dim bResult As Boolean
            Try
                'Get the state for the very first row
                'Decide the action apply to the other table
                eAction = tbl_MstEmployee_Temp.Rows(0).RowState
                ' This assumes tbl_MstEmployee_Temp holds at least one row. Its first row's state
                ' chooses how the master list is updated, and its employee_id is the key sent with
                ' the save. An empty table throws and ends in the error branch.
                KeyValue = tbl_MstEmployee_Temp.Rows(0).Item("employee_id")
                If Not dt_AbsenceOvertime Is Nothing Then
                    For iRow = 0 To tbl_Absenceovertime.Rows.Count - 1
                        If tbl_Absenceovertime.Rows(iRow).RowState = DataRowState.Added Then
                            ' Only newly added detail rows get the master's finger ID. Existing
                            ' rows keep theirs.
                            tbl_Absenceovertime.Rows(iRow).Item("employee_fingerid") = tbl_MstEmployee_Temp.Rows(0).Item("employee_fingerid")
                        End If
                    Next
                    ' The changes are taken again because the finger IDs were written after the
                    ' first GetChanges. The earlier copy would lack them.
                    dt_AbsenceOvertime = tbl_Absenceovertime.GetChanges
                    DsHRMS.Tables.Add(dt_AbsenceOvertime)
                    ' The detail changes are renamed in DsHRMS. Only these detail changes go into
                    ' the dataset. The master row itself is identified only by KeyValue.
                    DsHRMS.Tables(DsHRMS.Tables.Count - 1).TableName = "tbl_Absenceovertime_Temp"
                End If

                'Save the dataset
                bResult = wsDataset.uiTrnOvertime_Save(DsHRMS, KeyValue, UserName)
                ' A False result from the service is turned into an exception, so it takes the
                ' same error path as a thrown failure.
                If Not bResult Then
                    Throw New Exception("Cannot Save Data")
                End If

                'Update the Mastertable
                'Differ by the RowState of the master row
                If eAction = DataRowState.Added Then
                    'If the State of the record is Added then
                    'Just update the data
                    tbl_MstEmployee.Merge(tbl_MstEmployee_Temp)
                    ' After a new master row is merged in, the binding position moves to the end
                    ' of the list.
                    Me.BindingContext(tbl_MstEmployee).Position = Me.BindingContext(tbl_MstEmployee).Count
                ElseIf eAction = DataRowState.Modified Then
                    Dim i As Integer

                    'If the edit occur, the just remove the old row and
                    'Add the New Row
                    i = Me.BindingContext(tbl_MstEmployee).Position
                    ' For an edited master, the row at the current binding position is removed and
                    ' the edited copy is merged in, then the position moves to the end. Any other
                    ' row state leaves tbl_MstEmployee untouched.
                    tbl_MstEmployee.Rows.RemoveAt(i)
                    tbl_MstEmployee.Merge(tbl_MstEmployee_Temp)
                    Me.BindingContext(tbl_MstEmployee).Position = Me.BindingContext(tbl_MstEmployee).Count

                End If

                ' Accepting the temp table's changes means the next save finds no master changes
                ' unless the user edits again. The detail is then reloaded by the saved finger ID.
                tbl_MstEmployee_Temp.AcceptChanges()
                uiTrnOvertime_OpenRowDetil(CStr(tbl_MstEmployee_Temp.Rows(0)("employee_fingerid")))
                SaveResult = uiBase.FormSaveResult.SaveSuccess

                If True Then MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                ' Any failure in the try block, including the service returning False, lands here
                ' as SaveError with the message shown.
                SaveResult = uiBase.FormSaveResult.SaveError

                'data Cannot Be Saved
                MessageBox.Show("Data Cannot Be Saved" & Chr(13) & Chr(10) & _
                ex.Message, _
                mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)

            Finally
            End Try
        Else
            ' Nochanges is reported when neither the master nor the detail has pending changes. No
            ' service call is made.
            SaveResult = uiBase.FormSaveResult.Nochanges

            If True Then MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        ' FormAfterSave is raised on every path with the key, which stays the initial empty object
        ' when nothing was saved or the failure came before the key was read.
        RaiseEvent FormAfterSave(KeyValue, SaveResult)

        Me.Cursor = Cursors.Arrow

    End Function

End Class
