' Runs the employee absence screen: deleting an employee row, opening an employee with its absence
' rows, moving between records, asking about unsaved changes, and checking payroll state before an
' absence row is accepted. Opening a row fills tbl_MstEmployee_Temp from a background worker that
' the UI thread polls. It then fills tbl_MstAbsen from the wsDataset service and binds it to
' DgvMstabsen. The First, Prev, Next and Last moves call uiMstAbsen_ConfirmSaveBeforeMove first
' while the detail tab is shown, then move the grid's current cell and reopen the row through
' uiMstAbsen_RefreshPosition. The header size stored after each load is the baseline that the
' change check compares against.
Imports RALNETRO.clsUtil
Imports RALNETRO.wsHRMS
Imports System.Data.OleDb
Partial Public Class uiMstEmployeeabsen
    Inherits uiBase
#Region "Function GridView"
    ''' <summary>
    ''' Deletes the employee at rowIndex through a stored procedure, then picks a neighbouring row
    ''' to show. It has no Return, so it yields False whether or not the delete worked. Database and
    ''' other errors are shown in a message box instead of being thrown.
    ''' </summary>
    Private Function uiMstAbsen_DeleteRow(ByVal rowIndex As Integer) As Boolean
        Dim dbConn As New OleDbConnection(DSN)
        ' The id is read before any row is removed, because the grid row at rowIndex is gone after
        ' the removal below.
        Dim employee_id As String = CStr(DgvMstEmployee.Rows(rowIndex).Cells("employee_id").Value)

        ' OLE DB passes stored procedure parameters by position, not by name, so the Add calls
        ' below must keep the procedure's parameter order even though only the id carries a value.
        Dim dbCmd As New OleDbCommand("empMstEmployee_Delete", dbConn)
        dbCmd.CommandType = CommandType.StoredProcedure
        ' Only @employee_id gets a real value; every other parameter is sent as DBNull so the
        ' procedure gets its full argument list.
        dbCmd.Parameters.Add(New OleDbParameter("@employee_id", OleDbType.VarWChar, 100))
        dbCmd.Parameters("@employee_id").Value = employee_id
        dbCmd.Parameters.Add(New OleDbParameter("@employee_name", OleDbType.VarWChar, 50))
        dbCmd.Parameters("@employee_name").Value = DBNull.Value
        dbCmd.Parameters.Add(New OleDbParameter("@employee_personalid", OleDbType.VarWChar, 50))
        dbCmd.Parameters("@employee_personalid").Value = DBNull.Value
        dbCmd.Parameters.Add(New OleDbParameter("@employee_entrydate", OleDbType.DBTimeStamp, 8))
        dbCmd.Parameters("@employee_entrydate").Value = DBNull.Value
        dbCmd.Parameters.Add(New OleDbParameter("@employee_outdate", OleDbType.DBTimeStamp, 8))
        dbCmd.Parameters("@employee_outdate").Value = DBNull.Value
        dbCmd.Parameters.Add(New OleDbParameter("@employee_placeofbirthid", OleDbType.VarWChar, 100))
        dbCmd.Parameters("@employee_placeofbirthid").Value = DBNull.Value
        dbCmd.Parameters.Add(New OleDbParameter("@employee_dateofbirth", OleDbType.DBTimeStamp, 8))
        dbCmd.Parameters("@employee_dateofbirth").Value = DBNull.Value
        dbCmd.Parameters.Add(New OleDbParameter("@employee_gender", OleDbType.VarWChar, 15))
        dbCmd.Parameters("@employee_gender").Value = DBNull.Value
        dbCmd.Parameters.Add(New OleDbParameter("@employee_religion", OleDbType.VarWChar, 25))
        dbCmd.Parameters("@employee_religion").Value = DBNull.Value
        dbCmd.Parameters.Add(New OleDbParameter("@employee_maritalstatus", OleDbType.VarWChar, 25))
        dbCmd.Parameters("@employee_maritalstatus").Value = DBNull.Value
        dbCmd.Parameters.Add(New OleDbParameter("@employee_bloodtype", OleDbType.VarWChar, 5))
        dbCmd.Parameters("@employee_bloodtype").Value = DBNull.Value
        dbCmd.Parameters.Add(New OleDbParameter("@employee_citizenship", OleDbType.VarWChar, 50))
        dbCmd.Parameters("@employee_citizenship").Value = DBNull.Value
        dbCmd.Parameters.Add(New OleDbParameter("@employee_height", OleDbType.Decimal, 9))
        dbCmd.Parameters("@employee_height").Value = DBNull.Value
        dbCmd.Parameters.Add(New OleDbParameter("@employee_weight", OleDbType.Decimal, 9))
        dbCmd.Parameters("@employee_weight").Value = DBNull.Value
        dbCmd.Parameters.Add(New OleDbParameter("@employee_jamsostek", OleDbType.VarWChar, 15))
        dbCmd.Parameters("@employee_jamsostek").Value = DBNull.Value
        dbCmd.Parameters.Add(New OleDbParameter("@employee_address1", OleDbType.VarWChar, 400))
        dbCmd.Parameters("@employee_address1").Value = DBNull.Value
        dbCmd.Parameters.Add(New OleDbParameter("@employee_address2", OleDbType.VarWChar, 400))
        dbCmd.Parameters("@employee_address2").Value = DBNull.Value
        dbCmd.Parameters.Add(New OleDbParameter("@employee_notelp1", OleDbType.VarWChar, 40))
        dbCmd.Parameters("@employee_notelp1").Value = DBNull.Value
        dbCmd.Parameters.Add(New OleDbParameter("@employee_notelp2", OleDbType.VarWChar, 40))
        dbCmd.Parameters("@employee_notelp2").Value = DBNull.Value
        dbCmd.Parameters.Add(New OleDbParameter("@employee_npwp", OleDbType.VarWChar, 15))
        dbCmd.Parameters("@employee_npwp").Value = DBNull.Value
        dbCmd.Parameters.Add(New OleDbParameter("@division_id", OleDbType.VarWChar, 100))
        dbCmd.Parameters("@division_id").Value = DBNull.Value
        dbCmd.Parameters.Add(New OleDbParameter("@department_id", OleDbType.VarWChar, 100))
        dbCmd.Parameters("@department_id").Value = DBNull.Value
        dbCmd.Parameters.Add(New OleDbParameter("@unit_id", OleDbType.VarWChar, 100))
        dbCmd.Parameters("@unit_id").Value = DBNull.Value
        dbCmd.Parameters.Add(New OleDbParameter("@grade_id", OleDbType.VarWChar, 100))
        dbCmd.Parameters("@grade_id").Value = DBNull.Value
        dbCmd.Parameters.Add(New OleDbParameter("@race_id", OleDbType.VarWChar, 100))
        dbCmd.Parameters("@race_id").Value = DBNull.Value
        dbCmd.Parameters.Add(New OleDbParameter("@employee_photo", OleDbType.VarWChar, 50))
        dbCmd.Parameters("@employee_photo").Value = DBNull.Value
        dbCmd.Parameters.Add(New OleDbParameter("@position_id", OleDbType.VarWChar, 100))
        dbCmd.Parameters("@position_id").Value = DBNull.Value
        ' The deleted flag is also sent as DBNull, so this call itself supplies no value for it.
        dbCmd.Parameters.Add(New OleDbParameter("@employee_deleted", OleDbType.Boolean, 1))
        dbCmd.Parameters("@employee_deleted").Value = DBNull.Value
        dbCmd.Parameters.Add(New OleDbParameter("@employeetype_id", OleDbType.VarWChar, 100))
        dbCmd.Parameters("@employeetype_id").Value = DBNull.Value
        dbCmd.Parameters.Add(New OleDbParameter("@employeetypedetail_id", OleDbType.VarWChar, 100))
        dbCmd.Parameters("@employeetypedetail_id").Value = DBNull.Value
        dbCmd.Parameters.Add(New OleDbParameter("@ptkp_id", OleDbType.VarWChar, 100))
        dbCmd.Parameters("@ptkp_id").Value = DBNull.Value
        dbCmd.Parameters.Add(New OleDbParameter("@office_id", OleDbType.VarWChar, 100))
        dbCmd.Parameters("@office_id").Value = DBNull.Value
        dbCmd.Parameters.Add(New OleDbParameter("@company_id", OleDbType.VarWChar, 20))
        dbCmd.Parameters("@company_id").Value = DBNull.Value
        dbCmd.Parameters.Add(New OleDbParameter("@employee_jamsostekflag", OleDbType.Integer, 4))
        dbCmd.Parameters("@employee_jamsostekflag").Value = DBNull.Value
        dbCmd.Parameters.Add(New OleDbParameter("@employee_createdate", OleDbType.DBTimeStamp, 8))
        dbCmd.Parameters("@employee_createdate").Value = DBNull.Value
        dbCmd.Parameters.Add(New OleDbParameter("@employee_modifyby", OleDbType.VarWChar, 40))
        dbCmd.Parameters("@employee_modifyby").Value = DBNull.Value
        dbCmd.Parameters.Add(New OleDbParameter("@employee_modifydate", OleDbType.DBTimeStamp, 8))
        dbCmd.Parameters("@employee_modifydate").Value = DBNull.Value
        dbCmd.Parameters.Add(New OleDbParameter("@employee_createby", OleDbType.VarWChar, 40))
        dbCmd.Parameters("@employee_createby").Value = DBNull.Value
        Try
            ' The connection is opened only here, inside the Try, so an open failure reaches the
            ' same message boxes and the Finally still closes it.
            dbConn.Open()
            dbCmd.ExecuteNonQuery()
            ' With more than one row, another employee is opened so the form does not keep showing
            ' the deleted one. Example with three rows: deleting index 0 opens index 1 and then
            ' removes index 0. Deleting index 2 opens index 1 and then removes index 2. Deleting
            ' index 1 removes it first, so index 1 then holds the former third row, which is
            ' opened.
            If DgvMstEmployee.Rows.Count > 1 Then
                If rowIndex = 0 Then
                    Dim r As Integer = rowIndex + 1
                    uiMstAbsen_OpenRow(r)
                    ' Removal goes through DefaultView(rowIndex), so the grid's row order has to
                    ' match the table's default view for the right row to be removed.
                    tbl_MstEmployee.Rows.Remove(tbl_MstEmployee.DefaultView(rowIndex).Row)
                ElseIf rowIndex = DgvMstEmployee.Rows.Count - 1 Then
                    Dim r As Integer = rowIndex - 1
                    uiMstAbsen_OpenRow(r)
                    tbl_MstEmployee.Rows.Remove(tbl_MstEmployee.DefaultView(rowIndex).Row)
                Else
                    tbl_MstEmployee.Rows.Remove(tbl_MstEmployee.DefaultView(rowIndex).Row)
                    uiMstAbsen_OpenRow(rowIndex)
                End If
            Else
                ' With only one row left, no neighbour exists, so the header copy is cleared and
                ' the last row removed without opening anything.
                tbl_MstEmployee_Temp.Clear()
                tbl_MstEmployee.Rows.Remove(tbl_MstEmployee.DefaultView(rowIndex).Row)
            End If
        Catch ex As OleDbException
            MessageBox.Show(ex.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' Runs after both success and failure, so the connection opened above is always
            ' released.
            dbConn.Close()
        End Try
    End Function
#End Region
#Region "Function Employee"
    ''' <summary>
    ''' Opens the employee at rowIndex by loading the header and then the absence rows, with a wait
    ''' cursor and the before/after events around the load. A failure in either load is shown as a
    ''' message, and the method still raises FormAfterOpenRow and returns True.
    ''' </summary>
    Private Function uiMstAbsen_OpenRow(ByVal rowIndex As Integer) As Boolean
        Dim dbConn As New OleDbConnection(DSN)
        Dim employee_id As String = CStr(DgvMstEmployee.Rows(rowIndex).Cells("employee_id").Value)
        Dim employee_personalid As String = CStr(DgvMstEmployee.Rows(rowIndex).Cells("employee_id").Value)
        ' company_id is passed to the header load together with the employee id.
        Dim company_id As String = CStr(DgvMstEmployee.Rows(rowIndex).Cells("company_id").Value)
        Me.Cursor = Cursors.WaitCursor
        ' Raised before any table is touched, so handlers still see the previously loaded data.
        RaiseEvent FormBeforeOpenRow(employee_id)
        Try
            uiMstAbsen_OpenRowMaster(company_id, employee_id, dbConn)
            ' Runs after the header load has finished, because uiMstAbsen_OpenRowMaster blocks
            ' until the worker is done. An exception from the header load skips this detail load.
            uiMstAbsen_OpenRowDetil(employee_personalid, dbConn)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Master Employee Absen: uiMstEmployeeTraining_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
        End Try
        RaiseEvent FormAfterOpenRow(employee_id)
        ' The cursor is reset outside the Try, so it returns to the arrow even when loading
        ' failed.
        Me.Cursor = Cursors.Arrow
        Return True
    End Function
    ''' <summary>
    ''' Loads the employee header through the open-row worker and waits for it, then shows it in
    ''' the header boxes bound to tbl_MstEmployee_Temp.
    ''' </summary>
    Private Function uiMstAbsen_OpenRowMaster(ByVal company_id As String, ByVal employee_id As String, ByVal dbConn As OleDbConnection) As Boolean
        mdataset = New DataSet
        ' finish is reset before the worker starts; the wait loop below ends only when it becomes
        ' True again. The form is handed to the worker as Me.
        finish = False
        objThreadClass = New clsThread_OpenRowAbsen(employee_id, mdataset, ServiceUrl, Me, _CHANNEL, proxy, proxyip, proxyport, UserName, UserPassword)
        objNewThread = New System.Threading.Thread(AddressOf objThreadClass.StartThreadOpenRowMaster)
        objNewThread.Start()
        ' DoEvents keeps the window painting and handling input during the wait. Sleep(10) stops
        ' the loop from spinning at full speed.
        While Not finish
            Application.DoEvents()
            System.Threading.Thread.Sleep(10)
        End While
        ' The old header rows are cleared before importing, so the copy holds only the rows of the
        ' employee just loaded.
        tbl_MstEmployee_Temp.Clear()
        For Each row As DataRow In mdataset.Tables("tbl_MstEmployee").Rows
            tbl_MstEmployee_Temp.ImportRow(row)
        Next
        ' AcceptChanges marks the imported rows Unchanged, so GetChanges in
        ' uiMstAbsen_ConfirmSaveBeforeMove reports only edits the user makes after this load.
        tbl_MstEmployee_Temp.AcceptChanges()
        ' Refreshing the CurrencyManager makes the bound header controls show the new rows.
        CType(BindingContext(tbl_MstEmployee_Temp), CurrencyManager).Refresh()
        ' This size is the baseline that uiMstAbsen_ConfirmSaveBeforeMove compares with the
        ' current size to see whether rows were added or removed.
        tbl_MstEmployee_Temp_Size = GetDataTableSize(tbl_MstEmployee_Temp)
        Return True
    End Function
    ''' <summary>
    ''' Loads the absence rows for one employee from the wsDataset service and binds them to
    ''' DgvMstabsen. Service errors are rethrown with this method's name so uiMstAbsen_OpenRow can
    ''' show them. It has no Return, so it yields False.
    ''' </summary>
    Private Function uiMstAbsen_OpenRowDetil(ByVal employee_personalid As String, ByVal dbConn As OleDbConnection) As Boolean
        Dim ds As New DataSet
        ' The loading indicator is refreshed now, because the service call below blocks the UI
        ' thread until it returns.
        fLoadingIndicator.SetMessage("Loading Open Data Master")
        fLoadingIndicator.Refresh()
        tbl_MstAbsen.Clear()
        Try
            wsDataset.uiMstAbsen_OpenRowDetil(ds, employee_personalid)
            ' tbl_MstAbsen is replaced by the table from the service, not filled in place. The
            ' Clear above therefore empties only the previous table object.
            tbl_MstAbsen = ds.Tables("tbl_MstAbsen")
            DgvMstabsen.DataSource = tbl_MstAbsen
        Catch ex As Exception
            Throw New Exception("Master Employee Absen: uiMstAbsen_OpenRowDetil()" + vbCrLf + ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Adds a blank row to the absence table through its binding, so DgvMstabsen shows it as the
    ''' current row. It yields False.
    ''' </summary>
    Private Function uiMstAbsen_RowDetilAdd() As Boolean
        BindingContext(tbl_MstAbsen).AddNew()
    End Function
    Private Function uiMstAbsen_RowDetilDelete() As Boolean
        Dim dgvC As DataGridViewCell
        Try
            ' Reading SelectedCells(0) throws when nothing is selected; the method then exits
            ' without deleting.
            dgvC = DgvMstabsen.SelectedCells(0)
        Catch ex As Exception
            Exit Function
        End Try
        ' The grid's placeholder new row cannot be removed, so only a real current row is deleted.
        If DgvMstabsen.CurrentRow IsNot Nothing AndAlso DgvMstabsen.CurrentRow.IsNewRow = False Then
            DgvMstabsen.Rows.Remove(DgvMstabsen.CurrentRow)
        End If
    End Function
    ''' <summary>
    ''' Moves to the first employee. While the detail tab (index 1) is shown and the data is not
    ''' locked, the user is asked about unsaved changes first; on other tabs the move always goes
    ''' ahead.
    ''' </summary>
    Private Function uiMstAbsen_First() As Boolean
        Dim tabSelectedIndex As Integer
        Dim CanMoveRow As Boolean
        Dim Confirm_Message As String = "Data has been changed. " & vbCrLf & _
            "Save data changes before move to first record ?"
        tabSelectedIndex = Me.ftabMain.SelectedIndex
        ' With an empty grid there is no row to move to, so nothing happens.
        If DgvMstEmployee.Rows.Count > 0 Then
            Select Case tabSelectedIndex
                Case 1 'Detil
                    If DATA_ISLOCKED Then
                        CanMoveRow = True
                    Else
                        CanMoveRow = uiMstAbsen_ConfirmSaveBeforeMove(Confirm_Message)
                    End If
                Case Else
                    CanMoveRow = True
            End Select
            If CanMoveRow Then
                ' Setting CurrentCell to column 1 of the target row is what moves the selection;
                ' uiMstAbsen_RefreshPosition then reloads that row.
                DgvMstEmployee.CurrentCell = DgvMstEmployee.Item(1, 0)
                uiMstAbsen_RefreshPosition()
            End If
        End If
    End Function
    ''' <summary>
    ''' Moves one employee back using the same save check as uiMstAbsen_First.
    ''' </summary>
    Private Function uiMstAbsen_Prev() As Boolean
        Dim tabSelectedIndex As Integer
        Dim CanMoveRow As Boolean
        Dim Confirm_Message As String = "Data has been changed. " & vbCrLf & _
            "Save data changes before move to previous record ?"
        tabSelectedIndex = Me.ftabMain.SelectedIndex
        If DgvMstEmployee.Rows.Count > 0 Then
            Select Case tabSelectedIndex
                Case 1 'Detil
                    If DATA_ISLOCKED Then
                        CanMoveRow = True
                    Else
                        CanMoveRow = uiMstAbsen_ConfirmSaveBeforeMove(Confirm_Message)
                    End If
                Case Else
                    CanMoveRow = True
            End Select
            If CanMoveRow Then
                ' At row 0 there is no previous row. The check may still have asked the user, but
                ' the position does not change.
                If DgvMstEmployee.CurrentCell.RowIndex > 0 Then
                    DgvMstEmployee.CurrentCell = DgvMstEmployee.Item(1, DgvMstEmployee.CurrentCell.RowIndex - 1)
                    uiMstAbsen_RefreshPosition()
                End If
            End If
        End If
    End Function
    ''' <summary>
    ''' Moves one employee forward using the same save check as uiMstAbsen_First.
    ''' </summary>
    Private Function uiMstAbsen_Next() As Boolean
        Dim tabSelectedIndex As Integer
        Dim CanMoveRow As Boolean
        Dim Confirm_Message As String = "Data has been changed. " & vbCrLf & _
           "Save data changes before move to next record ?"
        tabSelectedIndex = Me.ftabMain.SelectedIndex
        If DgvMstEmployee.Rows.Count > 0 Then
            Select Case tabSelectedIndex
                Case 1 'Detil
                    If DATA_ISLOCKED Then
                        CanMoveRow = True
                    Else
                        CanMoveRow = uiMstAbsen_ConfirmSaveBeforeMove(Confirm_Message)
                    End If
                Case Else
                    CanMoveRow = True
            End Select
            If CanMoveRow Then
                ' Example: with 5 rows the last index is 4, so from row 4 no move is made.
                If DgvMstEmployee.CurrentCell.RowIndex < (DgvMstEmployee.Rows.Count - 1) Then
                    DgvMstEmployee.CurrentCell = DgvMstEmployee.Item(1, DgvMstEmployee.CurrentCell.RowIndex + 1)
                    uiMstAbsen_RefreshPosition()
                End If
            End If
        End If
    End Function
    ''' <summary>
    ''' Moves to the last employee using the same save check as uiMstAbsen_First.
    ''' </summary>
    Private Function uiMstAbsen_Last() As Boolean
        Dim tabSelectedIndex As Integer
        Dim CanMoveRow As Boolean
        Dim Confirm_Message As String = "Data has been changed. " & vbCrLf & _
           "Save data changes before move to next record ?"
        tabSelectedIndex = Me.ftabMain.SelectedIndex
        If DgvMstEmployee.Rows.Count > 0 Then
            Select Case tabSelectedIndex
                Case 1 'Detil
                    If DATA_ISLOCKED Then
                        CanMoveRow = True
                    Else
                        CanMoveRow = uiMstAbsen_ConfirmSaveBeforeMove(Confirm_Message)
                    End If
                Case Else
                    CanMoveRow = True
            End Select
            If CanMoveRow Then
                ' Rows.Count - 1 is the index of the bottom row of the grid.
                DgvMstEmployee.CurrentCell = DgvMstEmployee.Item(1, DgvMstEmployee.Rows.Count - 1)
                uiMstAbsen_RefreshPosition()
            End If
        End If
    End Function
    ''' <summary>
    ''' Reloads the current employee only while the detail tab (index 1) is shown. On other tabs,
    ''' moving the grid row does not reload the detail tables.
    ''' </summary>
    Private Function uiMstAbsen_RefreshPosition() As Boolean
        Dim tabSelectedIndex As Integer
        tabSelectedIndex = Me.ftabMain.SelectedIndex
        Select Case tabSelectedIndex
            Case 1
                uiMstAbsen_OpenRow(DgvMstEmployee.CurrentRow.Index)
            Case Else

        End Select
    End Function
#End Region
    ''' <summary>
    ''' Decides whether a record move may go ahead: True lets the caller move, False blocks it. When
    ''' edits exist, the user is asked Yes/No/Cancel. Yes saves, No moves on without saving, and
    ''' Cancel keeps the current record.
    ''' </summary>
    Private Function uiMstAbsen_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean
        Dim dbConn As New OleDbConnection(DSN)
        Dim tran As OleDbTransaction
        Dim i As Integer = 0
        Dim employee_id As Object = New Object
        Dim rowState_Master As DataRowState
        Dim result As FormSaveResult
        Dim SaveSuccess As Boolean = True

        Dim MustRefresh As Boolean = False
        ' Ending the current edits first commits values still being typed into the bound rows, so
        ' GetChanges and the size checks below include them.
        BindingContext(tbl_MstEmployee_Temp).EndCurrentEdit()
        BindingContext(tbl_MstAbsen).EndCurrentEdit()
        ' The current sizes are compared with the stored sizes. When both match and no row is
        ' modified, the move proceeds with no prompt and no save.
        If GetDataTableSize(tbl_MstEmployee_Temp) = tbl_MstEmployee_Temp_Size And tbl_MstEmployee_Temp.GetChanges(DataRowState.Modified) Is Nothing And GetDataTableSize(tbl_MstAbsen) = tbl_MstEmployeetraining_Size And tbl_MstAbsen.GetChanges(DataRowState.Modified) Is Nothing Then
            MustRefresh = False
            Return True
        Else
            MustRefresh = True
        End If
        ' Once the method gets here, MustRefresh is always True, so this block always runs.
        If DgvMstEmployee.CurrentCell Is Nothing = False Or MustRefresh Then
            BindingContext(tbl_MstEmployee_Temp).EndCurrentEdit()
            ' GetChanges returns Nothing when the table has no added, modified or deleted rows.
            ' That result drives whether the prompt is shown.
            Dim changes_Master As DataTable = tbl_MstEmployee_Temp.GetChanges()

            ' The grid edit is ended before its binding, so a cell still in edit mode is written
            ' into tbl_MstAbsen before its changes are collected.
            DgvMstabsen.EndEdit()
            BindingContext(tbl_MstAbsen).EndCurrentEdit()
            Dim changes_Detil As DataTable = tbl_MstAbsen.GetChanges()

            ' Only real row changes raise the prompt. If only the sizes differed and GetChanges
            ' found nothing, the method returns True at the Else below and the move goes ahead
            ' silently.
            If changes_Master Is Nothing = False Or changes_Detil Is Nothing = False Then
                Dim msg As DialogResult = MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Select Case msg
                    Case Windows.Forms.DialogResult.Yes
                        ' The rows are saved as the Save button saves them, through the service.
                        uiMstAbsen_Save()
                        Return True
                        RaiseEvent FormBeforeSave(employee_id)
                        dbConn.Open()
                        tran = dbConn.BeginTransaction
                        Dim RowIDX As Integer
                        Try
                            rowState_Master = tbl_MstEmployee_Temp.Rows(0).RowState
                            employee_id = tbl_MstEmployee_Temp.Rows(0).Item("employee_id")
                            If changes_Detil Is Nothing = False Then
                                For RowIDX = 0 To tbl_MstAbsen.Rows.Count - 1
                                    If tbl_MstAbsen.Rows(RowIDX).RowState = DataRowState.Added Then
                                        tbl_MstAbsen.Rows(RowIDX).Item("employee_id") = employee_id
                                    End If
                                Next
                                SaveSuccess = uiMstAbsen_SaveDetil(dbConn, tran, employee_id, changes_Detil, rowState_Master)
                                If SaveSuccess = False Then
                                    Throw New Exception("Cannot Save Detil Data")
                                End If
                                tbl_MstAbsen.AcceptChanges()
                            End If
                            tran.Commit()
                            If rowState_Master = DataRowState.Added Then
                                tbl_MstEmployee.Merge(tbl_MstEmployee_Temp)
                                BindingContext(tbl_MstEmployee).Position = BindingContext(tbl_MstEmployee).Count
                            ElseIf rowState_Master = DataRowState.Modified Then
                                Dim currentPos As Integer = BindingContext(tbl_MstEmployee).Position
                                tbl_MstEmployee.Rows.RemoveAt(currentPos)
                                tbl_MstEmployee.Merge(tbl_MstEmployee_Temp)
                                BindingContext(tbl_MstEmployee).Position = BindingContext(tbl_MstEmployee).Count
                            End If
                            result = FormSaveResult.SaveSuccess
                            MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            SaveSuccess = True
                        Catch ex As Exception
                            tran.Rollback()
                            result = FormSaveResult.SaveError
                            MessageBox.Show("Data Cannot Be Saved" + vbCrLf + ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            SaveSuccess = False
                        Finally
                            dbConn.Close()
                        End Try
                        RaiseEvent FormAfterSave(employee_id, result)
                    Case Windows.Forms.DialogResult.No
                        ' SaveSuccess is still True here, so No lets the move go ahead. Reopening
                        ' the next row then replaces both tables, so the unsaved edits are not
                        ' kept.
                        Return SaveSuccess
                    Case Windows.Forms.DialogResult.Cancel
                        ' Cancel returns False, so the navigation methods leave the current cell
                        ' where it is.
                        Return False
                End Select
            Else
                Return True
            End If
        End If
        Return SaveSuccess
    End Function
    ''' <summary>
    ''' Asks the wsDataset service for a payroll flag for the given year, month and department.
    ''' uiMstAbsen_FormError treats True as "already posted".
    ''' </summary>
    Private Function Getpayroll(ByVal tahun As String, ByVal bulan As String, ByVal department_id As String) As Boolean
        Dim vblFlag_Temp As Boolean
        vblFlag_Temp = wsDataset.Getpayroll(tahun, bulan, department_id)
        Return vblFlag_Temp
    End Function
    ''' <summary>
    ''' Asks the wsDataset service for a flag for the given year and month for the employee in
    ''' obj_Employee_personalid. uiMstAbsen_FormError treats False as "no payroll data".
    ''' </summary>
    Private Function Getblth(ByVal tahun As String, ByVal bulan As String) As Boolean
        Dim vblFlag_Temp As Boolean
        vblFlag_Temp = wsDataset.Getblth(tahun, bulan, obj_Employee_personalid.Text)
        Return vblFlag_Temp
    End Function
    ''' <summary>
    ''' Checks the current absence row and returns True when it finds a problem, after showing the
    ''' message. It returns False when the row passes. Every failed check throws, and the Catch
    ''' turns it into the message, so only the first failure is reported.
    ''' </summary>
    Private Function uiMstAbsen_FormError() As Boolean
        Dim UserConfirmation As MsgBoxResult
        Dim m_strMessage As String
        Dim I, I2 As Integer
        Dim dgSelectedRows As DataGridViewSelectedRowCollection = Nothing
        Dim bulan2 As String
        Dim tahun2 As String
        Try
            Dim strMessage As String = ""
            Dim isError As Boolean = False
            dgSelectedRows = DgvMstabsen.SelectedRows
            ' If DgvMstabsen has no current row, CurrentRow.Index throws. The Catch then shows
            ' that error and returns True, so the row counts as invalid.
            bulan2 = CStr(DgvMstabsen.Rows(DgvMstabsen.CurrentRow.Index).Cells("bulan").Value)
            tahun2 = CStr(DgvMstabsen.Rows(DgvMstabsen.CurrentRow.Index).Cells("tahun").Value)

            ' CInt of a VB Boolean gives -1 for True and 0 for False, so I2 is nonzero exactly
            ' when Getpayroll returned True.
            I2 = CInt(Getpayroll(tahun2, bulan2, obj_Department_id.Text))

            If I2 Then
                strMessage = "Data sudah Posting" & vbCrLf
                Throw New Exception(strMessage)
            End If

            I = CInt(Getblth(tahun2, bulan2))
            If I = 0 Then
                strMessage = "Data payroll tidak ada !!" & vbCrLf
                Throw New Exception(strMessage)
            End If

            ' The year and month checks run after the two service calls, so those calls receive
            ' the cell values even when a cell is empty.
            If DgvMstabsen.Rows(DgvMstabsen.CurrentRow.Index).Cells("tahun").Value = "" Then
                strMessage = "Tahun harus diisi  !!!"
                ' The error provider marks the whole absence grid, not the single cell, before the
                ' exception carries the message to the Catch.
                objFormError.SetError(DgvMstabsen, strMessage)
                Throw New Exception(strMessage)
            End If

            If DgvMstabsen.Rows(DgvMstabsen.CurrentRow.Index).Cells("bulan").Value = "" Then
                strMessage = "Bulan harus diisi"
                objFormError.SetError(DgvMstabsen, strMessage)
                Throw New Exception(strMessage)
            End If
        Catch ex As Exception

            ' All failures, including unexpected exceptions, reach the user as this exclamation
            ' message with the screen's name as the title.
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return True
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Handles this form's own FormAfterSave event; the handler body is empty, so the event has no
    ''' effect here.
    ''' </summary>
    Private Sub uiMstEmployeeabsen_FormAfterSave(ByRef id As Object, ByVal result As FormSaveResult) Handles Me.FormAfterSave

    End Sub

End Class
