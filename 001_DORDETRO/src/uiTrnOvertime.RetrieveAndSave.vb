' Loads, pages and saves the employee list behind the overtime form. uiTrnOvertime_Retrieve builds
' a SQL filter limited to employees with absence records in the chosen month and year, and adds
' any checked filters. It fills one page into tbl_MstEmployee and works out the page count, and
' FormatToolbarList then sets the navigator buttons from that count. BindingStart ties the detail
' controls to tbl_MstEmployee_Temp; WinForms throws if the same Text property is bound twice, so
' it must run only once per form. uiTrnOvertime_Save takes pending edits from that temp table and
' the overtime grid, sends the detail changes to the web service, then merges the saved row back
' into the list and reloads its detail.
Imports System.Data.OleDb
Imports System.Data.SqlClient


Partial Public Class uiTrnOvertime
    Inherits DORDETRO.uiBase

#Region "Standard Template"

#Region "Public Types"

#End Region

#Region "Private Variables"
#End Region


#Region "Standard Form Postioning and Bindings"

	''' <summary>
	''' Each control's Text is bound to a column of tbl_MstEmployee_Temp, so the controls show that
	''' table's current row and edits flow back into it, which is where uiTrnOvertime_Save reads its
	''' changes.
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
		' Formatting is on and the value writes back on every property change; a null shows as 0,
		' and a value such as 1234.5 shows as "1,234.50".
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

