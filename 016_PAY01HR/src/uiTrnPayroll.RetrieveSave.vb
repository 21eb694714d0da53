Imports System.Data.OleDb

Partial Public Class uiTrnPayroll
    Inherits uiBase

    ''' <summary>
    ''' Builds a filter string by appending each enabled search condition to the criteria already
    ''' held in List_Criteria. Each condition is wrapped in parentheses and joined with AND, and
    ''' tbl_TrnPayroll is then refilled with it. For example, with List_Criteria empty, NAME chosen
    ''' and office checked, the result is " (name part) " followed by " AND  (office part) ".
    ''' </summary>
    Private Function uiTrnPayroll_Retrieve_() As Boolean
		Dim List_criteria2 As String = ""
		' This scratch TextBox carries each checked combo's selected value into clsUtil.RefParser,
		' the same way txtSearch carries the typed search text.
		Dim txtCriteria As New TextBox
		Dim tmp_Criteria As String = ""
		' SelectedItem is taken as a String. Only "ID", "NIK" and "NAME" add a condition below;
		' any other item adds nothing even when chkCategories is checked.
		Dim cbo As String = cboCategories.SelectedItem
		Dim list As String = ""
		' Starts from the criteria held in List_Criteria, so every filter below narrows it further
		' rather than replacing it.
		list = Me.List_Criteria

		If chkCategories.Checked = True Then
			If cbo = "ID" Then
				tmp_Criteria = clsUtil.RefParser("master_employee.employee_id", txtSearch)
				If list = "" Then
					list = " (" & tmp_Criteria & ") "
				Else
					list = list & " AND  (" & tmp_Criteria & ") "
				End If
			End If

			If cbo = "NIK" Then
				tmp_Criteria = clsUtil.RefParser("master_employee.employee_personalid", txtSearch)
				If list = "" Then
					list = " (" & tmp_Criteria & ") "
				Else
					list = list & " AND  (" & tmp_Criteria & ") "
				End If
			End If

			If cbo = "NAME" Then
				' NAME goes through RefParserLike on the name column, while ID and NIK above go
				' through RefParser.
				tmp_Criteria = clsUtil.RefParserLike("master_employee.employee_name", txtSearch)
				If list = "" Then
					list = " (" & tmp_Criteria & ") "
				Else
					list = list & " AND  (" & tmp_Criteria & ") "
				End If
			End If
		End If

		If chkOffice.Checked = True Then
			' Both branches put the selected value into txtCriteria, so a "0" selection is passed
			' on as the value 0 for office_id.
			If cboOffice.SelectedValue = "0" Then
				txtCriteria.Text = "0"
			Else
				txtCriteria.Text = cboOffice.SelectedValue
			End If
			tmp_Criteria = clsUtil.RefParser("master_employee.office_id", txtCriteria)
			If list = "" Then
				list = " (" & tmp_Criteria & ") "
			Else
				list = list & " AND  (" & tmp_Criteria & ") "
			End If
		End If
        
        ' The division, department and unit blocks repeat the office pattern, each on its own
        ' master_employee column. Every checked box adds one more AND condition.
        If chkDivision.Checked = True Then
            If cboDivision.SelectedValue = "0" Then
                txtCriteria.Text = "0"
            Else
                txtCriteria.Text = cboDivision.SelectedValue
            End If
            tmp_Criteria = clsUtil.RefParser("master_employee.division_id", txtCriteria)
            If list = "" Then
                list = " (" & tmp_Criteria & ") "
            Else
                list = list & " AND  (" & tmp_Criteria & ") "
            End If
        End If

        If chkDepartment.Checked = True Then
            If cboDepartment.SelectedValue = "0" Then
                txtCriteria.Text = "0"
            Else
                txtCriteria.Text = cboDepartment.SelectedValue
            End If
            tmp_Criteria = clsUtil.RefParser("master_employee.department_id", txtCriteria)
            If list = "" Then
                list = " (" & tmp_Criteria & ") "
            Else
                list = list & " AND  (" & tmp_Criteria & ") "
            End If
        End If

        If chkUnit.Checked = True Then
            If cboUnit.SelectedValue = "0" Then
                txtCriteria.Text = "0"
            Else
                txtCriteria.Text = cboUnit.SelectedValue
            End If
            tmp_Criteria = clsUtil.RefParser("master_employee.unit_id", txtCriteria)
            If list = "" Then
                list = " (" & tmp_Criteria & ") "
            Else
                list = list & " AND  (" & tmp_Criteria & ") "
            End If
        End If

        If chkAdvSearch.Checked = True Then
            ' Blank or whitespace-only advanced text is skipped. Any other text is inserted as
            ' typed, only padded with spaces and parentheses.
            If Trim(txtAdvSearch.Text) <> "" Then
                tmp_Criteria = " " & txtAdvSearch.Text & " "
                If list = "" Then
                    list = " (" & tmp_Criteria & ") "
                Else
                    list = list & " AND  (" & tmp_Criteria & ") "
                End If
            End If
        End If

        'PENGGABUNGAN SEARCH CRITERIA


        List_criteria2 = list

        ' Cleared before the fill, so a failed DataFill leaves the list empty rather than showing
        ' rows from an earlier search. The exception is then only shown in a MsgBox.
        tbl_TrnPayroll.Clear()
        Try
            ' The built string goes in as the filter for the "empMstEmployee_EmployeeShift" fill,
            ' scoped by _company.
            DataFill(tbl_TrnPayroll, "empMstEmployee_EmployeeShift", List_criteria2, _company)

        Catch ex As Exception
			MsgBox(ex.Message)
		End Try

	End Function

	''' <summary>
	''' Commits pending edits and collects the detail changes. It stamps the master row's year and
	''' month on new detail rows and sends them with year, month and user name to
	''' wsDataset.uiTrnPayroll_Save. On success it accepts the changes locally. It returns True for
	''' both success and no changes, and False only on a save error.
	''' </summary>
	Private Function uiTrnPayroll_Save() As Boolean
        Dim dsChanges As DataSet
        Dim Result As Boolean
        ' These start as plain Objects and are handed to FormBeforeSave before being read from the
        ' master row. If no save is attempted, FormAfterSave receives that initial object.
        Dim MonthPayroll As New Object
        Dim YearPayroll As New Object
        Dim j As Integer = 0

        dsChanges = New DataSet

		Me.Cursor = Cursors.WaitCursor

		Dim ErrSaving As FormSaveResult
		RaiseEvent FormBeforeSave(MonthPayroll)

		' Ends the current edit on the master binding so values typed into obj_Month or obj_Year
		' reach the row before GetChanges looks for them.
		BindingContext(tbl_TrnPayroll_Temp).EndCurrentEdit()

        Dim tempDataTbl_PayrollTemp As DataTable = tbl_TrnPayroll_Temp.GetChanges()

        ' The grid's cell edit is pushed first and the row edit ended next. Otherwise a value
        ' still being typed in DgvTrnPayrollDetil would be missed by GetChanges.
        DgvTrnPayrollDetil.EndEdit()

        BindingContext(tbl_TrnPayrollDetil).EndCurrentEdit()
        Dim tempDataTbl_PayrollDetil As DataTable = tbl_TrnPayrollDetil.GetChanges()

        ' A save is attempted when either table has changes; when neither does, only the "All
        ' changes has been saved" message is shown.
        If Not (tempDataTbl_PayrollTemp Is Nothing) Or Not (tempDataTbl_PayrollDetil Is Nothing) Then

            Try
                ' Row 0 is treated as the payroll period being saved. An empty master table throws
                ' here, and that is reported through the Catch below as SaveError. The row state
                ' is captured now because AcceptChanges later resets it.
                Dim MasterDataState As DataRowState = tbl_TrnPayroll_Temp.Rows(0).RowState
                YearPayroll = tbl_TrnPayroll_Temp.Rows(0).Item("Payroll_year")
                MonthPayroll = tbl_TrnPayroll_Temp.Rows(0).Item("Payroll_month")

                If Not (tempDataTbl_PayrollDetil Is Nothing) Then

                    ' Only Added detail rows receive the master year and month. Modified rows keep
                    ' the period they already have.
                    For j = 0 To tbl_TrnPayrollDetil.Rows.Count - 1
                        If tbl_TrnPayrollDetil.Rows(j).RowState = DataRowState.Added Then
                            tbl_TrnPayrollDetil.Rows(j).Item("Payroll_year") = YearPayroll
                            tbl_TrnPayrollDetil.Rows(j).Item("Payroll_month") = MonthPayroll
                        End If
                    Next

                    ' GetChanges returns a copy, so it is taken again here to pick up the year and
                    ' month just written. The copy taken earlier does not have them.
                    tempDataTbl_PayrollDetil = tbl_TrnPayrollDetil.GetChanges()
                    ' Only detail changes go into the dataset, under the name
                    ' "tbl_TrnPayrolldetil_Temp"; the period reaches the service as the separate
                    ' year and month arguments.
                    dsChanges.Tables.Add(tempDataTbl_PayrollDetil)
                    dsChanges.Tables(dsChanges.Tables.Count - 1).TableName = "tbl_TrnPayrolldetil_Temp"
                End If

                ' The service reports plain success or failure; a False result is turned into an
                ' exception so it follows the same error path as any other failure.
                Result = wsDataset.uiTrnPayroll_Save(dsChanges, YearPayroll, MonthPayroll, Me.UserName)


                If Not Result Then
                    Throw New Exception("Cannot Save Data")
                Else
                    ErrSaving = FormSaveResult.SaveSuccess
                End If

                If ErrSaving = FormSaveResult.SaveSuccess Then
                    ' Accepting here makes the next GetChanges return Nothing for these rows, so
                    ' saving again without edits gives the no-changes message.
                    tbl_TrnPayrollDetil.AcceptChanges()
                    ' Only a newly created period is merged into tbl_TrnPayroll, so it appears in
                    ' the list grid. An edited existing period is not merged again.
                    If MasterDataState = DataRowState.Added Then
                        tbl_TrnPayroll_Temp.AcceptChanges()
                        tbl_TrnPayroll.Merge(tbl_TrnPayroll_Temp)
                        ' Points the list binding past the last index, which the currency manager
                        ' limits to the final row, so the grid lands at the end where a merged new
                        ' row appears.
                        BindingContext(tbl_TrnPayroll).Position = BindingContext(tbl_TrnPayroll).Count
                    End If
                    MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            Catch ex As Exception
                ErrSaving = FormSaveResult.SaveError
                MessageBox.Show("Data Cannot Be Saved" & vbCrLf & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Finally
            End Try
        Else
            ErrSaving = FormSaveResult.Nochanges
            If ErrSaving = FormSaveResult.Nochanges Then
                MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If

        ' Raised on every path (success, error or no changes) with the outcome, after any messages
        ' have been shown.
        RaiseEvent FormAfterSave(MonthPayroll, ErrSaving)

		Me.Cursor = Cursors.Arrow
        ' Nochanges counts as success here, so only SaveError returns False.
        Return ErrSaving <> FormSaveResult.SaveError
	End Function

	''' <summary>
	''' Saves employee rows from objTbl inside the caller's open transaction. Rows are sent through
	''' stored-procedure insert and update commands whose parameters read objTbl columns by source
	''' column name. Only InsertCommand and UpdateCommand are set, so only Added and Modified rows
	''' can be written. Any failure returns False, and committing or rolling back dbTrans is left to
	''' the caller.
	''' </summary>
	Private Function uiTrnPayroll_SaveMaster(ByRef dbConn As OleDbConnection, ByRef dbTrans As OleDbTransaction, ByRef employee_id As Object, ByVal objTbl As DataTable, ByVal MasterDataState As DataRowState) As Boolean
        Dim Command_InsertTrnPayroll As OleDbCommand
        Dim Command_UpdateTrnPayroll As OleDbCommand
        Dim DtAdapt As OleDbDataAdapter

        Command_InsertTrnPayroll = New OleDbCommand("empMstEmployee_Insert", dbConn)
        Command_InsertTrnPayroll.CommandType = CommandType.StoredProcedure
        ' OleDb passes stored-procedure parameters by position and not by name, so this order must
        ' match the procedure's parameter list.
        Command_InsertTrnPayroll.Parameters.Add(New OleDbParameter("@employee_id", OleDbType.VarWChar, 100, "employee_id"))
        Command_InsertTrnPayroll.Parameters.Add(New OleDbParameter("@employee_name", OleDbType.VarWChar, 50, "employee_name"))
        Command_InsertTrnPayroll.Parameters.Add(New OleDbParameter("@employee_personalid", OleDbType.VarWChar, 50, "employee_personalid"))
        Command_InsertTrnPayroll.Parameters.Add(New OleDbParameter("@employee_entrydate", OleDbType.DBTimeStamp, 8, "employee_entrydate"))
        Command_InsertTrnPayroll.Parameters.Add(New OleDbParameter("@employee_outdate", OleDbType.DBTimeStamp, 8, "employee_outdate"))
        Command_InsertTrnPayroll.Parameters.Add(New OleDbParameter("@employee_placeofbirthid", OleDbType.VarWChar, 100, "employee_placeofbirthid"))
        Command_InsertTrnPayroll.Parameters.Add(New OleDbParameter("@employee_dateofbirth", OleDbType.DBTimeStamp, 8, "employee_dateofbirth"))
        Command_InsertTrnPayroll.Parameters.Add(New OleDbParameter("@employee_gender", OleDbType.VarWChar, 15, "employee_gender"))
        Command_InsertTrnPayroll.Parameters.Add(New OleDbParameter("@employee_religion", OleDbType.VarWChar, 25, "employee_religion"))
        Command_InsertTrnPayroll.Parameters.Add(New OleDbParameter("@employee_maritalstatus", OleDbType.VarWChar, 25, "employee_maritalstatus"))
        Command_InsertTrnPayroll.Parameters.Add(New OleDbParameter("@employee_bloodtype", OleDbType.VarWChar, 5, "employee_bloodtype"))
        Command_InsertTrnPayroll.Parameters.Add(New OleDbParameter("@employee_citizenship", OleDbType.VarWChar, 50, "employee_citizenship"))
        ' Height and weight are sent as decimals with precision 18 and scale 2, taken from the
        ' row's Current version.
        Command_InsertTrnPayroll.Parameters.Add(New OleDbParameter("@employee_height", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, "employee_height", DataRowVersion.Current, Nothing))
        Command_InsertTrnPayroll.Parameters.Add(New OleDbParameter("@employee_weight", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, "employee_weight", DataRowVersion.Current, Nothing))
        Command_InsertTrnPayroll.Parameters.Add(New OleDbParameter("@employee_jamsostek", OleDbType.VarWChar, 15, "employee_jamsostek"))
        Command_InsertTrnPayroll.Parameters.Add(New OleDbParameter("@employee_address1", OleDbType.VarWChar, 400, "employee_address1"))
        Command_InsertTrnPayroll.Parameters.Add(New OleDbParameter("@employee_address2", OleDbType.VarWChar, 400, "employee_address2"))
        Command_InsertTrnPayroll.Parameters.Add(New OleDbParameter("@employee_notelp1", OleDbType.VarWChar, 40, "employee_notelp1"))
        Command_InsertTrnPayroll.Parameters.Add(New OleDbParameter("@employee_notelp2", OleDbType.VarWChar, 40, "employee_notelp2"))
        Command_InsertTrnPayroll.Parameters.Add(New OleDbParameter("@employee_npwp", OleDbType.VarWChar, 15, "employee_npwp"))
        Command_InsertTrnPayroll.Parameters.Add(New OleDbParameter("@division_id", OleDbType.VarWChar, 100, "division_id"))
        Command_InsertTrnPayroll.Parameters.Add(New OleDbParameter("@department_id", OleDbType.VarWChar, 100, "department_id"))
        Command_InsertTrnPayroll.Parameters.Add(New OleDbParameter("@unit_id", OleDbType.VarWChar, 100, "unit_id"))
        Command_InsertTrnPayroll.Parameters.Add(New OleDbParameter("@grade_id", OleDbType.VarWChar, 100, "grade_id"))
        Command_InsertTrnPayroll.Parameters.Add(New OleDbParameter("@race_id", OleDbType.VarWChar, 100, "race_id"))
        Command_InsertTrnPayroll.Parameters.Add(New OleDbParameter("@employee_photo", OleDbType.VarWChar, 50, "employee_photo"))
        Command_InsertTrnPayroll.Parameters.Add(New OleDbParameter("@position_id", OleDbType.VarWChar, 100, "position_id"))
        Command_InsertTrnPayroll.Parameters.Add(New OleDbParameter("@employee_deleted", OleDbType.Boolean, 1, "employee_deleted"))
        Command_InsertTrnPayroll.Parameters.Add(New OleDbParameter("@employeetype_id", OleDbType.VarWChar, 100, "employeetype_id"))
        Command_InsertTrnPayroll.Parameters.Add(New OleDbParameter("@employeetypedetail_id", OleDbType.VarWChar, 100, "employeetypedetail_id"))
        Command_InsertTrnPayroll.Parameters.Add(New OleDbParameter("@ptkp_id", OleDbType.VarWChar, 100, "ptkp_id"))
        Command_InsertTrnPayroll.Parameters.Add(New OleDbParameter("@office_id", OleDbType.VarWChar, 100, "office_id"))
        Command_InsertTrnPayroll.Parameters.Add(New OleDbParameter("@company_id", OleDbType.VarWChar, 20, "company_id"))
        Command_InsertTrnPayroll.Parameters.Add(New OleDbParameter("@employee_jamsostekflag", OleDbType.Integer, 4, "employee_jamsostekflag"))
        Command_InsertTrnPayroll.Parameters.Add(New OleDbParameter("@employee_createdate", OleDbType.DBTimeStamp, 8, "employee_createdate"))
        Command_InsertTrnPayroll.Parameters.Add(New OleDbParameter("@employee_modifyby", OleDbType.VarWChar, 40, "employee_modifyby"))
        Command_InsertTrnPayroll.Parameters.Add(New OleDbParameter("@employee_modifydate", OleDbType.DBTimeStamp, 8, "employee_modifydate"))
        Command_InsertTrnPayroll.Parameters.Add(New OleDbParameter("@employee_createby", OleDbType.VarWChar, 40, "employee_createby"))

        ' The update command uses the same columns in the same order as the insert command, so a
        ' change to one list must be made to both.
        Command_UpdateTrnPayroll = New OleDbCommand("empMstEmployee_Update", dbConn)
        Command_UpdateTrnPayroll.CommandType = CommandType.StoredProcedure
        Command_UpdateTrnPayroll.Parameters.Add(New OleDbParameter("@employee_id", OleDbType.VarWChar, 100, "employee_id"))
        Command_UpdateTrnPayroll.Parameters.Add(New OleDbParameter("@employee_name", OleDbType.VarWChar, 50, "employee_name"))
        Command_UpdateTrnPayroll.Parameters.Add(New OleDbParameter("@employee_personalid", OleDbType.VarWChar, 50, "employee_personalid"))
        Command_UpdateTrnPayroll.Parameters.Add(New OleDbParameter("@employee_entrydate", OleDbType.DBTimeStamp, 8, "employee_entrydate"))
        Command_UpdateTrnPayroll.Parameters.Add(New OleDbParameter("@employee_outdate", OleDbType.DBTimeStamp, 8, "employee_outdate"))
        Command_UpdateTrnPayroll.Parameters.Add(New OleDbParameter("@employee_placeofbirthid", OleDbType.VarWChar, 100, "employee_placeofbirthid"))
        Command_UpdateTrnPayroll.Parameters.Add(New OleDbParameter("@employee_dateofbirth", OleDbType.DBTimeStamp, 8, "employee_dateofbirth"))
        Command_UpdateTrnPayroll.Parameters.Add(New OleDbParameter("@employee_gender", OleDbType.VarWChar, 15, "employee_gender"))
        Command_UpdateTrnPayroll.Parameters.Add(New OleDbParameter("@employee_religion", OleDbType.VarWChar, 25, "employee_religion"))
        Command_UpdateTrnPayroll.Parameters.Add(New OleDbParameter("@employee_maritalstatus", OleDbType.VarWChar, 25, "employee_maritalstatus"))
        Command_UpdateTrnPayroll.Parameters.Add(New OleDbParameter("@employee_bloodtype", OleDbType.VarWChar, 5, "employee_bloodtype"))
        Command_UpdateTrnPayroll.Parameters.Add(New OleDbParameter("@employee_citizenship", OleDbType.VarWChar, 50, "employee_citizenship"))
        Command_UpdateTrnPayroll.Parameters.Add(New OleDbParameter("@employee_height", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, "employee_height", DataRowVersion.Current, Nothing))
        Command_UpdateTrnPayroll.Parameters.Add(New OleDbParameter("@employee_weight", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, "employee_weight", DataRowVersion.Current, Nothing))
        Command_UpdateTrnPayroll.Parameters.Add(New OleDbParameter("@employee_jamsostek", OleDbType.VarWChar, 15, "employee_jamsostek"))
        Command_UpdateTrnPayroll.Parameters.Add(New OleDbParameter("@employee_address1", OleDbType.VarWChar, 400, "employee_address1"))
        Command_UpdateTrnPayroll.Parameters.Add(New OleDbParameter("@employee_address2", OleDbType.VarWChar, 400, "employee_address2"))
        Command_UpdateTrnPayroll.Parameters.Add(New OleDbParameter("@employee_notelp1", OleDbType.VarWChar, 40, "employee_notelp1"))
        Command_UpdateTrnPayroll.Parameters.Add(New OleDbParameter("@employee_notelp2", OleDbType.VarWChar, 40, "employee_notelp2"))
        Command_UpdateTrnPayroll.Parameters.Add(New OleDbParameter("@employee_npwp", OleDbType.VarWChar, 15, "employee_npwp"))
        Command_UpdateTrnPayroll.Parameters.Add(New OleDbParameter("@division_id", OleDbType.VarWChar, 100, "division_id"))
        Command_UpdateTrnPayroll.Parameters.Add(New OleDbParameter("@department_id", OleDbType.VarWChar, 100, "department_id"))
        Command_UpdateTrnPayroll.Parameters.Add(New OleDbParameter("@unit_id", OleDbType.VarWChar, 100, "unit_id"))
        Command_UpdateTrnPayroll.Parameters.Add(New OleDbParameter("@grade_id", OleDbType.VarWChar, 100, "grade_id"))
        Command_UpdateTrnPayroll.Parameters.Add(New OleDbParameter("@race_id", OleDbType.VarWChar, 100, "race_id"))
        Command_UpdateTrnPayroll.Parameters.Add(New OleDbParameter("@employee_photo", OleDbType.VarWChar, 50, "employee_photo"))
        Command_UpdateTrnPayroll.Parameters.Add(New OleDbParameter("@position_id", OleDbType.VarWChar, 100, "position_id"))
        Command_UpdateTrnPayroll.Parameters.Add(New OleDbParameter("@employee_deleted", OleDbType.Boolean, 1, "employee_deleted"))
        Command_UpdateTrnPayroll.Parameters.Add(New OleDbParameter("@employeetype_id", OleDbType.VarWChar, 100, "employeetype_id"))
        Command_UpdateTrnPayroll.Parameters.Add(New OleDbParameter("@employeetypedetail_id", OleDbType.VarWChar, 100, "employeetypedetail_id"))
        Command_UpdateTrnPayroll.Parameters.Add(New OleDbParameter("@ptkp_id", OleDbType.VarWChar, 100, "ptkp_id"))
        Command_UpdateTrnPayroll.Parameters.Add(New OleDbParameter("@office_id", OleDbType.VarWChar, 100, "office_id"))
        Command_UpdateTrnPayroll.Parameters.Add(New OleDbParameter("@company_id", OleDbType.VarWChar, 20, "company_id"))
        Command_UpdateTrnPayroll.Parameters.Add(New OleDbParameter("@employee_jamsostekflag", OleDbType.Integer, 4, "employee_jamsostekflag"))
        Command_UpdateTrnPayroll.Parameters.Add(New OleDbParameter("@employee_createdate", OleDbType.DBTimeStamp, 8, "employee_createdate"))
        Command_UpdateTrnPayroll.Parameters.Add(New OleDbParameter("@employee_modifyby", OleDbType.VarWChar, 40, "employee_modifyby"))
        Command_UpdateTrnPayroll.Parameters.Add(New OleDbParameter("@employee_modifydate", OleDbType.DBTimeStamp, 8, "employee_modifydate"))
        Command_UpdateTrnPayroll.Parameters.Add(New OleDbParameter("@employee_createby", OleDbType.VarWChar, 40, "employee_createby"))

        ' Both commands must join dbTrans, because OleDb will not run a command on a connection
        ' with a pending transaction unless the command has that transaction set.
        Command_InsertTrnPayroll.Transaction = dbTrans
        Command_UpdateTrnPayroll.Transaction = dbTrans

        DtAdapt = New OleDbDataAdapter
        DtAdapt.UpdateCommand = Command_UpdateTrnPayroll
        DtAdapt.InsertCommand = Command_InsertTrnPayroll

        Try
            ' The adapter runs the insert or update command for each changed row and, on success,
            ' marks the rows of objTbl as unchanged.
            DtAdapt.Update(objTbl)
            ' Row 0's employee_id is handed back through the ByRef argument after the update has
            ' run.
            employee_id = objTbl.Rows(0).Item("employee_id")
            tbl_TrnPayroll_Temp.Clear()
            ' Clearing before the merge makes tbl_TrnPayroll_Temp hold exactly the saved rows, not
            ' a mix of old and new ones.
            tbl_TrnPayroll_Temp.Merge(objTbl)
        Catch dbErr As OleDbException
            ' Both database and other errors return False with no message, so the caller must
            ' report the failure and roll back the transaction.
            Return False
        Catch ex As Exception
            Return False
        End Try

        Return True

    End Function

End Class
