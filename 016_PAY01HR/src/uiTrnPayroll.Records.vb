' Handles record-level work on the payroll form: saving detail rows through stored procedures,
' deleting or opening the payroll period picked in the master grid, adding employees to the detail
' grid from a selection dialog, and moving between periods. A period is identified by the
' payroll_month and payroll_year cells of a DgvTrnPayroll row. Each navigation method moves the
' master grid's current cell and then calls uiTrnPayroll_RefreshPosition, which reopens the period
' through uiTrnPayroll_OpenRow, loading the master and then the detail. The methods share
' tbl_TrnPayroll, tbl_TrnPayrollDetil, their _Temp tables, both grids and the toolbar buttons.
Imports System.Windows.Forms
Imports PAY01HR.clsDataset
Imports PAY01HR.clsUtil
Imports System.Data.OleDb
Partial Public Class uiTrnPayroll : Inherits PAY01HR.uiBase

#Region "Deklarasi"

#End Region

	Private Function uiTrnPayroll_SaveDetil(ByRef dbConn As OleDbConnection, ByRef dbTrans As OleDbTransaction, ByRef employee_id As Object, _
			ByVal objTbl As DataTable, _
			ByVal MasterDataState As DataRowState _
			) As Boolean
		Dim dbCmdDelete As OleDbCommand
		Dim dbCmdInsert As New OleDbCommand("empTrnPayroll_Insert", dbConn)

		' buat parameter dan DbDataAdapter insert dan updatenya
		' sesuaikan nilai SourceColumn nya dengan nama kolom pada tabel
		dbCmdInsert.CommandType = CommandType.StoredProcedure
		' OLE DB binds stored procedure parameters by position, not by name, so this order must
		' match the procedure's parameter list. The update and delete commands repeat it.
		dbCmdInsert.Parameters.Add(New OleDbParameter("@employeeShift_id", OleDbType.VarWChar, 100, "employeeShift_id"))
		' This parameter has no SourceColumn, so the adapter never overwrites it per row. Its
		' value is set once below.
		dbCmdInsert.Parameters.Add(New OleDbParameter("@employee_id", OleDbType.VarWChar, 100))
		dbCmdInsert.Parameters.Add(New OleDbParameter("@employeeShift_name", OleDbType.VarWChar, 510, "employeeShift_name"))
		dbCmdInsert.Parameters.Add(New OleDbParameter("@employeeShift_hour", OleDbType.Integer, 4, "employeeShift_hour"))
		dbCmdInsert.Parameters.Add(New OleDbParameter("@employeeShift_vendor", OleDbType.VarWChar, 510, "employeeShift_vendor"))
		dbCmdInsert.Parameters.Add(New OleDbParameter("@employeeShift_trainer", OleDbType.VarWChar, 510, "employeeShift_trainer"))
		dbCmdInsert.Parameters.Add(New OleDbParameter("@employeeShift_materiShift", OleDbType.VarWChar, 510, "employeeShift_materiShift"))
		dbCmdInsert.Parameters.Add(New OleDbParameter("@employeeShift_place", OleDbType.VarWChar, 510, "employeeShift_place"))
		dbCmdInsert.Parameters.Add(New OleDbParameter("@employeeShift_location", OleDbType.VarWChar, 510, "employeeShift_location"))
		dbCmdInsert.Parameters.Add(New OleDbParameter("@employeeShift_startdate", OleDbType.DBTimeStamp, 8, "employeeShift_startdate"))
		dbCmdInsert.Parameters.Add(New OleDbParameter("@employeeShift_enddate", OleDbType.DBTimeStamp, 8, "employeeShift_enddate"))
		dbCmdInsert.Parameters.Add(New OleDbParameter("@employeeShift_point", OleDbType.VarWChar, 15, "employeeShift_point"))
		dbCmdInsert.Parameters.Add(New OleDbParameter("@employeeShift_description", OleDbType.VarWChar, 255, "employeeShift_description"))
		dbCmdInsert.Parameters.Add(New OleDbParameter("@employeeShift_createdate", OleDbType.DBTimeStamp, 8, "employeeShift_createdate"))
		dbCmdInsert.Parameters.Add(New OleDbParameter("@employeeShift_createby", OleDbType.VarWChar, 100, "employeeShift_createby"))
		dbCmdInsert.Parameters.Add(New OleDbParameter("@employeeShift_modifydate", OleDbType.DBTimeStamp, 8, "employeeShift_modifydate"))
		dbCmdInsert.Parameters.Add(New OleDbParameter("@employeeShift_modifyby", OleDbType.VarWChar, 100, "employeeShift_modifyby"))
		dbCmdInsert.Parameters("@employee_id").Value = CStr(employee_id)
		Dim dbCmdUpdate As New OleDbCommand("empTrnPayroll_Update", dbConn)
		dbCmdUpdate.CommandType = CommandType.StoredProcedure
		dbCmdUpdate.Parameters.Add(New OleDbParameter("@employeeShift_id", OleDbType.VarWChar, 100, "employeeShift_id"))
		dbCmdUpdate.Parameters.Add(New OleDbParameter("@employee_id", OleDbType.VarWChar, 100))
		dbCmdUpdate.Parameters.Add(New OleDbParameter("@employeeShift_name", OleDbType.VarWChar, 510, "employeeShift_name"))
		dbCmdUpdate.Parameters.Add(New OleDbParameter("@employeeShift_hour", OleDbType.Integer, 4, "employeeShift_hour"))
		dbCmdUpdate.Parameters.Add(New OleDbParameter("@employeeShift_vendor", OleDbType.VarWChar, 510, "employeeShift_vendor"))
		dbCmdUpdate.Parameters.Add(New OleDbParameter("@employeeShift_trainer", OleDbType.VarWChar, 510, "employeeShift_trainer"))
		dbCmdUpdate.Parameters.Add(New OleDbParameter("@employeeShift_materiShift", OleDbType.VarWChar, 510, "employeeShift_materiShift"))
		dbCmdUpdate.Parameters.Add(New OleDbParameter("@employeeShift_place", OleDbType.VarWChar, 510, "employeeShift_place"))
		dbCmdUpdate.Parameters.Add(New OleDbParameter("@employeeShift_location", OleDbType.VarWChar, 510, "employeeShift_location"))
		dbCmdUpdate.Parameters.Add(New OleDbParameter("@employeeShift_startdate", OleDbType.DBTimeStamp, 8, "employeeShift_startdate"))
		dbCmdUpdate.Parameters.Add(New OleDbParameter("@employeeShift_enddate", OleDbType.DBTimeStamp, 8, "employeeShift_enddate"))
		dbCmdUpdate.Parameters.Add(New OleDbParameter("@employeeShift_point", OleDbType.VarWChar, 15, "employeeShift_point"))
		dbCmdUpdate.Parameters.Add(New OleDbParameter("@employeeShift_description", OleDbType.VarWChar, 255, "employeeShift_description"))
		dbCmdUpdate.Parameters.Add(New OleDbParameter("@employeeShift_createdate", OleDbType.DBTimeStamp, 8, "employeeShift_createdate"))
		dbCmdUpdate.Parameters.Add(New OleDbParameter("@employeeShift_createby", OleDbType.VarWChar, 100, "employeeShift_createby"))
		dbCmdUpdate.Parameters.Add(New OleDbParameter("@employeeShift_modifydate", OleDbType.DBTimeStamp, 8, "employeeShift_modifydate"))
		dbCmdUpdate.Parameters.Add(New OleDbParameter("@employeeShift_modifyby", OleDbType.VarWChar, 100, "employeeShift_modifyby"))
		dbCmdUpdate.Parameters("@employee_id").Value = CStr(employee_id)
		dbCmdDelete = New OleDbCommand("empTrnPayroll_Delete", dbConn)
		dbCmdDelete.CommandType = CommandType.StoredProcedure
		dbCmdDelete.Parameters.Add(New OleDbParameter("@employeeShift_id", OleDbType.VarWChar, 100, "employeeShift_id"))
		dbCmdDelete.Parameters.Add(New OleDbParameter("@employee_id", OleDbType.VarWChar, 100))
		dbCmdDelete.Parameters.Add(New OleDbParameter("@employeeShift_name", OleDbType.VarWChar, 510, "employeeShift_name"))
		dbCmdDelete.Parameters.Add(New OleDbParameter("@employeeShift_hour", OleDbType.Integer, 4, "employeeShift_hour"))
		dbCmdDelete.Parameters.Add(New OleDbParameter("@employeeShift_vendor", OleDbType.VarWChar, 510, "employeeShift_vendor"))
		dbCmdDelete.Parameters.Add(New OleDbParameter("@employeeShift_trainer", OleDbType.VarWChar, 510, "employeeShift_trainer"))
		dbCmdDelete.Parameters.Add(New OleDbParameter("@employeeShift_materiShift", OleDbType.VarWChar, 510, "employeeShift_materiShift"))
		dbCmdDelete.Parameters.Add(New OleDbParameter("@employeeShift_place", OleDbType.VarWChar, 510, "employeeShift_place"))
		dbCmdDelete.Parameters.Add(New OleDbParameter("@employeeShift_location", OleDbType.VarWChar, 510, "employeeShift_location"))
		dbCmdDelete.Parameters.Add(New OleDbParameter("@employeeShift_startdate", OleDbType.DBTimeStamp, 8, "employeeShift_startdate"))
		dbCmdDelete.Parameters.Add(New OleDbParameter("@employeeShift_enddate", OleDbType.DBTimeStamp, 8, "employeeShift_enddate"))
		dbCmdDelete.Parameters.Add(New OleDbParameter("@employeeShift_point", OleDbType.VarWChar, 15, "employeeShift_point"))
		dbCmdDelete.Parameters.Add(New OleDbParameter("@employeeShift_description", OleDbType.VarWChar, 255, "employeeShift_description"))
		dbCmdDelete.Parameters.Add(New OleDbParameter("@employeeShift_createdate", OleDbType.DBTimeStamp, 8, "employeeShift_createdate"))
		dbCmdDelete.Parameters.Add(New OleDbParameter("@employeeShift_createby", OleDbType.VarWChar, 100, "employeeShift_createby"))
		dbCmdDelete.Parameters.Add(New OleDbParameter("@employeeShift_modifydate", OleDbType.DBTimeStamp, 8, "employeeShift_modifydate"))
		dbCmdDelete.Parameters.Add(New OleDbParameter("@employeeShift_modifyby", OleDbType.VarWChar, 100, "employeeShift_modifyby"))
		dbCmdDelete.Parameters("@employee_id").Value = CStr(employee_id)

		' gabungkan masing-masing commmand kedalam DataAdapter
		' untuk menjalankan perintah insert, update dan delete
		dbCmdInsert.Transaction = dbTrans
		dbCmdUpdate.Transaction = dbTrans
		dbCmdDelete.Transaction = dbTrans

		Dim dbDAdapter As New OleDbDataAdapter()
		dbDAdapter.UpdateCommand = dbCmdUpdate
		dbDAdapter.InsertCommand = dbCmdInsert
		dbDAdapter.DeleteCommand = dbCmdDelete

		' baru simpan table difference
		Try
			' Only rows whose state is Added, Modified or Deleted produce a call. A table with no
			' changes sends nothing and still returns True.
			dbDAdapter.Update(objTbl)
		Catch dbErrLocal As OleDbException
			' The OLE DB case is caught first so its message gets the provider label. Both cases
			' keep only the message text of the original error.
			Throw New Exception("Error Saving Data at " & _
			 "Me.uiTrnPayroll_SaveDetil(tbl_TrnPayrollDetil_Changes)" & vbNewLine & _
			 "OLE DB Error: " & dbErrLocal.Message)
		Catch errLocal As Exception
			Throw New Exception("Error Saving Data at " & _
			 "Me.uiTrnPayroll_SaveDetil(tbl_TrnPayrollDetil_Changes)" & vbNewLine & _
			 errLocal.Message)
		Finally
		End Try
		Return True
	End Function

	Private Function uiTrnPayroll_Print(ByVal preview As Boolean) As Boolean


	End Function

	''' <summary>
	''' Asks for confirmation and deletes the period at the master grid's current row.
	''' FormBeforeDelete and FormAfterDelete get the same object, so handlers can pass data between
	''' them. Both events fire even when there is no current row or the user answers No.
	''' </summary>
	Private Function uiTrnPayroll_Delete() As Boolean
		Dim strMsg As String = ""
		Dim strListDelete As New Object()
		Me.Cursor = Cursors.WaitCursor
		RaiseEvent FormBeforeDelete(strListDelete)
		Me.Cursor = Cursors.WaitCursor

		If DgvTrnPayroll.CurrentRow Is Nothing = False Then

			strMsg = MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

			' MessageBox.Show returns a DialogResult, and Yes has the value 6. strMsg holds it as
			' the text "6", and the comparison converts it back to a number.
			If strMsg = 6 Then
				uiTrnPayroll_DeleteRow(DgvTrnPayroll.CurrentRow.Index)
			End If
		End If
		RaiseEvent FormAfterDelete(strListDelete)
		Me.Cursor = Cursors.Arrow
	End Function

	''' <summary>
	''' Deletes the period through the dataset service first and only then updates the local table
	''' and the opened record. If the service call throws, the error is shown in a message box,
	''' nothing is rethrown, and tbl_TrnPayroll keeps the row.
	''' </summary>
	Private Function uiTrnPayroll_DeleteRow(ByVal rowIndex As Integer) As Boolean
		Dim dbConn As New OleDbConnection(DSN)
		Dim intTo As Integer
		Dim payroll_year, payroll_month As String
		' The grid index also picks the row to remove from tbl_TrnPayroll, through its default
		' view, which lists the periods as the grid does.
		payroll_year = CType(DgvTrnPayroll.Rows(rowIndex).Cells("payroll_year").Value, String)
		payroll_month = CType(DgvTrnPayroll.Rows(rowIndex).Cells("payroll_month").Value, String)

		Try

			wsDataset.uiTrnPayroll_DeleteRow(payroll_month, payroll_year)


			' Picks the period to show next. With 5 rows, deleting index 0 opens index 1 and then
			' removes index 0. Deleting index 4 opens index 3 and then removes index 4. Deleting
			' index 2 removes it first and then opens index 2, which now holds the period that
			' followed. Opening before the removal in the first two cases keeps rowIndex on the
			' deleted period when Remove runs.
			If DgvTrnPayroll.Rows.Count > 1 Then
				If rowIndex = 0 Then
					intTo = rowIndex + 1
					uiTrnPayroll_OpenRow(intTo)

					tbl_TrnPayroll.Rows.Remove(tbl_TrnPayroll.DefaultView(rowIndex).Row)
				ElseIf rowIndex = DgvTrnPayroll.Rows.Count - 1 Then
					intTo = rowIndex - 1
					uiTrnPayroll_OpenRow(intTo)

					tbl_TrnPayroll.Rows.Remove(tbl_TrnPayroll.DefaultView(rowIndex).Row)
				Else
					tbl_TrnPayroll.Rows.Remove(tbl_TrnPayroll.DefaultView(rowIndex).Row)
					uiTrnPayroll_OpenRow(rowIndex)
				End If

			Else
				' Deleting the only row leaves nothing to open, so the temp table is cleared and
				' the row removed.
				tbl_TrnPayroll_Temp.Clear()
				tbl_TrnPayroll.Rows.Remove(tbl_TrnPayroll.DefaultView(rowIndex).Row)
			End If

		Catch dbErr As OleDbException
			MessageBox.Show(dbErr.Message(), "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Catch errLocal As Exception
			MessageBox.Show(errLocal.Message)
		Finally

		End Try
	End Function

	''' <summary>
	''' Loads the period at a grid row into the form, master before detail, on the same connection
	''' object. An exception from either load is shown in a message box. FormAfterOpenRow and the
	''' cursor reset still run afterwards. Both events receive only the month.
	''' </summary>
	Private Function uiTrnPayroll_OpenRow(ByVal rowIndex As Integer) As Boolean
		Dim dbConn As New OleDbConnection(DSN)


		Dim payroll_month As String = CType(DgvTrnPayroll.Rows(rowIndex).Cells("payroll_month").Value, String)
		Dim payroll_year As String = CType(DgvTrnPayroll.Rows(rowIndex).Cells("payroll_year").Value, String)

		Me.Cursor = Cursors.WaitCursor
		RaiseEvent FormBeforeOpenRow(payroll_month)

		Try
			uiTrnPayroll_OpenRowMaster(payroll_month, payroll_year, dbConn)
			uiTrnPayroll_OpenRowDetil(payroll_month, payroll_year, dbConn)
		Catch eLocal As Exception
			MessageBox.Show(eLocal.Message, "Master Employee Shift: uiTrnPayroll_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Finally
		End Try
		RaiseEvent FormAfterOpenRow(payroll_month)
		Me.Cursor = Cursors.Arrow

		Return True
	End Function

	''' <summary>
	''' Clears both detail tables and asks the service to fill a fresh DataSet for the period. Note
	''' that year is passed before month, the reverse of this method's parameters. The
	''' tbl_TrnPayrollDetil field is then replaced by the table found in the DataSet and rebound to
	''' the grid, so code holding the earlier table object no longer sees what the grid shows.
	''' Errors are rethrown with this method's name for uiTrnPayroll_OpenRow to display.
	''' </summary>
	Private Function uiTrnPayroll_OpenRowDetil(ByVal payroll_month As String, ByVal payroll_year As String, ByVal dbConn As OleDbConnection) As Boolean
		Dim ds As New DataSet
		fLoadingIndicator.SetMessage("Loading Open Data Master")
		fLoadingIndicator.Refresh()
		tbl_TrnPayrollDetil.Clear()
		tbl_TrnPayrollDetil_Temp.Clear()
		Try
			wsDataset.uiTrnPayroll_OpenRowDetil(ds, payroll_year, payroll_month, "", "", "")

			tbl_TrnPayrollDetil = ds.Tables("tbl_TrnPayrollDetil")
			DgvTrnPayrollDetil.DataSource = tbl_TrnPayrollDetil
		Catch eLocal As Exception
			' term--di tutup sementara: KONEKSI
			Throw New Exception("Master Employee Shift: uiTrnPayroll_OpenRowDetil()" & vbNewLine & eLocal.Message)
		Finally
		End Try
	End Function

	''' <summary>
	''' Clears tbl_TrnPayrollDetil_Temp and replaces it only when the local DataSet holds a table of
	''' that name. Errors are rethrown with a location prefix.
	''' </summary>
	Private Function uiTrnPayroll_OpenRowDetilTemp(ByVal employee_month As String, ByVal employeeshift_year As String, ByVal dbConn As OleDbConnection) As Boolean
		Dim ds As New DataSet
		fLoadingIndicator.SetMessage("Loading Open Data Master")
		fLoadingIndicator.Refresh()
		tbl_TrnPayrollDetil_Temp.Clear()
		tbl_TrnPayrollDetil_Temp.Clear()
		Try


			' DataSet.Tables looks names up case-insensitively when only one table matches, so the
			' different letter case here still finds "tbl_TrnPayrollDetil_Temp".
			If Not ds.Tables("tbl_TrnPayrolldetil_Temp") Is Nothing Then
				tbl_TrnPayrollDetil_Temp = ds.Tables("tbl_TrnPayrolldetil_Temp")
			End If

		Catch eLocal As Exception
			' term--di tutup sementara: KONEKSI
			Throw New Exception("Master Employee Shift: uiTrnPayroll_OpenRowDetil()" & vbNewLine & eLocal.Message)
		Finally
		End Try
	End Function

	''' <summary>
	''' Adds rows only when the selected detail tab is named ftabDataDetil_Detil. Any other tab
	''' falls through the Select and does nothing.
	''' </summary>
	Private Function uiTrnPayroll_RowDetilAdd() As Boolean
		Dim pg As String = ftabDataDetil.SelectedTab.Name
		Select Case pg
			Case "ftabDataDetil_Detil"

				Load_EmployeeShift()


		End Select
	End Function


	''' <summary>
	''' Lets the user pick employees in a dialog and appends one detail row per picked employee who
	''' is not already in the period. Only employee_id and employee_name are set on the new rows. A
	''' Nothing result from the dialog adds nothing. The toolbar buttons are re-enabled either way.
	''' </summary>
	Public Overridable Function Load_EmployeeShift() As Boolean
		Dim tbl_pPayroll As DataTable
		Dim tbl_pPayrollDetil As DataTable
		Dim tbl_EmployeeShift As New DataTable
		Dim row_EmployeeShift As DataRow
		Dim temp_employee_id As String


		Dim no_SC As Integer
		Dim pObj As Collection
		Dim employee_id, employee_name As String
		Dim i, j As Integer
		Dim tbl_EmployeeShiftChanges As New DataTable
		Dim pEmployeeShift As Object

		tbl_pPayroll = clsDataset.CreateTblTrnPayroll
		tbl_pPayrollDetil = clsDataset.CreateTblTrnPayrollDetil

		no_SC = 1
		pEmployeeShift = Open_EmployeeShift()

		tbl_pPayrollDetil.Clear()
		' This is the same table object as tbl_TrnPayrollDetil, not a copy. Rows added in the loop
		' below are therefore seen by later scans. If the same employee A is picked twice, the
		' first A is added and the second is reported and skipped.
		tbl_EmployeeShiftChanges = tbl_TrnPayrollDetil

		If pEmployeeShift Is Nothing = False Then
			pObj = CType(pEmployeeShift, Collection)
			tbl_EmployeeShift = CType(pObj("tblEmployee"), DataTable)


			If tbl_TrnPayrollDetil.Rows.Count = 0 Then
			Else
			End If

			For i = 0 To tbl_EmployeeShift.Rows.Count - 1
				employee_id = CType(clsUtil.IsDbNull(tbl_EmployeeShift.Rows(i)("employee_id"), ""), String)
				employee_name = CType(clsUtil.IsDbNull(tbl_EmployeeShift.Rows(i)("employee_name"), ""), String)
				For j = 0 To tbl_EmployeeShiftChanges.Rows.Count - 1
					' Deleted rows are skipped because reading a field of a deleted DataRow
					' throws.
					If tbl_EmployeeShiftChanges.Rows(j).RowState <> DataRowState.Deleted AndAlso employee_id = tbl_EmployeeShiftChanges.Rows(j)("employee_id") Then
						MsgBox("Data Karyawan " + employee_name + " Sudah ada di Periode tersebut", MsgBoxStyle.Information)
						temp_employee_id = employee_id
					Else
					End If
				Next
				' temp_employee_id holds the last id reported as a duplicate. If A is already
				' present and A and B are picked, A sets temp_employee_id to A and is skipped. B
				' finds no match, differs from A, and is added.
				If employee_id <> temp_employee_id Then
					row_EmployeeShift = tbl_TrnPayrollDetil.NewRow()
					row_EmployeeShift("employee_id") = clsUtil.IsDbNull(tbl_EmployeeShift.Rows(i)("employee_id"), "")
					row_EmployeeShift("employee_name") = clsUtil.IsDbNull(tbl_EmployeeShift.Rows(i)("employee_name"), "")
					tbl_TrnPayrollDetil.Rows.Add(row_EmployeeShift)
				End If
			Next i
			tbtnSave.Enabled = True
		Else
			' tdk jadi menambahkan row
		End If
		tbtnRowAdd.Enabled = True
		tbtnSave.Enabled = True
		tbtnDel.Enabled = True
	End Function
	''' <summary>
	''' Shows the employee selection dialog centred and outside the taskbar, and returns whatever
	''' OpenDialog returns. Load_EmployeeShift treats Nothing as cancel and otherwise expects a
	''' Collection holding "tblEmployee".
	''' </summary>
	Friend Function Open_EmployeeShift() As Object
		Dim frm As New dlgSelect_EmployeeShift
		frm.StartPosition = FormStartPosition.CenterScreen
		frm.ShowInTaskbar = False

		Dim pObject As Object = frm.OpenDialog(Me, Me, "")
		Return pObject
	End Function

	''' <summary>
	''' Lets the user pick shifts and stores a shift id in MstShift_ID. The dialog result is
	''' expected to be a Collection holding a "tblShift" DataTable.
	''' </summary>
	Public Overridable Function Load_Shift() As Boolean
		Dim tbl_Shift, tbl_Master As New DataTable

		Dim no_SC As Integer
		Dim pObj As Collection
		Dim i As Integer
		Dim pObject As Object

		tbl_Shift = clsDataset.CreateTblMstShift
		no_SC = 1
		pObject = Open_Shift()


		If pObject Is Nothing = False Then
			pObj = CType(pObject, Collection)
			tbl_Shift = CType(pObj("tblShift"), DataTable)

			If tbl_MstShift.Rows.Count = 0 Then
			Else
			End If

			For i = 0 To tbl_Shift.Rows.Count - 1
				' Each row overwrites the field, so after the loop it holds the last picked row's
				' Shift_id, or an empty string if that value is DBNull. With no rows it keeps its
				' previous value.
				MstShift_ID = clsUtil.IsDbNull(tbl_Shift.Rows(i)("Shift_id"), "")
			Next
			tbtnSave.Enabled = True
		Else
			' tdk jadi menambahkan row
		End If
		tbtnRowAdd.Enabled = True
		tbtnSave.Enabled = True
		tbtnDel.Enabled = True
	End Function
	''' <summary>
	''' Same dialog pattern as Open_EmployeeShift, for the shift selection dialog.
	''' </summary>
	Friend Function Open_Shift() As Object
		Dim frm As New dlgSelect_Shift
		frm.StartPosition = FormStartPosition.CenterScreen
		frm.ShowInTaskbar = False

		Dim pObject As Object = frm.OpenDialog(Me, Me, "")
		Return pObject
	End Function

	''' <summary>
	''' Removes the current detail grid row. When no cell is selected, reading SelectedCells.Item(0)
	''' throws, and the method exits quietly.
	''' </summary>
	Private Function uiTrnPayroll_RowDetilDelete() As Boolean
		Try
			If DgvTrnPayrollDetil.SelectedCells.Item(0) Is Nothing Then
			End If
		Catch ex As Exception
			Exit Function
		End Try


		If DgvTrnPayrollDetil.CurrentRow Is Nothing = False Then

			' The grid's new-row placeholder cannot be removed. Removing a bound row deletes its
			' DataRow, which marks an existing row Deleted for uiTrnPayroll_SaveDetil and drops an
			' Added row entirely.
			If DgvTrnPayrollDetil.CurrentRow.IsNewRow = False Then
				DgvTrnPayrollDetil.Rows.Remove(DgvTrnPayrollDetil.CurrentRow)
			Else

			End If
		End If

	End Function

#Region "Refresh Data"

	''' <summary>
	''' Moves to the first period. On main tab 1, unless DATA_ISLOCKED, it first lets
	''' uiTrnPayroll_ConfirmSaveBeforeMove decide whether the move may go ahead. Other tabs move
	''' without asking. An empty grid exits before any prompt.
	''' </summary>
	Private Function uiTrnPayroll_First() As Boolean
		Dim pMsg As String = "Data has been changed. " & vbNewLine & _
			 "Save data changes before move to first record ?"
		Dim Index As Integer = ftabMain.SelectedIndex

		If DgvTrnPayroll.Rows.Count <= 0 Then Exit Function

		' kalau data belum disimpan
		Dim okToMove As Boolean
		If Index = 1 Then
			If DATA_ISLOCKED Then
				okToMove = True
			Else
				okToMove = uiTrnPayroll_ConfirmSaveBeforeMove(pMsg)
			End If
		Else
			okToMove = True
		End If

		If okToMove Then
			' Column 1 of the target row is used as the current cell by every navigation method.
			' Setting it moves the grid's current row, which uiTrnPayroll_RefreshPosition then
			' reads.
			DgvTrnPayroll.CurrentCell = DgvTrnPayroll.Item(1, 0)
			uiTrnPayroll_RefreshPosition()
		End If

	End Function

	''' <summary>
	''' Same confirmation as uiTrnPayroll_First. The bounds check comes after the prompt, so on row
	''' 0 the user may be asked and then nothing moves.
	''' </summary>
	Private Function uiTrnPayroll_Prev() As Boolean
		Dim pMsg As String = "Data has been changed. " & vbNewLine & _
			 "Save data changes before move to previous record ?"
		Dim Index As Integer = ftabMain.SelectedIndex

		If DgvTrnPayroll.Rows.Count <= 0 Then Exit Function

		' kalau data belum disimpan
		Dim okToMove As Boolean
		If Index = 1 Then
			If DATA_ISLOCKED Then
				okToMove = True
			Else
				okToMove = uiTrnPayroll_ConfirmSaveBeforeMove(pMsg)
			End If
		Else
			okToMove = True
		End If

		If okToMove Then
			If DgvTrnPayroll.CurrentCell.RowIndex > 0 Then
				DgvTrnPayroll.CurrentCell = DgvTrnPayroll.Item(1, DgvTrnPayroll.CurrentCell.RowIndex - 1)
				uiTrnPayroll_RefreshPosition()
			End If
		End If

	End Function

	''' <summary>
	''' Mirror of uiTrnPayroll_Prev. On the last row the prompt can still appear, but the current
	''' cell stays where it is.
	''' </summary>
	Private Function uiTrnPayroll_Next() As Boolean
		Dim pMsg As String = "Data has been changed. " & vbNewLine & _
			 "Save data changes before move to next record ?"
		Dim Index As Integer = ftabMain.SelectedIndex

		If DgvTrnPayroll.Rows.Count <= 0 Then Exit Function

		' kalau data belum disimpan
		Dim okToMove As Boolean
		If Index = 1 Then
			If DATA_ISLOCKED Then
				okToMove = True
			Else
				okToMove = uiTrnPayroll_ConfirmSaveBeforeMove(pMsg)
			End If
		Else
			okToMove = True
		End If

		If okToMove Then
			If DgvTrnPayroll.CurrentCell.RowIndex < DgvTrnPayroll.Rows.Count - 1 Then
				DgvTrnPayroll.CurrentCell = DgvTrnPayroll.Item(1, DgvTrnPayroll.CurrentCell.RowIndex + 1)
				uiTrnPayroll_RefreshPosition()
			End If
		End If

	End Function

	''' <summary>
	''' Moves to the last grid row after the same confirmation rule as the other navigation methods.
	''' </summary>
	Private Function uiTrnPayroll_Last() As Boolean
		Dim pMsg As String = "Data has been changed. " & vbNewLine & _
			 "Save data changes before move to next record ?"
		Dim Index As Integer = ftabMain.SelectedIndex

		If DgvTrnPayroll.Rows.Count <= 0 Then Exit Function

		' kalau data belum disimpan
		Dim okToMove As Boolean
		If Index = 1 Then
			If DATA_ISLOCKED Then
				okToMove = True
			Else
				okToMove = uiTrnPayroll_ConfirmSaveBeforeMove(pMsg)
			End If
		Else
			okToMove = True
		End If

		If okToMove Then
			DgvTrnPayroll.CurrentCell = DgvTrnPayroll.Item(1, DgvTrnPayroll.Rows.Count - 1)
			uiTrnPayroll_RefreshPosition()
		End If

	End Function

	''' <summary>
	''' Reopens the current period only when main tab 1 is selected. On other tabs a move changes
	''' only the grid selection, and the period is loaded later through other code.
	''' </summary>
	Private Function uiTrnPayroll_RefreshPosition() As Boolean
		Dim Index As Integer = ftabMain.SelectedIndex

		Select Case Index
			Case 1
				uiTrnPayroll_OpenRow(DgvTrnPayroll.CurrentRow.Index)
		End Select

	End Function


#End Region

End Class
