' Deletes employees, loads one employee's header, transfer and contract data, and moves between
' rows of the employee grid, asking whether to save before leaving changed data. The First, Prev,
' Next and Last routines set the grid's current cell and call RefreshPosition, which calls OpenRow
' only while ftabMain shows tab index 1. OpenRow fills tbl_MstEmployee_Temp,
' tbl_MstEmployeemutation and tbl_MstEmployeecontract through wsDataset and records a size
' baseline for the header table. ConfirmSaveBeforeMove later checks those tables against that
' baseline and their pending changes. The delete routines remove the row from tbl_MstEmployee and
' open a neighbouring row so the detail view stays filled.
Imports System.Data.OleDb
Imports System.Runtime.InteropServices

Partial Public Class uiMstEmpUpdate
    Inherits uiBase

    'Event

    'Datatable to store data

    'Dataset from Webservices

    Private Function uiMstEmployee_DeleteRow(ByVal rowIndex As Integer) As Boolean
        'Declare
        Dim lRowIndex As New Integer
        Dim employee_id As String

        ' The id is read from the grid before anything changes, so rowIndex must still point at
        ' the row being deleted.
        employee_id = DgvMstEmployee.Rows(rowIndex).Cells("employee_id").Value

        Try

            ' The web service delete runs first, so if it throws, the catch blocks leave the grid
            ' and tbl_MstEmployee untouched.
            Call wsDataset.uiMstEmployee_DeleteRow(employee_id)
            ' With more than one row, a neighbour is opened so the detail tabs show a remaining
            ' employee instead of the deleted one.
            If DgvMstEmployee.Rows.Count > 1 Then

                ' For the first row, row 1 is opened while the deleted row still sits at index 0;
                ' after the removal, that neighbour becomes index 0.
                If rowIndex = 0 Then
                    lRowIndex = rowIndex + 1
                    Call uiMstEmployee_OpenRow(lRowIndex)
                    ' The grid row index is a position in tbl_MstEmployee's view, which the grid
                    ' shows, so the row is taken from the view however the grid is sorted.
                    tbl_MstEmployee.Rows.Remove(tbl_MstEmployee.DefaultView(rowIndex).Row)
                ElseIf rowIndex = DgvMstEmployee.Rows.Count - 1 Then
                    ' For the last row, the previous row is opened. For example, with 5 rows and
                    ' rowIndex 4, row 3 is opened and then row 4 is removed.
                    lRowIndex = rowIndex - 1
                    Call uiMstEmployee_OpenRow(lRowIndex)
                    tbl_MstEmployee.Rows.Remove(tbl_MstEmployee.DefaultView(rowIndex).Row)
                Else
                    ' In the middle case the order is reversed: the removal shifts the following
                    ' row into rowIndex, so opening rowIndex shows it. For example, deleting index
                    ' 2 of 5 opens the former index 3.
                    tbl_MstEmployee.Rows.Remove(tbl_MstEmployee.DefaultView(rowIndex).Row)
                    Call uiMstEmployee_OpenRow(rowIndex)
                End If

            Else
                ' Removing the only row leaves nothing to open, so the header table is cleared to
                ' empty the detail view.
                tbl_MstEmployee_Temp.Clear()
                tbl_MstEmployee.Rows.Remove(tbl_MstEmployee.DefaultView(rowIndex).Row)
            End If

        Catch oleDbExcept As OleDbException
            ' Database errors get a titled error box, other errors a plain box; both end the
            ' function without touching the local table.
            MessageBox.Show(oleDbExcept.Message, "OLE DB Error", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        Catch Except As Exception
            MessageBox.Show(Except.Message)
            Exit Function
        Finally
        End Try

    End Function
    ''' <summary>
    ''' Deletes the employee in the grid row directly in the database through the
    ''' empMstEmployee_Delete stored procedure, then updates the grid and detail view the same way
    ''' as uiMstEmployee_DeleteRow.
    ''' </summary>
    Private Function uiMstEmployee_DeleteRowDetil(ByVal rowIndex As Integer) As Boolean
        'Declare
        Dim objDbConn As New OleDbConnection(DSN)
        Dim employee_id As String
        Dim strSQL As String
        Dim objDbCmd As OleDbCommand
        Dim lRowIndex As New Integer

        employee_id = DgvMstEmployee.Rows(rowIndex).Cells("employee_id").Value

        ' The connection string comes from DSN; the connection is opened only inside the Try
        ' below, so an open failure is reported by its catch blocks.
        objDbCmd = New OleDbCommand("empMstEmployee_Delete", objDbConn)
        objDbCmd.CommandType = CommandType.StoredProcedure

        ' OLE DB passes stored procedure parameters by position, not by name, so these Add calls
        ' must stay in the order the procedure declares its parameters.
        objDbCmd.Parameters.Add(New OleDbParameter("@employee_id", OleDbType.VarWChar, 100))
        objDbCmd.Parameters("@employee_id").Value = employee_id

        objDbCmd.Parameters.Add(New OleDbParameter("@employee_name", OleDbType.VarWChar, 50))
        ' Only the employee id carries a value; every other parameter is sent as DBNull.
        objDbCmd.Parameters("@employee_name").Value = System.DBNull.Value

        objDbCmd.Parameters.Add(New OleDbParameter("@employee_personalid", OleDbType.VarWChar, 50))
        objDbCmd.Parameters("@employee_personalid").Value = System.DBNull.Value

        objDbCmd.Parameters.Add(New OleDbParameter("@employee_entrydate", OleDbType.DBTimeStamp, 8))
        objDbCmd.Parameters("@employee_entrydate").Value = System.DBNull.Value

        objDbCmd.Parameters.Add(New OleDbParameter("@employee_outdate", OleDbType.DBTimeStamp, 8))
        objDbCmd.Parameters("@employee_outdate").Value = System.DBNull.Value

        objDbCmd.Parameters.Add(New OleDbParameter("@employee_placeofbirthid", OleDbType.VarWChar, 100))
        objDbCmd.Parameters("@employee_placeofbirthid").Value = System.DBNull.Value

        objDbCmd.Parameters.Add(New OleDbParameter("@employee_dateofbirth", OleDbType.DBTimeStamp, 8))
        objDbCmd.Parameters("@employee_dateofbirth").Value = System.DBNull.Value

        objDbCmd.Parameters.Add(New OleDbParameter("@employee_gender", OleDbType.VarWChar, 15))
        objDbCmd.Parameters("@employee_gender").Value = System.DBNull.Value

        objDbCmd.Parameters.Add(New OleDbParameter("@employee_religion", OleDbType.VarWChar, 25))
        objDbCmd.Parameters("@employee_religion").Value = System.DBNull.Value

        objDbCmd.Parameters.Add(New OleDbParameter("@employee_maritalstatus", OleDbType.VarWChar, 25))
        objDbCmd.Parameters("@employee_maritalstatus").Value = System.DBNull.Value

        objDbCmd.Parameters.Add(New OleDbParameter("@employee_bloodtype", OleDbType.VarWChar, 5))
        objDbCmd.Parameters("@employee_bloodtype").Value = System.DBNull.Value

        objDbCmd.Parameters.Add(New OleDbParameter("@employee_citizenship", OleDbType.VarWChar, 50))
        objDbCmd.Parameters("@employee_citizenship").Value = System.DBNull.Value

        objDbCmd.Parameters.Add(New OleDbParameter("@employee_height", OleDbType.Decimal, 9))
        objDbCmd.Parameters("@employee_height").Value = System.DBNull.Value

        objDbCmd.Parameters.Add(New OleDbParameter("@employee_weight", OleDbType.Decimal, 9))
        objDbCmd.Parameters("@employee_weight").Value = System.DBNull.Value

        objDbCmd.Parameters.Add(New OleDbParameter("@employee_jamsostek", OleDbType.VarWChar, 15))
        objDbCmd.Parameters("@employee_jamsostek").Value = System.DBNull.Value

        objDbCmd.Parameters.Add(New OleDbParameter("@employee_idno", OleDbType.VarWChar, 30))
        objDbCmd.Parameters("@employee_idno").Value = System.DBNull.Value

        objDbCmd.Parameters.Add(New OleDbParameter("@employee_address1", OleDbType.VarWChar, 400))
        objDbCmd.Parameters("@employee_address1").Value = System.DBNull.Value

        objDbCmd.Parameters.Add(New OleDbParameter("@employee_address2", OleDbType.VarWChar, 400))
        objDbCmd.Parameters("@employee_address2").Value = System.DBNull.Value

        objDbCmd.Parameters.Add(New OleDbParameter("@employee_notelp1", OleDbType.VarWChar, 40))
        objDbCmd.Parameters("@employee_notelp1").Value = System.DBNull.Value

        objDbCmd.Parameters.Add(New OleDbParameter("@employee_notelp2", OleDbType.VarWChar, 40))
        objDbCmd.Parameters("@employee_notelp2").Value = System.DBNull.Value

        objDbCmd.Parameters.Add(New OleDbParameter("@employee_npwp", OleDbType.VarWChar, 15))
        objDbCmd.Parameters("@employee_npwp").Value = System.DBNull.Value

        objDbCmd.Parameters.Add(New OleDbParameter("@division_id", OleDbType.VarWChar, 100))
        objDbCmd.Parameters("@division_id").Value = System.DBNull.Value

        objDbCmd.Parameters.Add(New OleDbParameter("@department_id", OleDbType.VarWChar, 100))
        objDbCmd.Parameters("@department_id").Value = System.DBNull.Value

        objDbCmd.Parameters.Add(New OleDbParameter("@unit_id", OleDbType.VarWChar, 100))
        objDbCmd.Parameters("@unit_id").Value = System.DBNull.Value

        objDbCmd.Parameters.Add(New OleDbParameter("@grade_id", OleDbType.VarWChar, 100))
        objDbCmd.Parameters("@grade_id").Value = System.DBNull.Value

        objDbCmd.Parameters.Add(New OleDbParameter("@race_id", OleDbType.VarWChar, 100))
        objDbCmd.Parameters("@race_id").Value = System.DBNull.Value

        objDbCmd.Parameters.Add(New OleDbParameter("@employee_photo", OleDbType.VarWChar, 50))
        objDbCmd.Parameters("@employee_photo").Value = System.DBNull.Value

        objDbCmd.Parameters.Add(New OleDbParameter("@position_id", OleDbType.VarWChar, 100))
        objDbCmd.Parameters("@position_id").Value = System.DBNull.Value

        objDbCmd.Parameters.Add(New OleDbParameter("@employee_deleted", OleDbType.Boolean, 1))
        objDbCmd.Parameters("@employee_deleted").Value = System.DBNull.Value

        objDbCmd.Parameters.Add(New OleDbParameter("@employeetype_id", OleDbType.VarWChar, 100))
        objDbCmd.Parameters("@employeetype_id").Value = System.DBNull.Value

        objDbCmd.Parameters.Add(New OleDbParameter("@employeetypedetail_id", OleDbType.VarWChar, 100))
        objDbCmd.Parameters("@employeetypedetail_id").Value = System.DBNull.Value

        objDbCmd.Parameters.Add(New OleDbParameter("@ptkp_id", OleDbType.VarWChar, 100))
        objDbCmd.Parameters("@ptkp_id").Value = System.DBNull.Value

        objDbCmd.Parameters.Add(New OleDbParameter("@office_id", OleDbType.VarWChar, 100))
        objDbCmd.Parameters("@office_id").Value = System.DBNull.Value

        objDbCmd.Parameters.Add(New OleDbParameter("@company_id", OleDbType.VarWChar, 100))
        objDbCmd.Parameters("@company_id").Value = System.DBNull.Value

        objDbCmd.Parameters.Add(New OleDbParameter("@employee_jamsostekflag", OleDbType.Integer, 4))
        objDbCmd.Parameters("@employee_jamsostekflag").Value = System.DBNull.Value

        objDbCmd.Parameters.Add(New OleDbParameter("@employee_createdate", OleDbType.DBTimeStamp, 8))
        objDbCmd.Parameters("@employee_createdate").Value = System.DBNull.Value

        objDbCmd.Parameters.Add(New OleDbParameter("@employee_modifyby", OleDbType.VarWChar, 40))
        objDbCmd.Parameters("@employee_modifyby").Value = System.DBNull.Value

        objDbCmd.Parameters.Add(New OleDbParameter("@employee_modifydate", OleDbType.DBTimeStamp, 8))
        objDbCmd.Parameters("@employee_modifydate").Value = System.DBNull.Value

        objDbCmd.Parameters.Add(New OleDbParameter("@employee_createby", OleDbType.VarWChar, 40))
        objDbCmd.Parameters("@employee_createby").Value = System.DBNull.Value

        Try
            objDbConn.Open()
            ' The local tables are changed only after ExecuteNonQuery returns, so a failed delete
            ' leaves the grid as it was.
            objDbCmd.ExecuteNonQuery()
            ' The neighbour handling is the same as in uiMstEmployee_DeleteRow: open row 1 when
            ' deleting row 0, the previous row when deleting the last row, otherwise remove first
            ' and then open the row that slides into rowIndex.
            If DgvMstEmployee.Rows.Count > 1 Then

                If rowIndex = 0 Then
                    lRowIndex = rowIndex + 1
                    Call uiMstEmployee_OpenRow(lRowIndex)
                    tbl_MstEmployee.Rows.Remove(tbl_MstEmployee.DefaultView(rowIndex).Row)
                ElseIf rowIndex = DgvMstEmployee.Rows.Count - 1 Then
                    lRowIndex = rowIndex - 1
                    Call uiMstEmployee_OpenRow(lRowIndex)
                    tbl_MstEmployee.Rows.Remove(tbl_MstEmployee.DefaultView(rowIndex).Row)
                Else
                    tbl_MstEmployee.Rows.Remove(tbl_MstEmployee.DefaultView(rowIndex).Row)
                    Call uiMstEmployee_OpenRow(rowIndex)
                End If

            Else
                tbl_MstEmployee_Temp.Clear()
                tbl_MstEmployee.Rows.Remove(tbl_MstEmployee.DefaultView(rowIndex).Row)
            End If

        Catch oleDbExcept As OleDbException
            MessageBox.Show(oleDbExcept.Message, "OLE DB Error", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        Catch Except As Exception
            MessageBox.Show(Except.Message)
            Exit Function
        Finally
            ' The connection is closed in Finally, so it is released both after success and after
            ' either error box.
            objDbConn.Close()
        End Try

    End Function
    ''' <summary>
    ''' Loads everything shown for the employee at grid position rowIndex, wrapped between the
    ''' FormBeforeOpenRow and FormAfterOpenRow events.
    ''' </summary>
    Private Function uiMstEmployee_OpenRow(ByVal rowIndex As Integer) As Boolean
        'Declare
        Dim dbConn As New OleDbConnection(DSN)
        Dim employee_id As String
        Dim company_id As String

        employee_id = DgvMstEmployee.Rows(rowIndex).Cells("employee_id").Value
        company_id = DgvMstEmployee.Rows(rowIndex).Cells("company_id").Value
        Me.Cursor = Cursors.WaitCursor

        ' Listeners get the employee id before any table is cleared or reloaded.
        RaiseEvent FormBeforeOpenRow(employee_id)

        Try
            ' Header, transfers and contracts load in this order. The transfer and contract
            ' loaders rethrow their errors with their own name prepended, so one message box here
            ' reports which load failed, and later loads are skipped.
            Call uiMstEmployee_OpenRowMaster(company_id, employee_id, dbConn)
            Call uiMstEmployee_OpenRowMutation(employee_id, dbConn)
            Call uiMstEmployee_OpenRowContract(employee_id, dbConn)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Master Employee: uiMstEmployee_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
        End Try

        ' The after-event is raised and the cursor restored even when loading failed, and the
        ' function still returns True in that case.
        RaiseEvent FormAfterOpenRow(employee_id)

        Me.Cursor = Cursors.Arrow
        uiMstEmployee_OpenRow = True

    End Function
    ''' <summary>
    ''' Refills tbl_MstEmployee_Temp with the header row returned by the web service for
    ''' employee_id.
    ''' </summary>
    Private Function uiMstEmployee_OpenRowMaster(ByVal company_id As String, ByVal employee_id As String _
    , ByVal dbConn As OleDbConnection) As Boolean

        Dim dsResult As New DataSet
        wsDataset.uiMstEmployee_OpenRowHeader(dsResult, employee_id, UserNameweb, UserNameweb, UserPassword)
        ' Binding is stopped around Clear so bound controls don't react to the emptied table;
        ' merging happens after binding is restarted.
        BindingStop()
        tbl_MstEmployee_Temp.Clear()
        BindingStart()
        tbl_MstEmployee_Temp.Merge(dsResult.Tables(0))
        ' AcceptChanges marks the merged rows as unchanged, so GetChanges in
        ' uiMstEmployee_ConfirmSaveBeforeMove reports only edits made after loading.
        tbl_MstEmployee_Temp.AcceptChanges()
        ' This size is the baseline the fast path in uiMstEmployee_ConfirmSaveBeforeMove compares
        ' against.
        tbl_MstEmployee_Temp_Size = GetDataTableSize(tbl_MstEmployee_Temp)
        nmfoto = ""
        ' nmfoto is the first row's employee_photo, or an empty string when there is no row or the
        ' value is DBNull.
        If tbl_MstEmployee_Temp.Rows.Count > 0 Then nmfoto = clsUtil.IsDbNull(tbl_MstEmployee_Temp.Rows(0)("employee_photo"), "")
        Return True

    End Function
    ''' <summary>
    ''' Replaces tbl_MstEmployeemutation with the transfer table returned for employee_id and binds
    ''' it to DgvMstmutation.
    ''' </summary>
    Private Function uiMstEmployee_OpenRowMutation(ByVal employee_id As String _
    , ByVal dbConn As OleDbConnection) As Boolean

        Dim dsResult As New DataSet
        fLoadingIndicator.SetMessage("Loading Open Data Master")
        fLoadingIndicator.Refresh()

        'Clear Datatable
        tbl_MstEmployeemutation.Clear()
        Try
            wsDataset.uiMstEmployee_OpenRowMutation(dsResult, employee_id)
            ' The field is pointed at the service's table named "tbl_MstEmployeemutation", so the
            ' Clear above empties the previous instance, and bindings made to the old object no
            ' longer follow the new data.
            tbl_MstEmployeemutation = dsResult.Tables("tbl_MstEmployeemutation")
            DgvMstmutation.DataSource = tbl_MstEmployeemutation

        Catch ex As Exception
            ' Rethrown with the function name so uiMstEmployee_OpenRow can show where loading
            ' stopped.
            Throw (New Exception("Master Employee: uiMstEmployee_OpenRowmutation()" + vbCrLf + ex.Message))
        End Try

    End Function
    ''' <summary>
    ''' Same steps as the transfer loader, for the "tbl_MstEmployeeContract" table and
    ''' DgvMstEmployeecontract.
    ''' </summary>
    Private Function uiMstEmployee_OpenRowContract(ByVal employee_id As String _
    , ByVal dbConn As OleDbConnection) As Boolean

        Dim dsResult As New DataSet
        fLoadingIndicator.SetMessage("Loading Open Data Master")
        fLoadingIndicator.Refresh()

        'Clear Datatable
        tbl_MstEmployeecontract.Clear()
        Try
            wsDataset.uiMstEmployee_OpenRowContract(dsResult, employee_id)
            tbl_MstEmployeecontract = dsResult.Tables("tbl_MstEmployeeContract")
            DgvMstEmployeecontract.DataSource = tbl_MstEmployeecontract

        Catch ex As Exception
            Throw (New Exception("Master Employee: uiMstEmployee_OpenRowContract()" + vbCrLf + ex.Message))
        End Try

    End Function
    ''' <summary>
    ''' Adding a detail row on either the transfer tab or the contract tab calls Load_struktur; any
    ''' other selected tab does nothing.
    ''' </summary>
    Private Function uiMstEmployee_RowDetilAdd() As Boolean
        Dim tabpage_name As String

        tabpage_name = CType(ftabDataDetil, TabControl).SelectedTab.Name

        Select Case tabpage_name

            Case "ftabDataDetil_Mutation"
                'OK
                Call Load_struktur()

            Case "ftabDataDetil_Contract"
                'OK
                Call Load_struktur()

        End Select

    End Function
    ''' <summary>
    ''' Deletes the current transfer row, and only when the transfer tab is selected.
    ''' </summary>
    Private Function uiMstEmployee_RowDetilDelete() As Boolean
        Dim tabpage_name As String

        tabpage_name = CType(ftabDataDetil, TabControl).SelectedTab.Name

        Select Case tabpage_name

            Case "ftabDataDetil_Mutation"
                'OK
                Try
                    ' Reading SelectedCells(0) throws when no cell is selected; the catch turns
                    ' that into a silent exit.
                    If DgvMstmutation.SelectedCells(0) Is Nothing Then
                        Exit Function
                    End If
                Catch ex As Exception
                    Exit Function
                End Try
                If Not DgvMstmutation.CurrentRow Is Nothing Then
                    ' The grid's placeholder row for new entries is not bound to data, so it is
                    ' skipped. Any other row is removed through the binding from
                    ' tbl_MstEmployeemutation, which ConfirmSaveBeforeMove then sees as a change.
                    If Not DgvMstmutation.CurrentRow.IsNewRow Then
                        DgvMstmutation.Rows.Remove(DgvMstmutation.CurrentRow)
                    End If
                End If
        End Select
    End Function


    ''' <summary>
    ''' Moves to row 0. A save prompt is possible only on tab index 1 while DATA_ISLOCKED is False;
    ''' the move happens only if that check returns True.
    ''' </summary>
    Private Function uiMstEmployee_First() As Boolean
        Dim strMessage As String
        Dim lTabIndex As Integer
        Dim lSaveSucceed As Boolean

        strMessage = "Data has been changed. " & _
                 vbCrLf & "Save data changes before move to first record ?"

        lTabIndex = CType(ftabMain, TabControl).SelectedIndex
        ' An empty grid has no row to move to, so nothing is asked or moved.
        If DgvMstEmployee.Rows.Count <= 0 Then
            Exit Function
        End If

        If (lTabIndex = 1) Then

            If DATA_ISLOCKED Then
                lSaveSucceed = True
            Else
                lSaveSucceed = uiMstEmployee_ConfirmSaveBeforeMove(strMessage)
            End If

        Else
            lSaveSucceed = True
        End If

        If lSaveSucceed = True Then
            ' Column 1 of the target row becomes the current cell, so the grid needs at least two
            ' columns.
            DgvMstEmployee.CurrentCell = DgvMstEmployee(1, 0)
            Call uiMstEmployee_RefreshPosition()
        End If

    End Function
    ''' <summary>
    ''' Moves one row up, using the same save check as uiMstEmployee_First.
    ''' </summary>
    Private Function uiMstEmployee_Prev() As Boolean
        Dim strMessage As String
        Dim lTabIndex As Integer
        Dim lSaveSucceed As Boolean

        strMessage = "Data has been changed. " & _
                 vbCrLf & "Save data changes before move to previous record ?"

        lTabIndex = CType(ftabMain, TabControl).SelectedIndex
        If DgvMstEmployee.Rows.Count <= 0 Then
            Exit Function
        End If

        If (lTabIndex = 1) Then

            If DATA_ISLOCKED Then
                lSaveSucceed = True
            Else
                lSaveSucceed = uiMstEmployee_ConfirmSaveBeforeMove(strMessage)
            End If

        Else
            lSaveSucceed = True
        End If

        If lSaveSucceed = True Then
            ' On row 0 nothing moves, although the save prompt has already been answered.
            If (DgvMstEmployee.CurrentCell.RowIndex > 0) Then
                DgvMstEmployee.CurrentCell = DgvMstEmployee(1, DgvMstEmployee.CurrentCell.RowIndex - 1)
                Call uiMstEmployee_RefreshPosition()
            End If
        End If
    End Function
    ''' <summary>
    ''' Moves one row down, using the same save check.
    ''' </summary>
    Private Function uiMstEmployee_Next() As Boolean
        Dim strMessage As String
        Dim lTabIndex As Integer
        Dim lSaveSucceed As Boolean

        strMessage = "Data has been changed. " & _
                             vbCrLf & "Save data changes before move to next record ?"

        lTabIndex = CType(ftabMain, TabControl).SelectedIndex

        If DgvMstEmployee.Rows.Count <= 0 Then
            Exit Function
        End If

        If (lTabIndex = 1) Then
            If DATA_ISLOCKED Then
                lSaveSucceed = True
            Else
                lSaveSucceed = uiMstEmployee_ConfirmSaveBeforeMove(strMessage)
            End If
        Else
            lSaveSucceed = True
        End If

        If lSaveSucceed = True Then
            ' The move stops at the last row; with 5 rows and current row 4, 4 < 4 is false, so
            ' the position stays.
            If (DgvMstEmployee.CurrentCell.RowIndex < DgvMstEmployee.Rows.Count - 1) Then
                DgvMstEmployee.CurrentCell = DgvMstEmployee(1, DgvMstEmployee.CurrentCell.RowIndex + 1)
                Call uiMstEmployee_RefreshPosition()
            End If
        End If

    End Function
    ''' <summary>
    ''' Moves to the last row, using the same save check.
    ''' </summary>
    Private Function uiMstEmployee_Last() As Boolean

        Dim strMessage As String
        Dim lTabIndex As Integer
        Dim lSaveSucceed As Boolean

        strMessage = "Data has been changed. " & _
                 vbCrLf & "Save data changes before move to next record ?"

        lTabIndex = CType(ftabMain, TabControl).SelectedIndex
        If DgvMstEmployee.Rows.Count <= 0 Then
            Exit Function
        End If

        If (lTabIndex = 1) Then


            If DATA_ISLOCKED Then
                lSaveSucceed = True
            Else
                lSaveSucceed = uiMstEmployee_ConfirmSaveBeforeMove(strMessage)
            End If

        Else
            lSaveSucceed = True
        End If

        If lSaveSucceed = True Then
            DgvMstEmployee.CurrentCell = DgvMstEmployee(1, DgvMstEmployee.Rows.Count - 1)
            Call uiMstEmployee_RefreshPosition()
        End If

    End Function

    ''' <summary>
    ''' The detail data is reloaded only while the detail tab (index 1) is showing; on other tabs
    ''' only the grid position changes.
    ''' </summary>
    Private Function uiMstEmployee_RefreshPosition() As Boolean
        Dim lTabIndex As Integer

        lTabIndex = CType(ftabMain, TabControl).SelectedIndex
        If (lTabIndex = 1) Then
            Call uiMstEmployee_OpenRow(DgvMstEmployee.CurrentRow.Index)
        End If

    End Function
    ''' <summary>
    ''' Returns True when moving away may go ahead, and False when the user cancels or the save
    ''' fails.
    ''' </summary>
    Private Function uiMstEmployee_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean

        ' When the bolConfirmSaveBeforeMove flag is off, moves are allowed without any check.
        If bolConfirmSaveBeforeMove = False Then
            Return True
        End If

        Dim dbConn As New OleDbConnection(DSN)
        Dim myTrans As OleDbTransaction
        '-----------------------CR AUG072010----------------------
        Dim lRowState As DataRowState
        Dim lRow As Integer = 0
        Dim lEmpID As Object = New Object
        '---------------------------------------------------------

        Dim dialogRes As DialogResult
        Dim SaveSucceed As Boolean = True
        Dim isDataChanged As Boolean = False

        Dim lFormSaveResult As FormSaveResult

        ' Ending the current edits pushes values still held by bound controls into the tables, so
        ' the change checks below see them.
        Me.BindingContext(tbl_MstEmployee_Temp).EndCurrentEdit()
        Me.BindingContext(tbl_MstEmployeemutation).EndCurrentEdit()

        ' Fast path: if both tables still match their stored sizes, the employee holds no modified
        ' row and the transfers and contracts no change (a row the dialog added keeps the size the
        ' dialog stored), nothing is compared further and the move is allowed.
        If clsUtil.GetDataTableSize(tbl_MstEmployee_Temp) = tbl_MstEmployee_Temp_Size And tbl_MstEmployee_Temp.GetChanges(DataRowState.Modified) Is Nothing _
        And clsUtil.GetDataTableSize(tbl_MstEmployeemutation) = TBL_MstEmployeemutation_Size And tbl_MstEmployeemutation.GetChanges() Is Nothing _
        And tbl_MstEmployeecontract.GetChanges() Is Nothing Then
            isDataChanged = False
            Return True
        Else
            isDataChanged = True
        End If

        ' Reaching this point means the fast path failed, so isDataChanged is True and this block
        ' always runs.
        If DgvMstEmployee.CurrentCell IsNot Nothing _
        Or isDataChanged = True Then

            ''=================================================
            Me.BindingContext(tbl_MstEmployee_Temp).EndCurrentEdit()
            Dim ChangesDatatable_MstEmployee As DataTable = tbl_MstEmployee_Temp.GetChanges()

            ' The grid's own edit is ended before the binding edit, so a value still being typed
            ' in a transfer cell counts as a change.
            DgvMstmutation.EndEdit()
            Me.BindingContext(tbl_MstEmployeemutation).EndCurrentEdit()
            Dim ChangesDatatable_MstEmploymutation As DataTable = tbl_MstEmployeemutation.GetChanges()

            ''=================================================
            If ChangesDatatable_MstEmployee IsNot Nothing _
            Or ChangesDatatable_MstEmploymutation IsNot Nothing _
            Or tbl_MstEmployeecontract.GetChanges() IsNot Nothing Then
                'Data Changed
                dialogRes = MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

                Select Case dialogRes

                    Case DialogResult.Yes
                        ' Yes saves and lets the move go ahead only if the save succeeds.
                        SaveSucceed = uiMstEmployee_Save()

                    Case DialogResult.No
                        'Change Nothing
                        SaveSucceed = True

                    Case DialogResult.Cancel
                        ' Cancel blocks the move, so the grid stays on the current row.
                        SaveSucceed = False
                End Select
            Else
                'Data Not Changed
                SaveSucceed = True
            End If
        End If

        Return SaveSucceed

    End Function

    ''' <summary>
    ''' Returns True, after showing a warning, only if the checks in its Try block throw; otherwise
    ''' it returns False.
    ''' </summary>
    Private Function uiMstEmployee_FormError() As Boolean
        Dim strError As String
        Dim lError As Boolean

        Try
            'Message
            strError = ""

            lError = False

        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return True
        End Try

        Return False

    End Function

    Private Sub uiMstEmployee_GiveFeedback(ByVal sender As Object, ByVal e As System.Windows.Forms.GiveFeedbackEventArgs) Handles Me.GiveFeedback

    End Sub
End Class
