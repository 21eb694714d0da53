' Runs a payroll closing screen that has a period list grid on the first tab and a detail grid on
' the second tab, and it shares the header table, the detail table and their stored sizes across
' its methods. The First, Prev, Next and Last moves each call ConfirmSaveBeforeMove first, but
' only while the detail tab is active and the data is not locked; after moving they call
' RefreshPosition, which reopens the row through OpenRow. Adding rows opens an employee selection
' dialog and appends to the detail table only employees it does not already hold. The form's Load
' handler reads host parameters, fills lookup tables and sets the initial toolbar state. Changing
' tabs switches the toolbar between list mode and detail mode and opens the current row.
Imports C1.Win.C1FlexGrid
Imports System.Data.OleDb
Imports System.Drawing.Printing

Partial Public Class uiTrnPayrollClosing
    Inherits uiBase

#Region " List of Custom Function in this Form "
    ''' <summary>
    ''' Reads the period month and year from the list row at rowIndex, shows the wait cursor, and
    ''' raises the before-open and after-open events with the month string, then returns True. The
    ''' before-open handler in this class reads DgvTrnPayrollPosting.CurrentRow.Index, so a current
    ''' row must exist when this is called.
    ''' </summary>
    Private Function uiTrnPayrollPosting_OpenRow(ByVal rowIndex As Integer) As Boolean


        'prepare connection
        Dim dbConn As OleDbConnection = New OleDbConnection(DSN)

        ' rowIndex must be a valid row of the list grid. Assigning a DBNull cell to a String here
        ' throws, and these lines sit outside the Try below.
        Dim payroll_month As String = DgvTrnPayrollPosting.Rows(rowIndex).Cells("payroll_month").Value
        Dim payroll_year As String = DgvTrnPayrollPosting.Rows(rowIndex).Cells("payroll_year").Value


        ' The cursor goes back to Arrow only when both events return normally; an exception from a
        ' handler leaves the wait cursor showing.
        Me.Cursor = Cursors.WaitCursor
        'waiting indicator message
        'User Defined Override Format

        'before data shown to grid user can change it value or even can cancel the action
        RaiseEvent FormBeforeOpenRow(payroll_month)  'raise event trigger

        Try

        Catch ex As Exception
            MessageBox.Show(ex.Message, "PAYROLL CLOSING: uiTrnPayrollPosting_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            'user can put any code here
        End Try


        'user can manipulate form here
        'User Defined Override Format
        RaiseEvent FormAfterOpenRow(payroll_month)
        Me.Cursor = Cursors.Arrow
        Return True
    End Function


    ''' <summary>
    ''' Clears both detail tables and rebinds the detail grid to the emptied main detail table,
    ''' updating the loading indicator first. A binding error is rethrown with the method name as a
    ''' prefix, so callers must catch it.
    ''' </summary>
    Private Function uiTrnPayrollPosting_OpenRowDetil(ByVal payroll_month As String, ByVal payroll_year As String, ByVal dbConn As OleDbConnection) As Boolean

        Dim ds As New DataSet

        'waiting indicator message
        fLoadingIndicator.SetMessage("Loading Open Data Master")
        fLoadingIndicator.Refresh()

        'clear temporary data
        tbl_TrnPayrollPostingDetil.Clear()
        tbl_TrnPayrollPostingDetil_Temp.Clear()

        Try
            ' Rebinding after Clear makes the grid show the empty table, so no rows from the
            ' previously opened period stay visible.
            DgvTrnPayrollPostingDetil.DataSource = tbl_TrnPayrollPostingDetil
        Catch ex As Exception
            Throw New Exception("PAYROLL CLOSING: uiTrnPayrollPosting_OpenRowDetil()" & vbCrLf & ex.Message)
        End Try

    End Function


    ''' <summary>
    ''' Clears the temp detail table and then swaps the field for a table of the same name from the
    ''' local DataSet, if one exists. The field reference is replaced rather than filled, so any
    ''' other holder of the old table keeps that old object.
    ''' </summary>
    Private Function uiTrnPayrollPosting_OpenRowDetilTemp(ByVal employee_month As String, ByVal employeeshift_year As String, ByVal dbConn As OleDbConnection) As Boolean

        Dim ds As New DataSet

        'waiting indicator message
        fLoadingIndicator.SetMessage("Loading Open Data Master")
        fLoadingIndicator.Refresh()

        'clear temporary data
        tbl_TrnPayrollPostingDetil_Temp.Clear()
        tbl_TrnPayrollPostingDetil_Temp.Clear()

        Try
            ' DataSet.Tables returns Nothing for a name it does not hold, and in that case the
            ' field keeps the cleared table.
            If Not ds.Tables("tbl_TrnPayrollPostingdetil_Temp") Is Nothing Then
                tbl_TrnPayrollPostingDetil_Temp = ds.Tables("tbl_TrnPayrollPostingdetil_Temp")
            End If
        Catch ex As Exception
            Throw New Exception("PAYROLL CLOSING: uiTrnPayrollPosting_OpenRowDetil()" & vbCrLf & ex.Message)
        End Try

    End Function


    ''' <summary>
    ''' Acts on the selected detail tab's Name. Only the tab named ftabDataDetil_Detil starts
    ''' employee selection; any other tab adds nothing.
    ''' </summary>
    Private Function uiTrnPayrollPosting_RowDetilAdd() As Boolean
        Dim ACTIVE_FORM As String
        ACTIVE_FORM = ftabDataDetil.SelectedTab.Name
        Select Case ACTIVE_FORM
            Case "ftabDataDetil_Detil"
                Load_EmployeeShift()
        End Select

    End Function

    ''' <summary>
    ''' Opens the employee dialog, takes the "tblEmployee" table from the returned Collection and
    ''' appends one detail row for each selected employee whose employee_id is not already in the
    ''' detail table. Duplicates get an information message instead. The row-add, save and delete
    ''' buttons are enabled afterwards even when the dialog returns Nothing.
    ''' </summary>
    Public Overridable Function Load_EmployeeShift() As Boolean
        Dim result As Boolean
        Dim tmp_employee_id, employee_name As String
        Dim i, vcount, iteration As Integer
        Dim objResult As Object
        Dim objResult2 As Collection
        Dim drowA As DataRow
        Dim tblEmployeeShift As New DataTable
        Dim tblTrnEmployeeShift As DataTable
        Dim tblTempTrnEmployeeShift As New DataTable
        Dim tblTrnEmployeeShiftDetil As DataTable
        Dim tblTempTrnEmployeeShiftDetil As New DataTable
        Dim employee_departmentemployee_id As String


        tblTrnEmployeeShift = clsDataset.CreateTblTrnPayroll
        tblTrnEmployeeShiftDetil = clsDataset.CreateTblTrnPayrollDetil
        iteration = 1

        'Open form "browse Employee Data" in multi select mode
        objResult = Open_EmployeeShift()
        tblTrnEmployeeShiftDetil.Clear()
        ' This assigns the same table object, not a copy, so rows added later in the loop are also
        ' checked by the duplicate scan. For example, if the detail table holds E1 and the
        ' selection is E1, E2, E2, then E1 is reported, the first E2 is added and the second E2 is
        ' reported.
        tblTempTrnEmployeeShiftDetil = tbl_TrnPayrollPostingDetil
        'convert result to temporary DataTable
        If Not (objResult Is Nothing) Then 'not Nothing
            objResult2 = CType(objResult, Collection)
            ' Collection lookup by key; a result without the "tblEmployee" key makes this throw.
            tblEmployeeShift = CType(objResult2("tblEmployee"), DataTable)

            'add new data to tbl_TrnPayrollPostingDetil table
            'go thru the selection result to check if tbl_TrnPayrollPostingDetil already has the data
            'if not add it to tbl_TrnPayrollPostingDetil datatable
            If tbl_TrnPayrollPostingDetil.Rows.Count = 0 Then
            Else
            End If
            For i = 0 To tblEmployeeShift.Rows.Count - 1
                tmp_employee_id = CType(clsUtil.IsDbNull(tblEmployeeShift.Rows(i).Item("employee_id"), ""), String)
                employee_name = CType(clsUtil.IsDbNull(tblEmployeeShift.Rows(i).Item("employee_name"), ""), String)
                For vcount = 0 To tblTempTrnEmployeeShiftDetil.Rows.Count - 1
                    ' Matching uses employee_id only. The message names the employee and reports
                    ' that the employee already exists in the period.
                    If tmp_employee_id = tblTempTrnEmployeeShiftDetil.Rows(vcount)("employee_id") Then
                        MsgBox("Data Karyawan " & employee_name & " Sudah ada di Periode tersebut", MsgBoxStyle.Information)
                        ' This variable is not reset for each selected employee, so it keeps the
                        ' last matched id. A later employee with a different id still compares
                        ' unequal and is added.
                        employee_departmentemployee_id = CType(tmp_employee_id, String)
                    Else
                    End If
                Next
                ' Until a match is found the variable is Nothing, and VB's = treats Nothing as
                ' equal to "". A selected employee with an empty or null employee_id is therefore
                ' skipped unless an earlier duplicate has been seen.
                If Not tmp_employee_id = employee_departmentemployee_id Then
                    drowA = tbl_TrnPayrollPostingDetil.NewRow
                    drowA("employee_id") = clsUtil.IsDbNull(tblEmployeeShift.Rows(i).Item("employee_id"), "")
                    drowA("employee_name") = clsUtil.IsDbNull(tblEmployeeShift.Rows(i).Item("employee_name"), "")
                    tbl_TrnPayrollPostingDetil.Rows.Add(drowA)
                End If
            Next i
            tbtnSave.Enabled = True
        Else
        End If
        tbtnRowAdd.Enabled = True
        tbtnSave.Enabled = True
        tbtnDel.Enabled = True
    End Function

    ''' <summary>
    ''' Shows the employee-shift selection dialog centred on screen and out of the taskbar. Callers
    ''' treat a Nothing result as no selection and otherwise expect a Collection.
    ''' </summary>
    Friend Overloads Function Open_EmployeeShift() As Object
        Dim dlgObj As New dlgSelect_EmployeeShift
        dlgObj.StartPosition = FormStartPosition.CenterScreen
        dlgObj.ShowInTaskbar = False
        Return dlgObj.OpenDialog(Me, Me, "")
    End Function

    ''' <summary>
    ''' Opens the shift dialog, reads the "tblShift" table from the returned Collection and copies
    ''' each row's Shift_id into MstShift_ID in turn. Only the last row's id remains: selecting S1,
    ''' S2 and S3 leaves S3, and an empty selection leaves MstShift_ID unchanged. The toolbar
    ''' buttons are enabled in every case.
    ''' </summary>
    Public Overridable Function Load_Shift() As Boolean
        Dim result As Boolean
        Dim i, vcount, iteration As Integer
        Dim objResult As Object
        Dim objResult2 As Collection
        Dim drowA As DataRow
        Dim tblShift As New DataTable
        Dim tblTrnShift As DataTable
        Dim tblTempTrnShift As New DataTable

        tblTrnShift = clsDataset.CreateTblMstShift
        iteration = 1


        'Open form "browse Shift Data" in multi select mode
        objResult = Open_Shift()
        'convert result to temporary DataTable
        If Not (objResult Is Nothing) Then 'not Nothing
            objResult2 = CType(objResult, Collection)
            tblShift = CType(objResult2("tblShift"), DataTable)
            If tbl_MstShift.Rows.Count = 0 Then
            Else
            End If
            For i = 0 To tblShift.Rows.Count - 1
                MstShift_ID = CType(clsUtil.IsDbNull(tblShift.Rows(i).Item("Shift_id"), ""), String)
            Next i
            tbtnSave.Enabled = True
        Else
        End If
        tbtnRowAdd.Enabled = True
        tbtnSave.Enabled = True
        tbtnDel.Enabled = True
    End Function

    ''' <summary>
    ''' Same dialog setup as Open_EmployeeShift, but for shift selection.
    ''' </summary>
    Friend Overloads Function Open_Shift() As Object
        Dim dlgObj As New dlgSelect_Shift
        dlgObj.StartPosition = FormStartPosition.CenterScreen
        dlgObj.ShowInTaskbar = False
        Return dlgObj.OpenDialog(Me, Me, "")
    End Function

    ''' <summary>
    ''' Removes the current detail row from the grid; for a grid bound to a DataTable this also
    ''' removes the row from its data source.
    ''' </summary>
    Private Function uiTrnPayrollPosting_RowDetilDelete() As Boolean
        Try
            ' Reading SelectedCells(0) throws when no cell is selected, and the Catch then leaves
            ' without deleting anything.
            If DgvTrnPayrollPostingDetil.SelectedCells(0) Is Nothing Then
            End If
        Catch ex As Exception
            Exit Function
        End Try

        If DgvTrnPayrollPostingDetil.CurrentRow Is Nothing = False Then
            ' The grid does not allow removing its new-row placeholder, so that row is skipped.
            If DgvTrnPayrollPostingDetil.CurrentRow.IsNewRow = False Then
                DgvTrnPayrollPostingDetil.Rows.Remove(DgvTrnPayrollPostingDetil.CurrentRow)
            End If
        End If

    End Function

    ''' <summary>
    ''' Moves the list grid to its first row. If the grid is empty, nothing happens. On the detail
    ''' tab with unlocked data, the user is asked to save pending changes first, and the move takes
    ''' place only when that check returns True.
    ''' </summary>
    Private Function uiTrnPayrollPosting_First() As Boolean
        Dim rowIndex As Integer
        Dim msg As String
        Dim ConfirmSave As Boolean

        msg = "Data has been changed. " & vbCrLf & _
        "Save data changes before move to first record ?"
        ' rowIndex holds the selected tab index here, not a grid row: 1 means the detail tab.
        rowIndex = ftabMain.SelectedIndex

        If DgvTrnPayrollPosting.Rows.Count <= 0 Then
            Exit Function
        End If

        If rowIndex = 1 Then
            If DATA_ISLOCKED = True Then
                ConfirmSave = True
            Else
                ConfirmSave = uiTrnPayrollPosting_ConfirmSaveBeforeMove(msg)
            End If
        Else
            ConfirmSave = True
        End If

        If ConfirmSave = True Then
            ' Column 1 is used as the anchor cell, so the list grid needs at least two columns and
            ' column 1 must be visible for CurrentCell to accept it.
            DgvTrnPayrollPosting.CurrentCell = DgvTrnPayrollPosting.Item(1, 0)
            uiTrnPayrollPosting_RefreshPosition()
        End If

    End Function

    ''' <summary>
    ''' Moves the list grid up by one row after the same save check as First.
    ''' </summary>
    Private Function uiTrnPayrollPosting_Prev() As Boolean
        Dim rowIndex As Integer
        Dim msg As String
        Dim ConfirmSave As Boolean

        msg = "Data has been changed. " & vbCrLf & _
        "Save data changes before move to previous record ?"
        rowIndex = ftabMain.SelectedIndex

        If DgvTrnPayrollPosting.Rows.Count <= 0 Then
            Exit Function
        End If

        If rowIndex = 1 Then
            If DATA_ISLOCKED = True Then
                ConfirmSave = True
            Else
                ConfirmSave = uiTrnPayrollPosting_ConfirmSaveBeforeMove(msg)
            End If
        Else
            ConfirmSave = True
        End If

        If ConfirmSave = True Then
            ' The check runs even at the top, so a save may still happen with no move. With the
            ' current row at 0, no move is made and RefreshPosition is not called.
            If DgvTrnPayrollPosting.CurrentCell.RowIndex > 0 Then
                DgvTrnPayrollPosting.CurrentCell = DgvTrnPayrollPosting.Item(1, DgvTrnPayrollPosting.CurrentCell.RowIndex - 1)
                uiTrnPayrollPosting_RefreshPosition()
            End If
        End If

    End Function

    ''' <summary>
    ''' Moves the list grid down by one row after the same save check as First.
    ''' </summary>
    Private Function uiTrnPayrollPosting_Next() As Boolean
        Dim rowIndex As Integer
        Dim msg As String
        Dim ConfirmSave As Boolean

        msg = "Data has been changed. " & vbCrLf & _
        "Save data changes before move to next record ?"
        rowIndex = ftabMain.SelectedIndex

        If DgvTrnPayrollPosting.Rows.Count <= 0 Then
            Exit Function
        End If

        If rowIndex = 1 Then
            If DATA_ISLOCKED = True Then
                ConfirmSave = True
            Else
                ConfirmSave = uiTrnPayrollPosting_ConfirmSaveBeforeMove(msg)
            End If
        Else
            ConfirmSave = True
        End If

        If ConfirmSave = True Then
            ' The upper bound is Rows.Count - 1. For example, with 5 rows and the current row at
            ' 4, nothing moves.
            If DgvTrnPayrollPosting.CurrentCell.RowIndex < DgvTrnPayrollPosting.Rows.Count - 1 Then
                DgvTrnPayrollPosting.CurrentCell = DgvTrnPayrollPosting.Item(1, DgvTrnPayrollPosting.CurrentCell.RowIndex + 1)
                uiTrnPayrollPosting_RefreshPosition()
            End If
        End If

    End Function

    ''' <summary>
    ''' Moves the list grid to its last row after the same save check as First.
    ''' </summary>
    Private Function uiTrnPayrollPosting_Last() As Boolean
        Dim rowIndex As Integer
        Dim msg As String
        Dim ConfirmSave As Boolean

        msg = "Data has been changed. " & vbCrLf & _
        "Save data changes before move to next record ?"
        rowIndex = ftabMain.SelectedIndex

        If DgvTrnPayrollPosting.Rows.Count <= 0 Then
            Exit Function
        End If

        If rowIndex = 1 Then
            If DATA_ISLOCKED = True Then
                ConfirmSave = True
            Else
                ConfirmSave = uiTrnPayrollPosting_ConfirmSaveBeforeMove(msg)
            End If
        Else
            ConfirmSave = True
        End If

        If ConfirmSave = True Then
            DgvTrnPayrollPosting.CurrentCell = DgvTrnPayrollPosting.Item(1, DgvTrnPayrollPosting.Rows.Count - 1)
            uiTrnPayrollPosting_RefreshPosition()
        End If

    End Function

    ''' <summary>
    ''' Reopens the current list row only while the detail tab (index 1) is active. On the list tab,
    ''' moving the cell is enough.
    ''' </summary>
    Private Function uiTrnPayrollPosting_RefreshPosition() As Boolean
        Dim rowIndex As Integer

        rowIndex = ftabMain.SelectedIndex

        Select Case rowIndex
            Case 1
                ' CurrentRow must be set here, because its Index is read directly.
                uiTrnPayrollPosting_OpenRow(DgvTrnPayrollPosting.CurrentRow.Index)
        End Select


    End Function

    ''' <summary>
    ''' Returns True when the caller may move and False when it must stay. Unchanged data returns
    ''' True with no prompt. If there are changes, Yes saves the detail changes in a transaction and
    ''' merges the header, No keeps the changes pending, and Cancel or a failed save returns False.
    ''' </summary>
    Private Function uiTrnPayrollPosting_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean
        'prepare connection
        Dim dbConn As OleDbConnection = New OleDbConnection(DSN)
        'prepare transaction
        Dim dbTrans As OleDbTransaction
        Dim indRow As Integer = 0
        Dim strId As Object = New Object
        Dim objResult As Integer
        Dim rowState As DataRowState

        Dim Result As Boolean = True
        Dim ResultSaveDetil As Boolean
        Dim ret As DialogResult
        Dim SaveResult As FormSaveResult
        Dim tblPostingHdChanges As DataTable
        Dim tblPostingDtChanges As DataTable
        Dim HasChanged As Boolean = False

        ' Ending the current edits first pushes values still held by bound controls into the rows,
        ' so GetChanges and the size check below can see them.
        Me.BindingContext(tbl_TrnPayrollPosting_Temp).EndCurrentEdit()
        Me.BindingContext(tbl_TrnPayrollPostingDetil).EndCurrentEdit()

        ' A change is detected by comparing both tables' sizes with the stored sizes. When both
        ' match and no row was edited, the move goes ahead with no prompt and no save.
        If clsUtil.GetDataTableSize(tbl_TrnPayrollPosting_Temp) = tbl_TrnPayrollPosting_Temp_Size And tbl_TrnPayrollPosting_Temp.GetChanges(DataRowState.Modified) Is Nothing And _
        clsUtil.GetDataTableSize(tbl_TrnPayrollPostingDetil) = tbl_TrnPayrollPostingDetil_Size And tbl_TrnPayrollPostingDetil.GetChanges(DataRowState.Modified) Is Nothing Then
            HasChanged = False
            Return True
        Else
            HasChanged = True

            If Not DgvTrnPayrollPosting.CurrentCell Is Nothing Or HasChanged = True Then

                Me.BindingContext(tbl_TrnPayrollPosting_Temp).EndCurrentEdit()

                'retrieve all changes occured in order to submit changes to database
                tblPostingHdChanges = tbl_TrnPayrollPosting_Temp.GetChanges

                ' The grid's own EndEdit commits the cell editor's value before the binding's
                ' EndCurrentEdit.
                DgvTrnPayrollPostingDetil.EndEdit()
                Me.BindingContext(tbl_TrnPayrollPostingDetil).EndCurrentEdit()

                'retrieve all changes occured in order to submit changes to database
                tblPostingDtChanges = tbl_TrnPayrollPostingDetil.GetChanges

                ' A size difference alone does not make the user see a prompt. If neither table
                ' has pending changes, the method returns True through the Else branch.
                If Not tblPostingHdChanges Is Nothing Or Not tblPostingDtChanges Is Nothing Then
                    'ask user for confirmation
                    ret = MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                    Select Case ret
                        Case DialogResult.Yes
                            'save the data to db and update directly with current lock status
                            'execute beforesave event
                            RaiseEvent FormBeforeSave(strId)

                            'assume success to be true
                            Result = True
                            ' The connection is opened before BeginTransaction because the
                            ' transaction belongs to this open connection; both are passed to the
                            ' detail save.
                            dbConn.Open()
                            dbTrans = dbConn.BeginTransaction()

                            ' The header's first row supplies both the row state and the key used
                            ' for the save. An empty header table throws inside this Try, so it is
                            ' rolled back and reported like any other failure.
                            Try

                                'save data here
                                'custom save begin----------------------------
                                rowState = tbl_TrnPayrollPosting_Temp.Rows(0).RowState
                                'get the value of key of master table
                                strId = tbl_TrnPayrollPosting_Temp.Rows(0)("employee_id")
                                'insert to detil table begin
                                If Not tblPostingDtChanges Is Nothing Then
                                    ' Only rows still in the Added state receive the header's
                                    ' employee_id; modified and deleted rows keep their own
                                    ' values.
                                    For indRow = 0 To tbl_TrnPayrollPostingDetil.Rows.Count - 1
                                        'assign value of foreign key to detil data
                                        If tbl_TrnPayrollPostingDetil.Rows(indRow).RowState = DataRowState.Added Then
                                            tbl_TrnPayrollPostingDetil.Rows(indRow)("employee_id") = strId
                                        End If
                                    Next indRow
                                    ' The header-level rowState is passed along with the detail
                                    ' changes. A False result is turned into an exception so that
                                    ' it goes through the rollback path.
                                    ResultSaveDetil = uiTrnPayrollPosting_SaveDetil(dbConn, dbTrans, strId, tblPostingDtChanges, rowState)
                                    If ResultSaveDetil = False Then
                                        Throw (New System.Exception("Cannot Save Detil Data"))
                                    End If
                                End If

                                'insert to detil table end

                                dbTrans.Commit()
                                'commit here
                                ' Once the save is committed, accepting changes stops these
                                ' rows from being reported by GetChanges on the next check.
                                tbl_TrnPayrollPostingDetil.AcceptChanges()

                                'after command execution, changes must be merged to make sure that changes are tracked
                                'in other word changes are accepted and original values updated to current value
                                If rowState = DataRowState.Added Then
                                    'set position to the newly added data
                                    tbl_TrnPayrollPosting.Merge(tbl_TrnPayrollPosting_Temp)
                                    ' Position is set from Count, which places the binding at the
                                    ' end of the list where the merged new row is expected.
                                    Me.BindingContext(tbl_TrnPayrollPosting).Position = Me.BindingContext(tbl_TrnPayrollPosting).Count
                                ElseIf rowState = DataRowState.Modified Then
                                    'refresh position
                                    'set position to nearest safe data
                                    objResult = Me.BindingContext(tbl_TrnPayrollPosting).Position
                                    ' The row at the current binding position is looked up through
                                    ' DefaultView, so sorting and filtering are respected. It is
                                    ' removed before the merge so the edited header copy takes its
                                    ' place. For example, position 2 removes DefaultView(2).Row.
                                    tbl_TrnPayrollPosting.Rows.Remove(tbl_TrnPayrollPosting.DefaultView(objResult).Row)
                                    tbl_TrnPayrollPosting.Merge(tbl_TrnPayrollPosting_Temp)
                                    Me.BindingContext(tbl_TrnPayrollPosting).Position = Me.BindingContext(tbl_TrnPayrollPosting).Count
                                End If

                                ' Reaching this line means the commit and the merge both
                                ' succeeded.
                                SaveResult = FormSaveResult.SaveSuccess

                                '--Custom save end-----------------------------

                                If SaveResult = FormSaveResult.SaveSuccess Then
                                    MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                                End If

                                Result = True
                            Catch ex As System.Exception
                                'if error occured then transaction is rollbacked
                                dbTrans.Rollback()
                                ' SaveError is passed to the after-save event so that handlers can
                                ' tell a failed save from a successful one.
                                SaveResult = FormSaveResult.SaveError
                                MessageBox.Show("Data Cannot Be Saved" & vbCrLf & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                'if error occured in data save then return false value
                                Result = False
                            Finally
                                ' The connection is closed on both the success path and the
                                ' rollback path.
                                dbConn.Close()
                            End Try

                            'execute after save event
                            RaiseEvent FormAfterSave(strId, SaveResult)

                        ' Nothing is saved, and the changes stay pending in the tables, so the
                        ' next move will prompt again.
                        Case DialogResult.No
                            'if user answer no then changes not saved
                            Result = True
                        ' Returning False makes each navigation method skip its move.
                        Case DialogResult.Cancel
                            'if user choose cancel operation then final step
                            Result = False

                    End Select
                Else
                    Result = True
                End If
            End If
            Return Result
        End If

    End Function

    ''' <summary>
    ''' Returns True only when the guarded block throws, after showing a warning box; otherwise it
    ''' returns False.
    ''' </summary>
    Private Function uiTrnPayrollPosting_FormError() As Boolean
        Try


        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return True
        End Try
        Return False
    End Function

#End Region

    ''' <summary>
    ''' Removes two tab pages, reads host parameters when a Browser is set, binds the list grid and
    ''' fills the lookups and the year list. It also applies the page setting, starts the bindings
    ''' and sets the toolbar to list mode. Any exception is shown in a message box instead of
    ''' stopping the load.
    ''' </summary>
    Private Sub uiTrnPayrollPosting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'CLEAR DISABLED TABS
        'User Defined Override Format
        ftabMain.TabPages.Remove(ftabMain_Disabled)
        ftabMain.TabPages.Remove(ftabMain_Data)
        Dim objCollection As New Collection

        Try
            If Not Browser Is Nothing Then
                ' Program id, session, company and the two company flags come from the host's
                ' parameter string only when the form is hosted by a Browser.
                objCollection = GetParameterCollection(Parameter)
                _PROGID = GetValueFromParameter(objCollection, "PROGID")
                _SESSIONID = GetValueFromParameter(objCollection, "SESSIONID")
                _company = GetValueFromParameter(objCollection, "company")
                _company_CANBE_CHANGED = GetBolValueFromParameter(objCollection, "company_CANBE_CHANGED")
                _company_CANBE_BROWSED = GetBolValueFromParameter(objCollection, "company_CANBE_BROWSED")
            End If

            DgvTrnPayrollPosting.DataSource = tbl_TrnPayrollPosting

            ' And binds tighter than Or, so this means (hosted by a Browser and named MainControl)
            ' or (not hosted and the product is not TransBrowser). The same test guards the page
            ' setting and the department combo column below.
            If Not Browser Is Nothing And Me.Name = "MainControl" Or _
            Browser Is Nothing And Not Application.ProductName = "TransBrowser" Then
                'changing settings will alter current UI appearance and behaviour
                MergeProgramSetting(_PROGID)

                ' The month lookup is filtered to general_type 'Month_name' and bound to
                ' obj_Month. The department table filled on the next line is used later by the
                ' detail grid's combo column.
                DataFillFromCache(tbl_MstMonth, "gcMstGeneral_Select", "general_type = 'Month_name'", "")
                DataFillFromCache(tbl_Department, "gcMstDepartment_Select", "", "")
                ComboLink(obj_Month, "general_code", "general_name", tbl_MstMonth, True)

            End If

            'User Defined Override Format
            obj_Year.Items.Clear()
            ' The year list runs from 2010 to one past the current year. If the current year is Y,
            ' the list holds 2010 to Y+1.
            For i As Integer = 2010 To CType(Date.Now.Year + 1, Integer)
                obj_Year.Items.Add(i)
            Next

            ' The web service URL is set before the toolbar, layout and binding setup that follow.
            wsDataset.Url = ServiceUrl

            FormatToolbarList()

            bnList.Visible = False

            If Not Browser Is Nothing And Me.Name = "MainControl" Or _
            Browser Is Nothing And Not Application.ProductName = "TransBrowser" Then
                Page = GetSetting("page")
            End If

            ' Page keeps its earlier value when the guard above is False, and that value is what
            ' gets displayed.
            bnrow.Text = Page

            InitLayoutUI()
            ' Bindings are stopped before they are started again, so existing bindings are cleared
            ' first.
            BindingStop()
            BindingStart()
            'INIT CURSOR SCREEN
            'User Defined Override Format
            tbtnSave.Enabled = False
            ' These initial states match list-mode case 0 in the tab change handler.
            tbtnDel.Enabled = False
            tbtnLoad.Enabled = True

            tbtnRowAdd.Enabled = False
            tbtnRowDel.Enabled = False

            tbtnQuery.Enabled = True

            format_DgvTree()
            If Not Browser Is Nothing And Me.Name = "MainControl" Or _
            Browser Is Nothing And Not Application.ProductName = "TransBrowser" Then
                ' The department combo column relies on tbl_Department, which is filled only under
                ' the same guard.
                CreateDataGridViewComboBinding(DgvTrnPayrollPostingDetil, "department_id", "department_name", "department_name", tbl_Department)

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Tab 0 is list mode (load and query enabled, editing disabled). Tab 1 is detail mode (editing
    ''' enabled). The two tab backgrounds swap shades to mark the active one.
    ''' </summary>
    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged


        Select Case ftabMain.SelectedIndex
            Case 0
                tbtnSave.Enabled = False
                tbtnDel.Enabled = False
                tbtnLoad.Enabled = True
                tbtnQuery.Enabled = True
                tbtnRowAdd.Enabled = False
                tbtnRowDel.Enabled = False

                ftabMain.TabPages.Item(0).BackColor = Color.WhiteSmoke
                ftabMain.TabPages.Item(1).BackColor = Color.Gainsboro
            Case 1

                tbtnSave.Enabled = True
                tbtnDel.Enabled = True
                tbtnLoad.Enabled = False
                tbtnQuery.Enabled = False
                tbtnRowAdd.Enabled = True
                tbtnRowDel.Enabled = True

                ftabMain.TabPages.Item(0).BackColor = Color.Gainsboro
                ftabMain.TabPages.Item(1).BackColor = Color.WhiteSmoke

                ' On the detail tab, the current list row is opened if there is one; otherwise new
                ' data is started.
                If Not DgvTrnPayrollPosting.CurrentRow Is Nothing Then
                    uiTrnPayrollPosting_OpenRow(DgvTrnPayrollPosting.CurrentRow.Index)
                Else
                    uiTrnPayrollPosting_NewData()
                End If


        End Select

    End Sub

    Private Sub ftabMain_Selecting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles ftabMain.Selecting

        Select Case ftabMain.SelectedIndex
            Case 0
            Case 1

        End Select

    End Sub

    ''' <summary>
    ''' Header cells report negative indices and are ignored. A double-click on a data cell switches
    ''' to the detail tab, and the tab change handler then opens that row.
    ''' </summary>
    Private Sub DgvMstEmployee_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvTrnPayrollPosting.CellDoubleClick

        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then
            Exit Sub
        End If

        If Not DgvTrnPayrollPosting.CurrentRow Is Nothing Then
            ftabMain.SelectedIndex = 1
        End If

    End Sub

    ''' <summary>
    ''' Passes employee_id to the dialog as its data requirement, centres the dialog on this form
    ''' with minimise and maximise disabled, and returns the dialog's result.
    ''' </summary>
    Friend Overloads Function Open_Employee(ByRef employee_id As String) As Object
        Dim dlgObj As New dlgSelect_Employee
        Dim p_employee_id As String
        p_employee_id = employee_id

        dlgObj.ShowInTaskbar = False

        dlgObj.StartPosition = FormStartPosition.CenterParent
        dlgObj.MinimizeBox = False
        dlgObj.MaximizeBox = False

        dlgObj.dlgSetDataRequirementEmployee(employee_id)
        Return dlgObj.OpenDialog(Me, Me, "")
    End Function

    ''' <summary>
    ''' Receives the payroll month as id. CurrentRow.Index throws if the list grid has no current
    ''' row.
    ''' </summary>
    Private Sub uiTrnPayrollPosting_FormBeforeOpenRow(ByRef id As Object) Handles Me.FormBeforeOpenRow
        Dim rowIndex As Integer
        rowIndex = DgvTrnPayrollPosting.CurrentRow.Index
    End Sub

    ''' <summary>
    ''' value True enables the text box with a white background; False disables it and greys it out.
    ''' </summary>
    Private Function chkSearch(ByVal chk As System.Windows.Forms.CheckBox, ByVal value As Boolean, ByVal txt As System.Windows.Forms.TextBox) As Boolean
        If value Then
            txt.BackColor = Color.White
            txt.Enabled = True
        Else
            txt.BackColor = Color.Gainsboro
            txt.Enabled = False
        End If

    End Function

    ''' <summary>
    ''' The combo box's enabled state and colour follow chk.Checked: white when enabled, Gainsboro
    ''' when disabled.
    ''' </summary>
    Private Sub chkCheckedCmb(ByVal chk As System.Windows.Forms.CheckBox, ByVal cmb As System.Windows.Forms.ComboBox)
        'If chk.Checked re/set the combobox BackColor
        If chk.Checked Then
            cmb.Enabled = True
            cmb.BackColor = Color.White
        Else
            cmb.Enabled = False
            cmb.BackColor = Color.Gainsboro
        End If
    End Sub

    ''' <summary>
    ''' Same rule as chkCheckedCmb, applied to both the text box and the combo box together.
    ''' </summary>
    Private Sub chkCheckedCmbTxt(ByVal chk As System.Windows.Forms.CheckBox, ByVal cmb As System.Windows.Forms.ComboBox, ByVal txt As System.Windows.Forms.TextBox)
        'If chk.Checked re/set the combobox BackColor
        If chk.Checked Then
            txt.Enabled = True
            txt.BackColor = Color.White
            cmb.Enabled = True
            cmb.BackColor = Color.White
        Else
            txt.Enabled = False
            txt.BackColor = Color.Gainsboro
            cmb.Enabled = False
            cmb.BackColor = Color.Gainsboro
        End If
    End Sub

    Private Sub chkCategories_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCategories.CheckedChanged
        chkCheckedCmb(chkCategories, cboCategories)

    End Sub

    Private Sub chkOffice_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkOffice.CheckedChanged
        ' The helper below sets Enabled again from the checkbox, so the combo's final state
        ' follows the check box rather than this line.
        cboOffice.Enabled = True
        chkCheckedCmb(chkOffice, cboOffice)
    End Sub

    Private Sub chkDivision_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDivision.CheckedChanged
        cboDivision.Enabled = True
        chkCheckedCmb(chkDivision, cboDivision)
    End Sub

    Private Sub chkDepartment_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDepartment.CheckedChanged
        cboDepartment.Enabled = True

        chkCheckedCmb(chkDepartment, cboDepartment)
    End Sub

    Private Sub chkUnit_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUnit.CheckedChanged
        cboUnit.Enabled = True
        chkCheckedCmb(chkUnit, cboUnit)
    End Sub


    ''' <summary>
    ''' Each time the list opens, the office table is refilled from the cache and relinked to the
    ''' combo, so the items reflect the current cached data.
    ''' </summary>
    Private Sub cboOffice_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboOffice.DropDown
        cboOffice.Enabled = True

        DataFillFromCache(tbl_TrnPayrollPosting_office, "gc_MstOffice_SelectComboDefault", "", "")
        ComboLink(cboOffice, "office_id", "office_name", tbl_TrnPayrollPosting_office, True)

    End Sub

    Private Sub cboDivision_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDivision.DropDown

        ' With the office filter checked, divisions are limited to the selected office. For
        ' example, office O1 gives the filter office_id='O1', and a Nothing SelectedValue gives
        ' office_id=''. When the filter is unchecked, all divisions are loaded.
        If chkOffice.Checked = True Then
            cboDivision.Enabled = True
            DataFillFromCache(tbl_TrnPayrollPosting_division, "gc_Mstdivision_SelectComboDefault", String.Format("office_id='{0}'", cboOffice.SelectedValue), "")
            ComboLink(cboDivision, "division_id", "division_name", tbl_TrnPayrollPosting_division, True)
        Else
            cboDivision.Enabled = True
            DataFillFromCache(tbl_TrnPayrollPosting_division, "gc_Mstdivision_SelectComboDefault", "", "")
            ComboLink(cboDivision, "division_id", "division_name", tbl_TrnPayrollPosting_division, True)
        End If

    End Sub


End Class
