Option Strict Off
Option Explicit On
Imports System.Data.Odbc
Imports System.Data.OleDb
Partial Public Class uiTrnAbsence
    Inherits DORDETRO.uiBase

    'variabel paging


    Private Function BindingStart() As Boolean

        ' Every detail control binds to tbl_MstEmployee_Temp, so they all follow that table's
        ' binding position, which holds the one opened header row. Callers must run BindingStop
        ' first, as the load handler does.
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

        ' Formatting is on, so DBNull shows as 0 and 1234.5 shows as "1,234.50". OnPropertyChanged
        ' writes each change back to the table as it is typed.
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

        ' These id boxes show raw ids, while FormBeforeOpenRow fills the matching name boxes from
        ' the list row.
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

        ' The function always returns True.
        BindingStart = True

    End Function


    Private Function uiTrnAbsence_NewData() As Boolean

        ' FormBeforeNew fires before anything is cleared.
        RaiseEvent FormBeforeNew()

        tbl_MstEmployee_Temp.Clear()
        tbl_Absence.Clear()

        ' tbl_Absence becomes a new table object here, so the grid is rebound just below and later
        ' loads import into this new table.
        tbl_Absence = clsDataset.CreateTblAbsence
        ' New detail rows start with finger id 0. Save replaces it on Added rows with the header's
        ' finger id.
        tbl_Absence.Columns("employee_fingerid").DefaultValue = 0
        Me.DgvAbsence.DataSource = tbl_Absence

        Me.BindingContext(tbl_MstEmployee_Temp).EndCurrentEdit()
        Try
            ' The blank header row is committed as Added. Save reads this state from Rows(0) and
            ' then appends the header to the list.
            Me.BindingContext(tbl_MstEmployee_Temp).AddNew()
            Me.BindingContext(tbl_MstEmployee_Temp).EndCurrentEdit()

            Me.BindingContext(tbl_Absence).EndCurrentEdit()


            ' Sizes are taken from the fresh, empty tables.
            tbl_MstEmployee_Temp_Size = clsUtil.GetDataTableSize(tbl_MstEmployee_Temp)
            tbl_Absence_Size = clsUtil.GetDataTableSize(tbl_Absence)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function

    Private Function uiTrnAbsence_Retrieve() As Boolean

        Dim Total_Rows As Integer
        Dim SQL As String = ""
        Dim SQLExec As String
        Dim filtered_str As String = ""
        Dim default_sql As String = ""
        Dim refer As String
        Dim temp_period As String
        Dim txtTemp As New TextBox
        Dim dtpTemp As New DateTimePicker
        Dim rowPerPage As Int32 = 0
        Dim latestPage As String = ""

        ' The filter choice decides which column the text filter applies to.
        temp_period = Me.cmbFilter.Text

        ' Month and year are kept as text and put straight into the SQL condition.
        month_start = CType(obj_Month.SelectedValue, String)
        year_start = CType(obj_Year.SelectedItem, String)

        'ketika employee_outdate diisi - next period

        default_sql = "cast(employee_fingerid as bigint) in (select cast(employee_fingerid as bigint) from transaction_absence where absence_Date between " & _
        "dbo.f_absenceperiod(cast(" & month_start & " as int),cast(" & year_start & " as int),'start date') and " & _
        "dbo.f_absenceperiod(cast(" & month_start & " as int),cast(" & year_start & " as int),'end date'))"


        ' The base condition keeps only employees who have attendance rows between the start and
        ' end dates that dbo.f_absenceperiod gives for the chosen month and year.
        SQLExec = default_sql
        ' The text filter applies only when chkID is checked, and only for the three choices
        ' tested below. Any other choice adds nothing.
        If chkID.Checked = True Then '1 atau 0   
            If temp_period = "Finger ID" Then 'employee_personalid
                refer = clsUtil.RefParser("employee_fingerid", txtFilter)
                ' SQLExec already holds default_sql, so the Else branch is the one taken and each
                ' condition is added with AND.
                If SQLExec = "" Then
                    SQLExec = default_sql & " AND  (" & refer & ") "
                Else
                    SQLExec = SQLExec & " AND  (" & refer & ") "
                End If
            End If

            If temp_period = "Employee Name" Then 'employee_name
                refer = clsUtil.RefParserLike("employee_name", txtFilter)
                If SQLExec = "" Then
                    SQLExec = default_sql & " AND  (" & refer & ") "
                Else
                    SQLExec = SQLExec & " AND  (" & refer & ") "
                End If
            End If

            If temp_period = "NIK" Then 'NIK
                refer = clsUtil.RefParserLike("employee_personalid", txtFilter)
                If SQLExec = "" Then
                    SQLExec = default_sql & " AND  (" & refer & ") "
                Else
                    SQLExec = SQLExec & " AND  (" & refer & ") "
                End If
            End If

            If txtFilter.Text = "" Then 'kosong
                SQL = ""
            End If
        End If

        ' The combo value goes into the spare txtTemp box because RefParser takes a TextBox. With
        ' office and unit both checked, the result is the base condition AND (office condition)
        ' AND (unit condition).
        If chkSearchOffice.Checked = True Then
            If cboSearchOffice.SelectedValue = "0" Then
                txtTemp.Text = "0"
            Else
                txtTemp.Text = CType(cboSearchOffice.SelectedValue, String)
            End If
            refer = clsUtil.RefParser("office_id", txtTemp)
            If SQLExec = "" Then
                SQLExec = default_sql & " AND  (" & refer & ") "
            Else
                SQLExec = SQLExec & " AND  (" & refer & ") "
            End If
        End If

        ' Division, department and unit repeat the office pattern, each adding its own AND
        ' condition.
        If chkSearchDivision.Checked = True Then
            If cboSearchDivision.SelectedValue = "0" Then
                txtTemp.Text = "0"
            Else
                txtTemp.Text = CType(cboSearchDivision.SelectedValue, String)
            End If
            refer = clsUtil.RefParser("division_id", txtTemp)
            If SQLExec = "" Then
                SQLExec = default_sql & " AND  (" & refer & ") "
            Else
                SQLExec = SQLExec & " AND  (" & refer & ") "
            End If
        End If

        If chkSearchDepartment.Checked = True Then
            If cboSearchDepartment.SelectedValue = "0" Then
                txtTemp.Text = "0"
            Else
                txtTemp.Text = CType(cboSearchDepartment.SelectedValue, String)
            End If
            refer = clsUtil.RefParser("department_id", txtTemp)
            If SQLExec = "" Then
                SQLExec = default_sql & " AND  (" & refer & ") "
            Else
                SQLExec = SQLExec & " AND  (" & refer & ") "
            End If
        End If

        If chkSearchUnit.Checked = True Then
            If cboSearchUnit.SelectedValue = "0" Then
                txtTemp.Text = "0"
            Else
                txtTemp.Text = CType(cboSearchUnit.SelectedValue, String)
            End If
            refer = clsUtil.RefParser("unit_id", txtTemp)
            If SQLExec = "" Then
                SQLExec = default_sql & " AND  (" & refer & ") "
            Else
                SQLExec = SQLExec & " AND  (" & refer & ") "
            End If
        End If

        ' The finished condition is the one sent to the paged query.
        SQL = SQLExec

        ' The list is cleared before the Try, so after an error or a rows-per-page value of 0 or
        ' less it stays empty.
        tbl_MstEmployee.Clear()
        Try
            ' Non-numeric text in bnrow throws here, and the catch below shows the message.
            Page = CType(Me.bnrow.Text, Integer)

            ' Exit Try skips loading, so the page count is left as it was.
            If Page <= 0 Then
                Exit Try
            End If

            ' The filter is sent with the page number from bnpage and Page rows per page.
            DataFillPage(tbl_MstEmployee, "absTrnAbsenceSearch_SelectWS", SQL, CInt(Me.bnpage.Text), Page, _CHANNEL)
            If tbl_MstEmployee.Rows.Count > 0 Then
                ' Each returned row carries the total match count in its rows column. An empty
                ' page leaves Total_Rows at 0.
                Total_Rows = CType(tbl_MstEmployee.Rows(0)("rows"), Int32)
            End If

            Me.DgvMstEmployee.DataSource = tbl_MstEmployee
            ' This rounds up: 45 rows at 20 per page gives 45 Mod 20 = 5, so Floor(2.25) + 1 = 3
            ' pages, while 40 rows gives exactly 2.
            Me.bntotalPages.Text = IIf(Total_Rows Mod Page > 0, (Math.Floor(Total_Rows / Page) + 1), (Total_Rows / Page))
            FormatToolbarList()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    Private Sub bnMoveNextItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveNextItem.Click
        '//INFO: action when user clicks move next command

        Me.bnMoveNextItem.Enabled = False
        ' The button is disabled while the page loads and re-enabled in Finally. Errors are
        ' swallowed.
        Try
            ' The page moves forward only while it is below the total page count.
            If CType(Me.bnpage.Text, Integer) < CType(Me.bntotalPages.Text, Integer) Then
                Me.bnpage.Text = CType(Me.bnpage.Text, Integer) + 1
                uiTrnAbsence_Retrieve()
            End If
        Catch ex As Exception

        Finally
            Me.bnMoveNextItem.Enabled = True
        End Try
    End Sub

    Private Sub bnMovePreviousItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMovePreviousItem.Click
        '//INFO: action when user clicks move previous command

        Me.bnMovePreviousItem.Enabled = False
        Try
            ' The page moves back only while it is above 1.
            If CType(Me.bnpage.Text, Integer) > 1 Then
                Me.bnpage.Text = CType(Me.bnpage.Text, Integer) - 1
                uiTrnAbsence_Retrieve()
            End If
        Catch ex As Exception

        Finally
            Me.bnMovePreviousItem.Enabled = True
        End Try
    End Sub

    Private Sub bnMoveLastItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveLastItem.Click
        '//INFO: action when user clicks move last command
        Me.bnMoveLastItem.Enabled = False
        Try
            ' The page jumps to the total page count and reloads.
            Me.bnpage.Text = CType(Me.bntotalPages.Text, Integer)
            uiTrnAbsence_Retrieve()
        Catch ex As Exception

        Finally
            Me.bnMoveLastItem.Enabled = True
        End Try
    End Sub


    Private Sub bnMoveFirstItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveFirstItem.Click
        '//INFO: action when user clicks move first command
        Me.bnMoveFirstItem.Enabled = False
        Try
            ' The page jumps to 1 and reloads.
            Me.bnpage.Text = 1
            uiTrnAbsence_Retrieve()
        Catch ex As Exception

        Finally
            Me.bnMoveFirstItem.Enabled = True
        End Try
    End Sub

    Private Function uiTrnAbsence_Save() As Boolean
        Dim cnTemp As OleDbConnection = New OleDbConnection(DSN)
        Dim trSave As OleDbTransaction
        Dim employee_id As Object = New Object
        Dim status As Integer = 0
        Dim dsChecked As DataSet = New DataSet

        Dim DtChanges_TblMstEmployee_Temp As DataTable
        Dim DtChanges_TblAbsence As DataTable

        '//INFO: temporary change mouse icon to hourglass
        Me.Cursor = Cursors.WaitCursor

        ' FormBeforeSave gets a new empty object, because the finger id is read only later.
        RaiseEvent FormBeforeSave(employee_id)

        ' Pending edits are committed before GetChanges, or the latest typing would be missed.
        BindingContext(tbl_MstEmployee_Temp).EndCurrentEdit()
        DtChanges_TblMstEmployee_Temp = tbl_MstEmployee_Temp.GetChanges()
        DgvAbsence.EndEdit()
        BindingContext(tbl_Absence).EndCurrentEdit()

        '//INFO: retrieve tbl_Absence DataTable changes into DataChanges datatable object
        DtChanges_TblAbsence = tbl_Absence.GetChanges()

        Dim ChangeStatus As DataRowState
        Dim result As FormSaveResult
        Dim key_value As Object
        Dim i As Integer
        Dim afterUpdate_rowposition As Integer

        ' Saving goes ahead if either the header or the detail has changes.
        If Not DtChanges_TblMstEmployee_Temp Is Nothing Or Not DtChanges_TblAbsence Is Nothing Then
            Try

                ' The header is assumed to be Rows(0). If it is missing, this throws and the catch
                ' reports the save as failed.
                ChangeStatus = tbl_MstEmployee_Temp.Rows(0).RowState
                ' From here on, employee_id holds the header's finger id. It is sent to the
                ' service and passed to FormAfterSave.
                employee_id = tbl_MstEmployee_Temp.Rows(0)("employee_fingerid")
                Dim date_effective As String = Nothing

                If Not DtChanges_TblAbsence Is Nothing Then
                    ' Only Added rows get the header's finger id, replacing the 0 default from
                    ' NewData.
                    For i = 0 To tbl_Absence.Rows.Count - 1
                        If tbl_Absence.Rows(i).RowState = DataRowState.Added Then
                            tbl_Absence.Rows(i)("employee_fingerid") = employee_id
                        End If
                    Next
                    ' Changes are read again after stamping so the copy carries the finger id.
                    ' GetChanges gives a table with no DataSet, so it can be added to dsChecked.
                    DtChanges_TblAbsence = tbl_Absence.GetChanges()
                    dsChecked.Tables.Add(DtChanges_TblAbsence)
                    ' The service receives the detail changes under the name tbl_Absence_Temp.
                    dsChecked.Tables(dsChecked.Tables.Count - 1).TableName = "tbl_Absence_Temp"

                End If

                ' dsChecked holds only detail changes. If only the header changed, it goes out
                ' with no tables.
                Dim saveOK As Boolean = wsDataset.uiTrnAbsence02_Save(dsChecked, CStr(employee_id), UserName)
                If Not saveOK Then
                    Throw New Exception("Cannot Save Data")
                End If

                ' For a new header, the row is merged into the list. Setting Position to Count
                ' moves the binding to the last row, because the position is limited to the valid
                ' range.
                If ChangeStatus = DataRowState.Added Then

                    tbl_MstEmployee.Merge(tbl_MstEmployee_Temp)
                    Me.BindingContext(tbl_MstEmployee).Position = Me.BindingContext(tbl_MstEmployee).Count

                ElseIf ChangeStatus = DataRowState.Modified Then

                    ' For an edited header, the list's current row is removed and the merged
                    ' header takes its place at the end.
                    afterUpdate_rowposition = Me.BindingContext(tbl_MstEmployee).Position
                    tbl_MstEmployee.Rows.Remove(CType(Me.BindingContext(tbl_MstEmployee).Current, DataRowView).Row)
                    tbl_MstEmployee.Merge(tbl_MstEmployee_Temp)
                    Me.BindingContext(tbl_MstEmployee).Position = Me.BindingContext(tbl_MstEmployee).Count
                End If

                ' Accepting the header's changes stops it from counting as changed on the next
                ' check.
                tbl_MstEmployee_Temp.AcceptChanges()
                ' Reloading the detail accepts tbl_Absence, which is how
                ' uiTrnAbsence_ConfirmSaveBeforeMove recognises a successful save.
                uiTrnAbsence_OpenRowDetil(CStr(employee_id))
                result = FormSaveResult.SaveSuccess

                If True Then
                    MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            Catch ex As Exception
                ' After a failure both tables keep their changes, so the save can be tried again.
                result = FormSaveResult.SaveError
                MessageBox.Show("Data Cannot Be Saved" & vbCrLf & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally

            End Try
        Else
            ' With nothing changed, the user still sees a message and the result is Nochanges.
            result = FormSaveResult.Nochanges
            If True Then
                MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        End If

        RaiseEvent FormAfterSave(employee_id, result)

        '//INFO: temporary change mouse icon to default
        Me.Cursor = Cursors.Arrow
    End Function

    Private Function uiTrnAbsence_Print() As Boolean

    End Function

    Private Function uiTrnAbsence_Delete() As Boolean
        '//INFO: delete one record from data source and save the deletion to database
        Dim answer As String = ""
        Dim employee_id As Object = New Object

        '//INFO: temporary change mouse icon to hourglass
        Me.Cursor = Cursors.WaitCursor

        ' The delete events get a new empty object, not the row's id.
        RaiseEvent FormBeforeDelete(employee_id)
        '//INFO: temporary change mouse icon to hourglass
        Me.Cursor = Cursors.WaitCursor

        ' Nothing happens without a current list row. A Yes deletes that row's month of attendance
        ' and removes it from the list.
        If Not (DgvMstEmployee.CurrentRow Is Nothing) Then
            answer = MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If answer = DialogResult.Yes Then
                uiTrnAbsence_DeleteRow(DgvMstEmployee.CurrentRow.Index)
            End If
        End If
        RaiseEvent FormAfterDelete(employee_id)

        '//INFO: temporary change mouse icon to default
        Me.Cursor = Cursors.Arrow
    End Function

End Class
