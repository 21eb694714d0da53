' Saves, deletes, fills and navigates the payroll posting data of a form split across partial
' class files, working on a master grid bound to tbl_TrnPayrollPosting and a detail grid bound to
' tbl_TrnPayrollPostingDetil. Detail changes go to the database through a data adapter whose three
' stored-procedure commands run inside a connection and transaction supplied by the caller, so
' committing or rolling back stays with that caller. Master deletion and record navigation only
' change the in-memory table and the grid's current cell, then open a row through
' uiTrnPayrollPosting_OpenRow, which raises the before and after open-row events. Detail rows are
' added from an employee selection dialog, skipping employees already in the detail table.
' Navigation asks to save first only when the main tab at index 1 is selected and DATA_ISLOCKED is
' false.
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class uiTrnPayrollPosting
    Inherits uiBase

    ' Event handlers declarations


    ' Data form variable declarations
    ' Form master variables

    Private Function uiTrnPayrollPosting_SaveDetil(ByRef dbConn As OleDbConnection, ByRef dbTrans As OleDbTransaction, ByRef employee_id As Object, ByVal objTbl As DataTable, ByVal MasterDataState As DataRowState) As Boolean


        ' Every parameter except @employee_id is tied to a same-named DataTable column through its
        ' SourceColumn argument, so the adapter fills it from each row it saves. OLE DB binds
        ' stored-procedure parameters by position, so the order of these Add calls must match the
        ' procedure's parameter order.
        Dim InsCmd As New OleDbCommand("empTrnPayrollPosting_Insert", dbConn)
        InsCmd.CommandType = CommandType.StoredProcedure
        InsCmd.Parameters.Add(New OleDbParameter("@employeeShift_id", OleDbType.VarWChar, 100, "employeeShift_id"))
        InsCmd.Parameters.Add(New OleDbParameter("@employee_id", OleDbType.VarWChar, 100))
        InsCmd.Parameters.Add(New OleDbParameter("@employeeShift_name", OleDbType.VarWChar, 510, "employeeShift_name"))
        InsCmd.Parameters.Add(New OleDbParameter("@employeeShift_hour", OleDbType.Integer, 4, "employeeShift_hour"))
        InsCmd.Parameters.Add(New OleDbParameter("@employeeShift_vendor", OleDbType.VarWChar, 510, "employeeShift_vendor"))
        InsCmd.Parameters.Add(New OleDbParameter("@employeeShift_trainer", OleDbType.VarWChar, 510, "employeeShift_trainer"))
        InsCmd.Parameters.Add(New OleDbParameter("@employeeShift_materiShift", OleDbType.VarWChar, 510, "employeeShift_materiShift"))
        InsCmd.Parameters.Add(New OleDbParameter("@employeeShift_place", OleDbType.VarWChar, 510, "employeeShift_place"))
        InsCmd.Parameters.Add(New OleDbParameter("@employeeShift_location", OleDbType.VarWChar, 510, "employeeShift_location"))
        InsCmd.Parameters.Add(New OleDbParameter("@employeeShift_startdate", OleDbType.DBTimeStamp, 8, "employeeShift_startdate"))
        InsCmd.Parameters.Add(New OleDbParameter("@employeeShift_enddate", OleDbType.DBTimeStamp, 8, "employeeShift_enddate"))
        InsCmd.Parameters.Add(New OleDbParameter("@employeeShift_point", OleDbType.VarWChar, 15, "employeeShift_point"))
        InsCmd.Parameters.Add(New OleDbParameter("@employeeShift_description", OleDbType.VarWChar, 255, "employeeShift_description"))
        InsCmd.Parameters.Add(New OleDbParameter("@employeeShift_createdate", OleDbType.DBTimeStamp, 8, "employeeShift_createdate"))
        InsCmd.Parameters.Add(New OleDbParameter("@employeeShift_createby", OleDbType.VarWChar, 100, "employeeShift_createby"))
        InsCmd.Parameters.Add(New OleDbParameter("@employeeShift_modifydate", OleDbType.DBTimeStamp, 8, "employeeShift_modifydate"))
        InsCmd.Parameters.Add(New OleDbParameter("@employeeShift_modifyby", OleDbType.VarWChar, 100, "employeeShift_modifyby"))
        ' @employee_id has no source column and is set once here, so every row in objTbl is
        ' written under this single employee id. A DBNull argument makes CStr throw before any
        ' command runs.
        InsCmd.Parameters("@employee_id").Value = CStr(employee_id)


        ' The update command repeats the insert command's parameter list and order. A column added
        ' to or removed from the detail table has to be changed in all three commands.
        Dim UpdCmd As New OleDbCommand("empTrnPayrollPosting_Update", dbConn)
        UpdCmd.CommandType = CommandType.StoredProcedure
        UpdCmd.Parameters.Add(New OleDbParameter("@employeeShift_id", OleDbType.VarWChar, 100, "employeeShift_id"))
        UpdCmd.Parameters.Add(New OleDbParameter("@employee_id", OleDbType.VarWChar, 100))
        UpdCmd.Parameters.Add(New OleDbParameter("@employeeShift_name", OleDbType.VarWChar, 510, "employeeShift_name"))
        UpdCmd.Parameters.Add(New OleDbParameter("@employeeShift_hour", OleDbType.Integer, 4, "employeeShift_hour"))
        UpdCmd.Parameters.Add(New OleDbParameter("@employeeShift_vendor", OleDbType.VarWChar, 510, "employeeShift_vendor"))
        UpdCmd.Parameters.Add(New OleDbParameter("@employeeShift_trainer", OleDbType.VarWChar, 510, "employeeShift_trainer"))
        UpdCmd.Parameters.Add(New OleDbParameter("@employeeShift_materiShift", OleDbType.VarWChar, 510, "employeeShift_materiShift"))
        UpdCmd.Parameters.Add(New OleDbParameter("@employeeShift_place", OleDbType.VarWChar, 510, "employeeShift_place"))
        UpdCmd.Parameters.Add(New OleDbParameter("@employeeShift_location", OleDbType.VarWChar, 510, "employeeShift_location"))
        UpdCmd.Parameters.Add(New OleDbParameter("@employeeShift_startdate", OleDbType.DBTimeStamp, 8, "employeeShift_startdate"))
        UpdCmd.Parameters.Add(New OleDbParameter("@employeeShift_enddate", OleDbType.DBTimeStamp, 8, "employeeShift_enddate"))
        UpdCmd.Parameters.Add(New OleDbParameter("@employeeShift_point", OleDbType.VarWChar, 15, "employeeShift_point"))
        UpdCmd.Parameters.Add(New OleDbParameter("@employeeShift_description", OleDbType.VarWChar, 255, "employeeShift_description"))
        UpdCmd.Parameters.Add(New OleDbParameter("@employeeShift_createdate", OleDbType.DBTimeStamp, 8, "employeeShift_createdate"))
        UpdCmd.Parameters.Add(New OleDbParameter("@employeeShift_createby", OleDbType.VarWChar, 100, "employeeShift_createby"))
        UpdCmd.Parameters.Add(New OleDbParameter("@employeeShift_modifydate", OleDbType.DBTimeStamp, 8, "employeeShift_modifydate"))
        UpdCmd.Parameters.Add(New OleDbParameter("@employeeShift_modifyby", OleDbType.VarWChar, 100, "employeeShift_modifyby"))
        UpdCmd.Parameters("@employee_id").Value = CStr(employee_id)

        ' The delete command receives the full column list, not just the key, in the same order as
        ' the other two commands.
        Dim DelCmd As New OleDbCommand("empTrnPayrollPosting_Delete", dbConn)
        DelCmd.CommandType = CommandType.StoredProcedure
        DelCmd.Parameters.Add(New OleDbParameter("@employeeShift_id", OleDbType.VarWChar, 100, "employeeShift_id"))
        DelCmd.Parameters.Add(New OleDbParameter("@employee_id", OleDbType.VarWChar, 100))
        DelCmd.Parameters.Add(New OleDbParameter("@employeeShift_name", OleDbType.VarWChar, 510, "employeeShift_name"))
        DelCmd.Parameters.Add(New OleDbParameter("@employeeShift_hour", OleDbType.Integer, 4, "employeeShift_hour"))

        DelCmd.Parameters.Add(New OleDbParameter("@employeeShift_vendor", OleDbType.VarWChar, 510, "employeeShift_vendor"))
        DelCmd.Parameters.Add(New OleDbParameter("@employeeShift_trainer", OleDbType.VarWChar, 510, "employeeShift_trainer"))
        DelCmd.Parameters.Add(New OleDbParameter("@employeeShift_materiShift", OleDbType.VarWChar, 510, "employeeShift_materiShift"))
        DelCmd.Parameters.Add(New OleDbParameter("@employeeShift_place", OleDbType.VarWChar, 510, "employeeShift_place"))
        DelCmd.Parameters.Add(New OleDbParameter("@employeeShift_location", OleDbType.VarWChar, 510, "employeeShift_location"))
        DelCmd.Parameters.Add(New OleDbParameter("@employeeShift_startdate", OleDbType.DBTimeStamp, 8, "employeeShift_startdate"))

        DelCmd.Parameters.Add(New OleDbParameter("@employeeShift_enddate", OleDbType.DBTimeStamp, 8, "employeeShift_enddate"))
        DelCmd.Parameters.Add(New OleDbParameter("@employeeShift_point", OleDbType.VarWChar, 15, "employeeShift_point"))
        DelCmd.Parameters.Add(New OleDbParameter("@employeeShift_description", OleDbType.VarWChar, 255, "employeeShift_description"))
        DelCmd.Parameters.Add(New OleDbParameter("@employeeShift_createdate", OleDbType.DBTimeStamp, 8, "employeeShift_createdate"))
        DelCmd.Parameters.Add(New OleDbParameter("@employeeShift_createby", OleDbType.VarWChar, 100, "employeeShift_createby"))
        DelCmd.Parameters.Add(New OleDbParameter("@employeeShift_modifydate", OleDbType.DBTimeStamp, 8, "employeeShift_modifydate"))
        DelCmd.Parameters.Add(New OleDbParameter("@employeeShift_modifyby", OleDbType.VarWChar, 100, "employeeShift_modifyby"))
        DelCmd.Parameters("@employee_id").Value = CStr(employee_id)


        ' All three commands join the caller's transaction. OLE DB refuses to run a command on a
        ' connection with a pending transaction unless its Transaction is set.
        InsCmd.Transaction = dbTrans
        UpdCmd.Transaction = dbTrans
        DelCmd.Transaction = dbTrans


        ' No SelectCommand is needed, because Update only writes. It picks a command from each
        ' row's RowState: Added rows use InsCmd, Modified rows use UpdCmd, Deleted rows use
        ' DelCmd, and Unchanged rows are skipped. For example, two new rows and one edited row
        ' give two insert calls and one update call.
        Dim Adapter As New OleDbDataAdapter

        Adapter.UpdateCommand = UpdCmd
        Adapter.InsertCommand = InsCmd
        Adapter.DeleteCommand = DelCmd

        Try
            ' Each row that saves successfully has its changes accepted in objTbl. An error stops
            ' the update at the failing row; rows already written stay inside dbTrans until the
            ' caller commits or rolls back.
            Adapter.Update(objTbl)
        Catch ex As OleDbException
            ' Both branches rethrow a plain Exception with a fixed location text. Only the message
            ' is carried over, and OLE DB errors get an extra prefix.
            Throw New Exception("Error Saving Data at " & _
                "Me.uiTrnPayrollPosting_SaveDetil(tbl_TrnPayrollPostingDetil_Changes)" & vbCrLf & _
                "OLE DB Error: " & ex.Message)
        Catch ex As Exception
            Throw New Exception("Error Saving Data at " & _
                                "Me.uiTrnPayrollPosting_SaveDetil(tbl_TrnPayrollPostingDetil_Changes)" & vbCrLf & _
                                ex.Message)
        End Try

        ' The method only reaches this line when Update succeeded, because failures always leave
        ' as exceptions, so callers never receive False.
        Return True
    End Function


    Private Function uiTrnPayrollPosting_Print(ByVal preview As Boolean) As Boolean

    End Function

    Private Function uiTrnPayrollPosting_Delete() As Boolean
        Dim STRMSG As String = ""

        ' primaryKey is a new, empty Object that nothing here fills. Both delete events receive it
        ' whether or not a row was deleted.
        Dim primaryKey As New Object
        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeDelete(primaryKey)
        Me.Cursor = Cursors.WaitCursor
        If Not Me.DgvTrnPayrollPosting.CurrentRow Is Nothing Then
            ' The DialogResult is stored in a String and compared with vbYes through late
            ' conversion. DialogResult.Yes and vbYes are both 6, so a Yes answer matches.
            STRMSG = MessageBox.Show("Are you sure want to delete data ?", mUiName, _
                                                MessageBoxButtons.YesNo, _
                                                MessageBoxIcon.Question)
            If STRMSG = vbYes Then
                ' Deletion only removes the row from the in-memory master table. No database
                ' command runs here.
                Call uiTrnPayrollPosting_DeleteRow(Me.DgvTrnPayrollPosting.CurrentRow.Index)
            End If
        End If

        ' FormAfterDelete is raised even when there is no current row or the user answered No.
        RaiseEvent FormAfterDelete(primaryKey)

        Me.Cursor = Cursors.Arrow
    End Function

    Private Function uiTrnPayrollPosting_DeleteRow(ByVal rowIndex As Integer) As Boolean
        Dim dbConn As New OleDbConnection(DSN)
        ' These reads come before the Try, so a missing column or a bad index throws straight to
        ' uiTrnPayrollPosting_Delete. The same rowIndex is later used on tbl_TrnPayrollPosting, so
        ' the grid and the table must list their rows in the same order.
        Dim employeeshift_year As String = CStr(Me.DgvTrnPayrollPosting.Rows(rowIndex).Cells("employeeshift_year").Value)
        Dim payroll_month As String = CStr(Me.DgvTrnPayrollPosting.Rows(rowIndex).Cells("employeeshift_month").Value)

        Try
            If Me.DgvTrnPayrollPosting.Rows.Count > 1 Then
                ' For the first row, the following row is opened while it still sits at index 1,
                ' and then row 0 is removed. With three rows, deleting row 0 opens row 1, which
                ' then becomes row 0.
                If rowIndex = 0 Then
                    Call uiTrnPayrollPosting_OpenRow(rowIndex + 1)
                    Me.tbl_TrnPayrollPosting.Rows.RemoveAt(rowIndex)

                ElseIf rowIndex = Me.DgvTrnPayrollPosting.Rows.Count - 1 Then
                    Call uiTrnPayrollPosting_OpenRow(rowIndex - 1)
                    Me.tbl_TrnPayrollPosting.Rows.RemoveAt(rowIndex)
                Else
                    ' For a middle row, the removal comes first so that the next row shifts into
                    ' rowIndex before it is opened. With five rows, deleting row 2 opens the row
                    ' that was at index 3.
                    Me.tbl_TrnPayrollPosting.Rows.RemoveAt(rowIndex)
                    Call uiTrnPayrollPosting_OpenRow(rowIndex)
                End If
            Else
                ' When this is the only row, the temp table is cleared and no other row is opened.
                Me.tbl_TrnPayrollPosting_Temp.Clear()
                Me.tbl_TrnPayrollPosting.Rows.RemoveAt(rowIndex)
            End If

        Catch ex As OleDbException
            MessageBox.Show(ex.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Catch ex As Exception
            MessageBox.Show(ex.Message)

        Finally

        End Try
    End Function

    Private Function uiTrnPayrollPosting_OpenRow(ByVal rowIndex As Integer) As Boolean
        Dim dbConn As New OleDbConnection(DSN)
        ' OpenRow reads the payroll_month and payroll_year columns, while DeleteRow reads
        ' employeeshift_month and employeeshift_year, so the master grid needs all four columns.
        Dim payroll_month As String = CStr(Me.DgvTrnPayrollPosting.Rows(rowIndex).Cells("payroll_month").Value)
        Dim payroll_year As String = CStr(Me.DgvTrnPayrollPosting.Rows(rowIndex).Cells("payroll_year").Value)

        Me.Cursor = Cursors.WaitCursor

        ' Handlers of the before and after open-row events receive only the month string taken
        ' from the grid row.
        RaiseEvent FormBeforeOpenRow(payroll_month)

        Try
        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName & ": uiTrnPayrollPosting_OpenRow()", _
                        MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally

        End Try

        RaiseEvent FormAfterOpenRow(payroll_month)

        Me.Cursor = Cursors.Arrow

        Return True
    End Function

    Private Function uiTrnPayrollPosting_OpenRowDetil(ByVal payroll_month As String, _
                                                      ByVal payroll_year As String, _
                                                      ByVal dbConn As OleDbConnection) As Boolean

        Dim ds As New DataSet
        Me.fLoadingIndicator.SetMessage("Loading Open Data Master")
        Me.fLoadingIndicator.Refresh()

        ' Both detail tables are emptied before the grid is bound again. The grid keeps pointing
        ' at the same table instance, so it shows an empty detail list.
        Me.tbl_TrnPayrollPostingDetil.Clear()
        Me.tbl_TrnPayrollPostingDetil_Temp.Clear()

        Try
            Me.DgvTrnPayrollPostingDetil.DataSource() = Me.tbl_TrnPayrollPostingDetil
        Catch ex As Exception
            ' Binding errors are rethrown with the form name and the method name prepended.
            Throw New Exception(mUiName & ": uiTrnPayrollPosting_OpenRowDetil()" & vbCrLf & ex.Message)
        End Try

    End Function

    Private Function uiTrnPayrollPosting_OpenRowDetilTemp(ByVal employee_month As String, _
ByVal employeeshift_year As String, _
ByVal dbConn As OleDbConnection) As Boolean

        Dim ds As New DataSet
        Me.fLoadingIndicator.SetMessage("Loading Open Data Master")
        Me.fLoadingIndicator.Refresh()

        ' Both lines clear the same field, tbl_TrnPayrollPostingDetil_Temp.
        tbl_TrnPayrollPostingDetil_Temp.Clear()
        Me.tbl_TrnPayrollPostingDetil_Temp.Clear()

        Try
            ' The temp table is replaced only when ds holds a table with this name. The
            ' DataTableCollection name lookup falls back to a case-insensitive match, so the
            ' lowercase "detil" still finds a table named tbl_TrnPayrollPostingDetil_Temp.
            If Not ds.Tables("tbl_TrnPayrollPostingdetil_Temp") Is Nothing Then
                Me.tbl_TrnPayrollPostingDetil_Temp = ds.Tables("tbl_TrnPayrollPostingdetil_Temp")
            End If
        Catch ex As Exception
            ' The error text names uiTrnPayrollPosting_OpenRowDetil, not this method.
            Throw New Exception(mUiName & ": uiTrnPayrollPosting_OpenRowDetil()" & vbCrLf & ex.Message)
        End Try

    End Function



    Private Function uiTrnPayrollPosting_RowDetilAdd() As Boolean
        Dim TabName As String = Me.ftabDataDetil.SelectedTab.Name
        ' Employees are added only when the detail tab with this exact control name is selected;
        ' on any other tab, nothing happens.
        If TabName = "ftabDataDetil_Detil" Then
            Load_EmployeeShift()
        End If

    End Function

    ''' <summary>
    ''' Opens the employee selection dialog and appends each chosen employee, with id and name, to
    ''' the detail table. An employee already present is reported with a message and skipped. The
    ''' toolbar buttons are enabled afterwards, even when the dialog returned nothing.
    ''' </summary>
    Public Overridable Function Load_EmployeeShift() As Boolean
        Dim EmployeeIDList As String = ""
        Dim tblRBAC As DataTable
        Dim tblRBACRole As DataTable = New DataTable
        Dim tblRBACProfile As DataTable = New DataTable
        Dim tblEmployeeTemp As DataTable = New DataTable
        Dim tblTrnPayrollDetil As DataTable
        Dim ID As String
        Dim Name As String


        Dim r As DataRow
        Dim NextPosition As Integer
        tblRBAC = clsDataset.CreateTblTrnPayroll()
        tblTrnPayrollDetil = clsDataset.CreateTblTrnPayrollDetil()

        NextPosition = 1

        Dim openTable As Object = Open_EmployeeShift()
        tblTrnPayrollDetil.Clear()
        ' tblEmployeeTemp refers to the detail table itself, not a copy. Rows added earlier in the
        ' loop are therefore part of later duplicate scans, so an employee picked twice in one
        ' dialog is added only once.
        tblEmployeeTemp = Me.tbl_TrnPayrollPostingDetil

        If Not openTable Is Nothing Then
            ' The dialog result must be a Collection holding a table under the key "tblEmployee".
            ' Any other type makes CType throw, and a missing key makes Item throw an
            ' ArgumentException.
            tblRBACProfile = CType(openTable, Collection).Item("tblEmployee")

            If Me.tbl_TrnPayrollPostingDetil.Rows.Count = 0 Then

            Else

            End If


            For i As Integer = 0 To tblRBACProfile.Rows.Count - 1

                ID = clsUtil.IsDbNull(tblRBACProfile.Rows(i).Item("employee_id"), "")
                Name = clsUtil.IsDbNull(tblRBACProfile.Rows(i).Item("employee_name"), "")



                    For j As Integer = 0 To tblEmployeeTemp.Rows.Count - 1

                        ' Each selected id is compared with every existing detail row. A match
                        ' shows an information message that names the employee.
                        If ID = tblEmployeeTemp.Rows(j).Item("employee_id") Then
                            MsgBox("Data Karyawan " & Name & " Sudah ada di Periode tersebut", MsgBoxStyle.Information)
                            ' EmployeeIDList holds only the id from the latest match, not a list.
                            ' The test below compares the current id with that value.
                            EmployeeIDList = ID
                        Else
                        End If
                    Next j


                ' For example, the dialog returns employees A and B while the detail table already
                ' holds B. A passes the test and is added. B matched in the scan, so
                ' EmployeeIDList equals B and B is skipped.
                If ID <> EmployeeIDList Then
                    r = Me.tbl_TrnPayrollPostingDetil.NewRow()
                    r("employee_id") = clsUtil.IsDbNull(tblRBACProfile.Rows(i).Item("employee_id"), "")
                        r("employee_name") = clsUtil.IsDbNull(tblRBACProfile.Rows(i).Item("employee_name"), "")

                        tbl_TrnPayrollPostingDetil.Rows.Add(r)
                End If

            Next i
            Me.tbtnSave.Enabled = True
        Else

        End If

        ' These three buttons are enabled on every path, including when the dialog returned
        ' Nothing.
        Me.tbtnRowAdd.Enabled = True
        Me.tbtnSave.Enabled = True
        Me.tbtnDel.Enabled = True

    End Function


    Friend Function Open_EmployeeShift() As Object

        ' The dialog opens centred on screen and without a taskbar entry. The form is passed twice
        ' to OpenDialog along with an empty string. A Nothing result is treated by the caller as
        ' nothing selected.
        Dim Dialog As dlgSelect_EmployeeShift = New dlgSelect_EmployeeShift
        Dialog.StartPosition = FormStartPosition.CenterScreen
        Dialog.ShowInTaskbar = False

        Return Dialog.OpenDialog(Me, Me, "")

    End Function

    Public Overridable Function Load_Shift() As Boolean
        Dim tblRBAC As DataTable
        Dim tblRBACRole As DataTable = New DataTable
        Dim tblRBACProfile As DataTable = New DataTable
        Dim r As DataRow
        Dim NextPosition As Integer
        tblRBAC = clsDataset.CreateTblMstShift()
        NextPosition = 1

        ' As in Load_EmployeeShift, the result must be a Collection, here keyed "tblShift".
        Dim openTable As Object = Open_Shift()

        If Not openTable Is Nothing Then
            tblRBACProfile = CType(openTable, Collection).Item("tblShift")

            If Me.tbl_MstShift.Rows.Count = 0 Then

            Else

            End If
            For i As Integer = 0 To tblRBACProfile.Rows.Count - 1

                ' MstShift_ID is overwritten on each pass, so after the loop it holds the Shift_id
                ' of the last row. With three rows, it holds the third row's id; with no rows, it
                ' keeps its earlier value.
                MstShift_ID = clsUtil.IsDbNull(tblRBACProfile.Rows(i).Item("Shift_id"), "")

            Next i
            Me.tbtnSave.Enabled = True
        Else

        End If

        Me.tbtnRowAdd.Enabled = True
        Me.tbtnSave.Enabled = True
        Me.tbtnDel.Enabled = True

    End Function


    Friend Function Open_Shift() As Object

        ' The dialog is set up the same way as the employee selection dialog.
        Dim Dialog As dlgSelect_Shift = New dlgSelect_Shift
        Dialog.StartPosition = FormStartPosition.CenterScreen
        Dialog.ShowInTaskbar = False

        Return Dialog.OpenDialog(Me, Me, "")

    End Function


    Private Function uiTrnPayrollPosting_RowDetilDelete() As Boolean


        Try
            ' SelectedCells.Item(0) throws when no cell is selected. The Catch then ends the
            ' function, so a row is removed only when at least one cell is selected.
            If Me.DgvTrnPayrollPostingDetil.SelectedCells.Item(0) Is Nothing Then

            End If
        Catch ex As Exception
            Exit Function
        End Try

        If Not Me.DgvTrnPayrollPostingDetil.CurrentRow Is Nothing Then
            ' The grid's placeholder row for new entries cannot be removed, so it is skipped.
            If Not Me.DgvTrnPayrollPostingDetil.CurrentRow.IsNewRow Then
                ' Because the detail grid is bound to tbl_TrnPayrollPostingDetil, removing a grid
                ' row deletes the underlying DataRow. An already stored row becomes Deleted and is
                ' sent through the delete command on the next save.
                Me.DgvTrnPayrollPostingDetil.Rows.Remove(Me.DgvTrnPayrollPostingDetil.CurrentRow)
            End If

        End If

    End Function

    Private Function uiTrnPayrollPosting_First() As Boolean
        Dim SelectedTabIndex As Integer
        Dim MessageQuestion As String = "Data has been changed. " & vbCrLf & _
        "Save data changes before move to first record ?"
        ' All four navigation methods follow the same steps: exit on an empty grid, ask to save
        ' only on main tab index 1 when the data is not locked, then move the current cell and
        ' refresh.
        SelectedTabIndex = Me.ftabMain.SelectedIndex


        ' Without this check, an empty grid would make the Item(1, 0) lookup below throw.
        If Me.DgvTrnPayrollPosting.Rows.Count <= 0 Then
            Exit Function
        End If

        Dim IsContinue As Boolean

        If SelectedTabIndex = 1 Then
            If Me.DATA_ISLOCKED Then
                IsContinue = True
            Else
                ' The move goes ahead only when uiTrnPayrollPosting_ConfirmSaveBeforeMove returns
                ' True.
                IsContinue = Me.uiTrnPayrollPosting_ConfirmSaveBeforeMove(MessageQuestion)
            End If

        Else
            IsContinue = True
        End If

        If IsContinue Then
            ' Column 1 is used to select a row, so that column must stay visible. The DataGridView
            ' refuses to make a hidden cell current.
            Me.DgvTrnPayrollPosting.CurrentCell = Me.DgvTrnPayrollPosting.Item(1, 0)
            Call uiTrnPayrollPosting_RefreshPosition()
        End If

    End Function

    Private Function uiTrnPayrollPosting_Prev() As Boolean
        Dim SelectedTabIndex As Integer
        Dim MessageQuestion As String = "Data has been changed. " & vbCrLf & _
        "Save data changes before move to previous record ?"
        SelectedTabIndex = Me.ftabMain.SelectedIndex

        If Me.DgvTrnPayrollPosting.Rows.Count <= 0 Then
            Exit Function
        End If

        Dim IsContinue As Boolean

        If SelectedTabIndex = 1 Then
            If Me.DATA_ISLOCKED Then
                IsContinue = True
            Else
                IsContinue = Me.uiTrnPayrollPosting_ConfirmSaveBeforeMove(MessageQuestion)
            End If

        Else
            IsContinue = True
        End If

        If IsContinue Then
            ' On the first row, Prev does nothing, so the index never goes below zero.
            If Me.DgvTrnPayrollPosting.CurrentCell.RowIndex > 0 Then
                Me.DgvTrnPayrollPosting.CurrentCell = Me.DgvTrnPayrollPosting.Item(1, _
                    Me.DgvTrnPayrollPosting.CurrentCell.RowIndex - 1)
                Call uiTrnPayrollPosting_RefreshPosition()
            End If

        End If

    End Function

    Private Function uiTrnPayrollPosting_Next() As Boolean
        Dim SelectedTabIndex As Integer
        Dim MessageQuestion As String = "Data has been changed. " & vbCrLf & _
        "Save data changes before move to next record ?"
        SelectedTabIndex = Me.ftabMain.SelectedIndex

        If Me.DgvTrnPayrollPosting.Rows.Count <= 0 Then
            Exit Function
        End If

        Dim IsContinue As Boolean

        If SelectedTabIndex = 1 Then
            If Me.DATA_ISLOCKED Then
                IsContinue = True
            Else
                IsContinue = Me.uiTrnPayrollPosting_ConfirmSaveBeforeMove(MessageQuestion)
            End If

        Else
            IsContinue = True
        End If

        If IsContinue Then
            ' On the last row, Next does nothing, so the index never passes Rows.Count - 1.
            If Me.DgvTrnPayrollPosting.CurrentCell.RowIndex < Me.DgvTrnPayrollPosting.Rows.Count - 1 Then
                Me.DgvTrnPayrollPosting.CurrentCell = Me.DgvTrnPayrollPosting.Item(1, _
                    Me.DgvTrnPayrollPosting.CurrentCell.RowIndex + 1)
                Call uiTrnPayrollPosting_RefreshPosition()
            End If

        End If

    End Function

    Private Function uiTrnPayrollPosting_Last() As Boolean
        Dim SelectedTabIndex As Integer
        Dim MessageQuestion As String = "Data has been changed. " & vbCrLf & _
        "Save data changes before move to next record ?"
        SelectedTabIndex = Me.ftabMain.SelectedIndex


        If Me.DgvTrnPayrollPosting.Rows.Count <= 0 Then
            Exit Function
        End If

        Dim IsContinue As Boolean

        If SelectedTabIndex = 1 Then
            If Me.DATA_ISLOCKED Then
                IsContinue = True
            Else
                IsContinue = Me.uiTrnPayrollPosting_ConfirmSaveBeforeMove(MessageQuestion)
            End If

        Else
            IsContinue = True
        End If

        If IsContinue Then
            ' Moves straight to the last row; the selection is changed before RefreshPosition
            ' reads CurrentRow.
            Me.DgvTrnPayrollPosting.CurrentCell = Me.DgvTrnPayrollPosting.Item(1, _
                Me.DgvTrnPayrollPosting.Rows.Count - 1)
            Call uiTrnPayrollPosting_RefreshPosition()
        End If

    End Function

    Private Function uiTrnPayrollPosting_RefreshPosition() As Boolean
        Dim SelectedTabIndex As Integer = Me.ftabMain.SelectedIndex

        ' The row is opened only when main tab index 1 is selected. On any other tab, navigation
        ' changes only the grid selection.
        If SelectedTabIndex = 1 Then
            Call uiTrnPayrollPosting_OpenRow(Me.DgvTrnPayrollPosting.CurrentRow.Index)
        End If

    End Function

End Class