#Region "Standard Toolbar Rotine"

	Private Function uiTrnOvertime_Retrieve() As Boolean
		Dim currPage As Integer = 0
        Dim sqlQuery As String

        Dim pagingQuery As String = ""
        Dim finalquery As String = ""
		Dim RefQuery As String = ""
		Dim filterName As String = cmbFilter.Text
		Dim tb As TextBox = New TextBox
		Dim dtp As DateTimePicker = New DateTimePicker
		Dim totalRow As Integer

		' These values go into the month_start and year_start fields, so the last period searched
		' stays available to the rest of the form.
		month_start = obj_Month.SelectedValue
		year_start = obj_tahun.SelectedItem

		' Single quotes are doubled so each value becomes one SQL string literal; a month value of
		' 3 becomes '3', which the query then casts to int.
		Dim monthLiteral As String = "'" & Replace(month_start, "'", "''") & "'"
		Dim yearLiteral As String = "'" & Replace(year_start, "'", "''") & "'"

		' Base condition: the employee's finger id must appear in transaction_absence between the
		' start and end dates that dbo.f_absenceperiod returns for the month and year. Both sides
		' are cast to bigint, so ids that differ only in leading zeros still match.
		sqlQuery = "cast(employee_fingerid as bigint) in (select cast(employee_fingerid as bigint) from transaction_absence where absence_Date between dbo.f_absenceperiod(cast(" + monthLiteral + " as int),cast(" + yearLiteral + " as int),'start date')" + _
							" and dbo.f_absenceperiod(cast(" + monthLiteral + " as int),cast(" + yearLiteral + " as int),'end date'))"

		' finalquery starts as the non-empty base condition, so each filter below is appended to
		' it with AND.
		finalquery = sqlQuery
		If chkID.Checked = True Then

			' Only the filter named in cmbFilter applies: finger id uses RefParser, while name and
			' NIK use RefParserLike on txtFilter.
			If filterName = "Finger ID" Then
				RefQuery = clsUtil.RefParser("employee_fingerid", txtFilter)
				If finalquery = "" Then
					finalquery = sqlQuery + " AND  (" & RefQuery & ") "
				Else
					finalquery += " AND  (" & RefQuery & ") "
				End If
			End If

			If filterName = "Employee Name" Then
				RefQuery = clsUtil.RefParserLike("employee_name", txtFilter)
				If finalquery = "" Then
					finalquery = sqlQuery + " AND  (" & RefQuery & ") "
				Else
					finalquery += " AND  (" & RefQuery & ") "
				End If
			End If

			If filterName = "NIK" Then
				RefQuery = clsUtil.RefParserLike("employee_personalid", txtFilter)
				If finalquery = "" Then
					finalquery = sqlQuery + " AND  (" & RefQuery & ") "
				Else
					finalquery += " AND  (" & RefQuery & ") "
				End If
			End If

			If txtFilter.Text = "" Then
				pagingQuery = ""
			End If

		End If

		' The scratch TextBox tb carries the selected combo value into RefParser. It is reused for
		' office, division, department and unit, and each filter overwrites it only after the
		' previous RefParser call has read it.
		If chkSearchOffice.Checked = True Then
			If cboSearchOffice.SelectedValue = "0" Then
				tb.Text = "0"
			Else
				tb.Text = cboSearchOffice.SelectedValue
			End If
			RefQuery = clsUtil.RefParser("office_id", tb)
			If finalquery = "" Then
				finalquery = sqlQuery + " AND  (" & RefQuery & ") "
			Else
				finalquery += " AND  (" & RefQuery & ") "
			End If
		End If

		If chkSearchDivision.Checked = True Then
			If cboSearchDivision.SelectedValue = "0" Then
				tb.Text = "0"
			Else
				tb.Text = cboSearchDivision.SelectedValue
			End If
			RefQuery = clsUtil.RefParser("division_id", tb)
			If finalquery = "" Then
				finalquery = sqlQuery + " AND  (" & RefQuery & ") "
			Else
				finalquery += " AND  (" & RefQuery & ") "
			End If
		End If
		If chkSearchDepartment.Checked = True Then
			If cboSearchDepartment.SelectedValue = "0" Then
				tb.Text = "0"
			Else
				tb.Text = cboSearchDepartment.SelectedValue
			End If
			RefQuery = clsUtil.RefParser("department_id", tb)
			If finalquery = "" Then
				finalquery = sqlQuery + " AND  (" & RefQuery & ") "
			Else
				finalquery += " AND  (" & RefQuery & ") "
			End If
		End If
		If chkSearchUnit.Checked = True Then
			If cboSearchUnit.SelectedValue = "0" Then
				tb.Text = "0"
			Else
				tb.Text = cboSearchUnit.SelectedValue
			End If

			RefQuery = clsUtil.RefParser("unit_id", tb)

			If finalquery = "" Then

				finalquery = sqlQuery + " AND  (" & RefQuery & ") "
			Else
				finalquery += " AND  (" & RefQuery & ") "
			End If
		End If

		pagingQuery = finalquery
		
		' The list is cleared before the fill so rows from the previous page or search do not
		' remain.
		tbl_MstEmployee.Clear()

		Try
            ' bnrow holds the page size. A value of zero or less leaves the list empty and returns
            ' False, which also prevents the division in the page-count step.
            Page = CInt(Me.bnrow.Text)

			If Page <= 0 Then
				Exit Function
			End If

			' Fetches the page number held in bnpage, with Page rows per page, from the named
			' procedure using the assembled filter.
			DataFillPage(tbl_MstEmployee, "absTrnAbsenceSearch_SelectWS", pagingQuery, CInt(Me.bnpage.Text), Page, _CHANNEL)

			If tbl_MstEmployee.Rows.Count > 0 Then
				' The total match count is read from the "rows" column of the first returned row;
				' with no rows, totalRow stays 0 and the page count becomes 0.
				totalRow = tbl_MstEmployee.Rows(0).Item("rows")
			End If
			Me.DgvMstEmployee.DataSource = tbl_MstEmployee
            ' This is a ceiling division. For 45 rows and 20 per page, 45 Mod 20 = 5, so
            ' Floor(2.25) + 1 = 3 pages; for 40 rows it gives 40 / 20 = 2.
            Me.bntotalPages.Text = IIf(totalRow Mod Page > 0, Math.Floor(totalRow / Page) + 1, (totalRow / Page))
            FormatToolbarList()
		Catch ex As Exception

			' Any error here, including a non-numeric page size in bnrow, is shown to the user
			' instead of being raised.
			MsgBox(ex.Message)
		End Try
	End Function

    ''' <summary>
    ''' Stores a dataset and two flags passed back from a worker into the form's fields.
    ''' </summary>
    Public Sub receiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        mdataset = mds
        finish = mfinish
        worker = mworker
    End Sub


    Private Function FormatToolbarList() As Boolean
        bnList.Visible = True
        bnpage.Enabled = True
        bntotalPages.Enabled = True
        bnRefresh.Enabled = True

        ' A page number of 0 is shown as 1 before the comparisons below.
        If bnList.Items("bnpage").Text = 0 Then
            bnList.Items("bnpage").Text = 1
        End If

        ' On the last page the next and last buttons are disabled; otherwise they are enabled.
        If CInt(bntotalPages.Text) = CInt(bnpage.Text) Then
            bnMoveLastItem.Enabled = False
            bnMoveNextItem.Enabled = False
            bnMoveLastItem.Enabled = False
        Else
            bnMoveLastItem.Enabled = True
            bnMoveNextItem.Enabled = True
            bnMoveLastItem.Enabled = True
        End If

        ' The first and previous buttons are enabled only after page 1.
        If CInt(bnpage.Text) > 1 Then
            bnMovePreviousItem.Enabled = True
            bnMoveFirstItem.Enabled = True
        Else
            bnMovePreviousItem.Enabled = False
            bnMoveFirstItem.Enabled = False
        End If
    End Function

	Private Function uiTrnOvertime_Save() As Boolean
		Dim cn As OleDbConnection = New OleDbConnection(DSN)
		Dim tr As OleDbTransaction
		Dim objRefID As New Object
		Dim i As Integer = 0
		Dim myDs As New DataSet
		Dim tbl_MstEmployee_Changes As DataTable
		Dim tbl_Absenceovertime_Changes As DataTable
		Dim prevRowState As DataRowState
		Dim saveResult As FormSaveResult
		Dim saved As Boolean
		Dim currPosition As Integer

		Me.Cursor = Cursors.WaitCursor

		' Listeners get the before-save event before any pending edits are committed.
		RaiseEvent FormBeforeSave(objRefID)

		' EndCurrentEdit pushes the in-progress control edit into the row; without it, GetChanges
		' would miss the field being typed in.
		Me.BindingContext(tbl_MstEmployee_Temp).EndCurrentEdit()
		tbl_MstEmployee_Changes = tbl_MstEmployee_Temp.GetChanges

		' The grid's cell edit is ended first, then its row edit, so the detail changes include
		' the current cell.
		Me.DgvAbsenceovertime.EndEdit()
		Me.BindingContext(tbl_Absenceovertime).EndCurrentEdit()
		tbl_Absenceovertime_Changes = tbl_Absenceovertime.GetChanges

		' Check for Record Changes....
		If tbl_MstEmployee_Changes Is Nothing And tbl_Absenceovertime_Changes Is Nothing Then
			' With no master or detail changes, nothing is sent, but FormAfterSave is still raised
			' with Nochanges.
			saveResult = FormSaveResult.Nochanges
			If True Then MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)

		Else
			'Save current Changes
			Try
				' The row state is captured before AcceptChanges below resets it. The code expects
				' the temp table to hold a row at index 0; if it does not, the exception lands in
				' the Catch as a save error.
				prevRowState = tbl_MstEmployee_Temp.Rows(0).RowState
				objRefID = tbl_MstEmployee_Temp.Rows(0)("employee_id")

				If tbl_Absenceovertime_Changes IsNot Nothing Then
					' Set FK in Detail
					For i = 0 To tbl_Absenceovertime.Rows.Count - 1
						' New detail rows take the employee's finger id as their link. GetChanges
						' is then called again so the copies include these values.
						If tbl_Absenceovertime.Rows(i).RowState = DataRowState.Added Then
							tbl_Absenceovertime.Rows(i)("employee_fingerid") = tbl_MstEmployee_Temp.Rows(0)("employee_fingerid")
						End If
					Next
					tbl_Absenceovertime_Changes = tbl_Absenceovertime.GetChanges
					' Only the detail changes go into the dataset, renamed to
					' tbl_Absenceovertime_Temp; with only master edits, the dataset sent is empty.
					myDs.Tables.Add(tbl_Absenceovertime_Changes)
					myDs.Tables(myDs.Tables.Count - 1).TableName = "tbl_Absenceovertime_Temp"
				End If

				saved = wsDataset.uiTrnOvertime_Save(myDs, CStr(objRefID), UserName)

				' A False result from the service takes the same error path as an exception.
				If saved = False Then Throw New Exception("Cannot Save Data")


				' For a new employee, the saved row is merged into the list and the list position
				' moves to its end.
				If prevRowState = DataRowState.Added Then
					tbl_MstEmployee.Merge(tbl_MstEmployee_Temp)
					Me.BindingContext(tbl_MstEmployee).Position = Me.BindingContext(tbl_MstEmployee).Count
				ElseIf prevRowState = DataRowState.Modified Then
					currPosition = Me.BindingContext(tbl_MstEmployee).Position
					' For an edited employee, the current list row is removed before the merge, so
					' the list does not hold the old copy next to the saved one.
					tbl_MstEmployee.Rows.Remove(CType(Me.BindingContext(tbl_MstEmployee).Current, DataRowView).Row)
					tbl_MstEmployee.Merge(tbl_MstEmployee_Temp)
					Me.BindingContext(tbl_MstEmployee).Position = Me.BindingContext(tbl_MstEmployee).Count
				End If

				' Accepting changes marks the master row as saved before its detail is reloaded by
				' finger id.
				tbl_MstEmployee_Temp.AcceptChanges()
				uiTrnOvertime_OpenRowDetil(CStr(tbl_MstEmployee_Temp.Rows(0)("employee_fingerid")))
				saveResult = FormSaveResult.SaveSuccess
				If True Then MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)


			Catch ex As Exception
				' Exceptions are likely trown from WebServiceHandling routines...
				saveResult = FormSaveResult.SaveError
				' Exceptions from the service call or the merge end up here and set SaveError.
				MessageBox.Show("Data Cannot Be Saved" & vbCrLf & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
			Finally
			End Try
		End If
		' The after-save event fires on every path with the result, and the cursor is reset
		' afterwards.
		RaiseEvent FormAfterSave(objRefID, saveResult)

		Me.Cursor = Cursors.Arrow
	End Function

#End Region

#End Region

#End Region

End Class
