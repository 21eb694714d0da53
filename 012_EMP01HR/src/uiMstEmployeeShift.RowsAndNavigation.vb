' Saves an employee shift's detail rows through stored procedures, deletes and opens master rows
' picked in DgvMstEmployeeShift, adds employees to the detail grid from a selection dialog, and
' moves between master rows. The First, Prev, Next and Last methods move the grid's current cell
' and then call RefreshPosition, which calls OpenRow only while ftabMain is on index 1. OpenRow
' reads the row's month and year and reloads the master, detail and detail temp data through
' wsDataset, between the FormBeforeOpenRow and FormAfterOpenRow events. Delete confirms with the
' user, and DeleteRow removes the record on the server, opens a neighbouring row and drops the row
' from tbl_MstEmployeeShift. tbl_MstEmployeeShiftDetil is shared state: it is replaced on each
' open, bound to DgvMstEmployeeShiftDetil, and extended by Load_EmployeeShift.
Imports System.Data.OleDb

Partial Public Class uiMstEmployeeShift
    Inherits uiBase

#Region " Event Delegation "
#End Region


#Region " Declaration "

#End Region

    ''' <summary>
    ''' Builds insert, update and delete stored-procedure commands, enlists them in the caller's
    ''' transaction, and lets OleDbDataAdapter.Update send each changed row of objTbl to one of them
    ''' by row state: Added rows go to insert, Modified to update, Deleted to delete, and Unchanged
    ''' rows send nothing. It returns True on success; on failure it throws and never returns False,
    ''' and it does not roll back dbTrans, so the caller has to. MasterDataState is not read here.
    ''' </summary>
    Private Function uiMstEmployeeShift_SaveDetil(ByRef dbConn As OleDbConnection, _
                                              ByRef dbTrans As OleDbTransaction, _
                                              ByRef employee_id As Object, _
                                              ByVal objTbl As DataTable, _
                                              ByVal MasterDataState As DataRowState) As Boolean

        ' OLE DB passes stored-procedure parameters by position, not by name, so the order of
        ' these Add calls must match the procedure's parameter list. The names only serve lookups
        ' such as Parameters("@employee_id").
        Dim comm_insert As New OleDbCommand("empMstEmployeeShift_Insert", dbConn)
        With comm_insert
            .CommandType = CommandType.StoredProcedure

            ' The fourth argument is the source column: the adapter copies each row's value of
            ' that column into the parameter before running the command.
            .Parameters.Add(New OleDbParameter("@employeeShift_id", OleDbType.VarWChar, 100, "employeeShift_id"))
            ' This parameter is bound to each row's own employee_id column. The value set below is
            ' replaced per row when the adapter saves objTbl.
            .Parameters.Add(New OleDbParameter("@employee_id", OleDbType.VarWChar, 100, "employee_id"))
            .Parameters.Add(New OleDbParameter("@employeeShift_name", OleDbType.VarWChar, 510, "employeeShift_name"))
            .Parameters.Add(New OleDbParameter("@employeeShift_hour", OleDbType.Integer, 4, "employeeShift_hour"))
            .Parameters.Add(New OleDbParameter("@employeeShift_vendor", OleDbType.VarWChar, 510, "employeeShift_vendor"))
            .Parameters.Add(New OleDbParameter("@employeeShift_trainer", OleDbType.VarWChar, 510, "employeeShift_trainer"))
            .Parameters.Add(New OleDbParameter("@employeeShift_materiShift", OleDbType.VarWChar, 510, "employeeShift_materiShift"))
            .Parameters.Add(New OleDbParameter("@employeeShift_place", OleDbType.VarWChar, 510, "employeeShift_place"))
            .Parameters.Add(New OleDbParameter("@employeeShift_location", OleDbType.VarWChar, 510, "employeeShift_location"))
            .Parameters.Add(New OleDbParameter("@employeeShift_startdate", OleDbType.DBTimeStamp, 8, "employeeShift_startdate"))
            .Parameters.Add(New OleDbParameter("@employeeShift_enddate", OleDbType.DBTimeStamp, 8, "employeeShift_enddate"))
            .Parameters.Add(New OleDbParameter("@employeeShift_point", OleDbType.VarWChar, 15, "employeeShift_point"))
            .Parameters.Add(New OleDbParameter("@employeeShift_description", OleDbType.VarWChar, 255, "employeeShift_description"))
            .Parameters.Add(New OleDbParameter("@employeeShift_createdate", OleDbType.DBTimeStamp, 8, "employeeShift_createdate"))
            .Parameters.Add(New OleDbParameter("@employeeShift_createby", OleDbType.VarWChar, 100, "employeeShift_createby"))
            .Parameters.Add(New OleDbParameter("@employeeShift_modifydate", OleDbType.DBTimeStamp, 8, "employeeShift_modifydate"))
            .Parameters.Add(New OleDbParameter("@employeeShift_modifyby", OleDbType.VarWChar, 100, "employeeShift_modifyby"))

            .Parameters("@employee_id").Value = CType(employee_id, String)
        End With

        ' Has the same parameter list and order as the insert command, bound to the same source
        ' columns.
        Dim comm_update As New OleDbCommand("empMstEmployeeShift_Update", dbConn)
        With comm_update
            .CommandType = CommandType.StoredProcedure
            .Parameters.Add(New OleDbParameter("@employeeShift_id", OleDbType.VarWChar, 100, "employeeShift_id"))
            .Parameters.Add(New OleDbParameter("@employee_id", OleDbType.VarWChar, 100, "employee_id"))
            .Parameters.Add(New OleDbParameter("@employeeShift_name", OleDbType.VarWChar, 510, "employeeShift_name"))
            .Parameters.Add(New OleDbParameter("@employeeShift_hour", OleDbType.Integer, 4, "employeeShift_hour"))
            .Parameters.Add(New OleDbParameter("@employeeShift_vendor", OleDbType.VarWChar, 510, "employeeShift_vendor"))
            .Parameters.Add(New OleDbParameter("@employeeShift_trainer", OleDbType.VarWChar, 510, "employeeShift_trainer"))
            .Parameters.Add(New OleDbParameter("@employeeShift_materiShift", OleDbType.VarWChar, 510, "employeeShift_materiShift"))
            .Parameters.Add(New OleDbParameter("@employeeShift_place", OleDbType.VarWChar, 510, "employeeShift_place"))
            .Parameters.Add(New OleDbParameter("@employeeShift_location", OleDbType.VarWChar, 510, "employeeShift_location"))
            .Parameters.Add(New OleDbParameter("@employeeShift_startdate", OleDbType.DBTimeStamp, 8, "employeeShift_startdate"))
            .Parameters.Add(New OleDbParameter("@employeeShift_enddate", OleDbType.DBTimeStamp, 8, "employeeShift_enddate"))
            .Parameters.Add(New OleDbParameter("@employeeShift_point", OleDbType.VarWChar, 15, "employeeShift_point"))
            .Parameters.Add(New OleDbParameter("@employeeShift_description", OleDbType.VarWChar, 255, "employeeShift_description"))
            .Parameters.Add(New OleDbParameter("@employeeShift_createdate", OleDbType.DBTimeStamp, 8, "employeeShift_createdate"))
            .Parameters.Add(New OleDbParameter("@employeeShift_createby", OleDbType.VarWChar, 100, "employeeShift_createby"))
            .Parameters.Add(New OleDbParameter("@employeeShift_modifydate", OleDbType.DBTimeStamp, 8, "employeeShift_modifydate"))
            .Parameters.Add(New OleDbParameter("@employeeShift_modifyby", OleDbType.VarWChar, 100, "employeeShift_modifyby"))

            .Parameters("@employee_id").Value = CType(employee_id, String)
        End With

        Dim comm_delete As New OleDbCommand("empMstEmployeeShift_Delete", dbConn)
        With comm_delete
            .CommandType = CommandType.StoredProcedure
            .Parameters.Add(New OleDbParameter("@employeeShift_id", OleDbType.VarWChar, 100, "employeeShift_id"))
            ' Unlike the insert and update commands, this parameter has no source column, so the
            ' value set below is sent unchanged for every deleted row in objTbl.
            .Parameters.Add(New OleDbParameter("@employee_id", OleDbType.VarWChar, 100))
            .Parameters.Add(New OleDbParameter("@employeeShift_name", OleDbType.VarWChar, 510, "employeeShift_name"))
            .Parameters.Add(New OleDbParameter("@employeeShift_hour", OleDbType.Integer, 4, "employeeShift_hour"))
            .Parameters.Add(New OleDbParameter("@employeeShift_vendor", OleDbType.VarWChar, 510, "employeeShift_vendor"))
            .Parameters.Add(New OleDbParameter("@employeeShift_trainer", OleDbType.VarWChar, 510, "employeeShift_trainer"))
            .Parameters.Add(New OleDbParameter("@employeeShift_materiShift", OleDbType.VarWChar, 510, "employeeShift_materiShift"))
            .Parameters.Add(New OleDbParameter("@employeeShift_place", OleDbType.VarWChar, 510, "employeeShift_place"))
            .Parameters.Add(New OleDbParameter("@employeeShift_location", OleDbType.VarWChar, 510, "employeeShift_location"))
            .Parameters.Add(New OleDbParameter("@employeeShift_startdate", OleDbType.DBTimeStamp, 8, "employeeShift_startdate"))
            .Parameters.Add(New OleDbParameter("@employeeShift_enddate", OleDbType.DBTimeStamp, 8, "employeeShift_enddate"))
            .Parameters.Add(New OleDbParameter("@employeeShift_point", OleDbType.VarWChar, 15, "employeeShift_point"))
            .Parameters.Add(New OleDbParameter("@employeeShift_description", OleDbType.VarWChar, 255, "employeeShift_description"))
            .Parameters.Add(New OleDbParameter("@employeeShift_createdate", OleDbType.DBTimeStamp, 8, "employeeShift_createdate"))
            .Parameters.Add(New OleDbParameter("@employeeShift_createby", OleDbType.VarWChar, 100, "employeeShift_createby"))
            .Parameters.Add(New OleDbParameter("@employeeShift_modifydate", OleDbType.DBTimeStamp, 8, "employeeShift_modifydate"))
            .Parameters.Add(New OleDbParameter("@employeeShift_modifyby", OleDbType.VarWChar, 100, "employeeShift_modifyby"))

            .Parameters("@employee_id").Value = CType(employee_id, String)
        End With

        ' A command on a connection with a pending transaction must carry that transaction, or
        ' executing it throws. Enlisting all three commands keeps the detail writes in the
        ' caller's unit of work.
        comm_insert.Transaction = dbTrans
        comm_update.Transaction = dbTrans
        comm_delete.Transaction = dbTrans

        Dim dAdapter As New OleDbDataAdapter
        dAdapter.UpdateCommand = comm_update
        dAdapter.InsertCommand = comm_insert
        dAdapter.DeleteCommand = comm_delete

        Try
            ' Rows are sent one at a time, and the first failure stops the update and throws, so
            ' earlier rows have already run inside dbTrans. On success the adapter accepts the
            ' changes on each row. objTbl is a reference, so the caller's table then shows those
            ' rows as Unchanged.
            dAdapter.Update(objTbl)
        Catch ex As OleDb.OleDbException
            ' Both handlers rethrow a plain Exception that carries only the original message text,
            ' prefixed with where the failure happened.
            Throw New Exception("Error Saving Data at Me.uiMstEmployeeShift_SaveDetil(tbl_MstEmployeeshiftDetil_Changes)" & vbCrLf & _
            "OLE DB Error: " & ex.Message)
        Catch ex As Exception
            Throw New Exception("Error Saving Data at Me.uiMstEmployeeShift_SaveDetil(tbl_MstEmployeeshiftDetil_Changes)" & vbCrLf & ex.Message)
        End Try

        Return True
    End Function

    Private Function uiMstEmployeeShift_Print(ByVal preview As Boolean) As Boolean

    End Function

    ''' <summary>
    ''' Asks the user to confirm, then deletes the master row under the grid's current cell.
    ''' FormBeforeDelete and FormAfterDelete are raised with the same new Object, even when nothing
    ''' is deleted because there is no current row or the user answers No.
    ''' </summary>
    Private Function uiMstEmployeeShift_Delete() As Boolean
        Dim mstEmployeeShiftCode As String = ""
        Dim obj As New Object

        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeDelete(obj)
        Me.Cursor = Cursors.WaitCursor

        If DgvMstEmployeeShift.CurrentRow Is Nothing Then
        Else
            ' MessageBox.Show returns a DialogResult, and assigning it to a String gives its
            ' number. Yes gives "6", so CDbl yields 6, which equals MsgBoxResult.Yes (6). No gives
            ' "7", which does not match.
            mstEmployeeShiftCode = MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If CDbl(mstEmployeeShiftCode) = MsgBoxResult.Yes Then
                uiMstEmployeeShift_DeleteRow(DgvMstEmployeeShift.CurrentRow.Index)
            End If
        End If

        RaiseEvent FormAfterDelete(obj)
        Me.Cursor = Cursors.Arrow

    End Function

    ''' <summary>
    ''' Deletes the master record for the grid row's year and month, then keeps a record open by
    ''' loading a neighbour. The neighbour is chosen by position. With 3 rows, deleting index 0
    ''' opens index 1 before removal. Deleting index 2 (the last) opens index 1. Deleting index 1
    ''' removes it first and then opens index 1, which is the former index 2. Errors are shown in a
    ''' message box and the function returns False, as it also does on success.
    ''' </summary>
    Private Function uiMstEmployeeShift_DeleteRow(ByVal rowIndex As Integer) As Boolean
        Dim db As New OleDbConnection(DSN)
        Dim employeeshift_month As String
        Dim employeeshift_year As String
        With DgvMstEmployeeShift
            employeeshift_year = .Rows(rowIndex).Cells("employeeshift_year").Value
            employeeshift_month = .Rows(rowIndex).Cells("employeeshift_month").Value
        End With

        Try
            ' The server delete runs first. If it throws, the grid and tbl_MstEmployeeShift are
            ' left as they were.
            wsDataset.uiMstEmployeeShift_DeleteRow(employeeshift_year, employeeshift_month)

            If DgvMstEmployeeShift.Rows.Count > 1 Then
                Dim rowOpen As Integer
                ' For the first and last rows the neighbour is opened while the deleted row is
                ' still present, so rowIndex + 1 and rowIndex - 1 refer to the grid before
                ' removal.
                If rowIndex = 0 Then
                    rowOpen = rowIndex + 1
                    Call uiMstEmployeeShift_OpenRow(rowOpen)
                    ' The DataRow is found through DefaultView(rowIndex), which assumes the grid's
                    ' row order matches the table's default view. Rows.Remove detaches the row
                    ' rather than marking it Deleted, so no later adapter update resends the
                    ' deletion.
                    tbl_MstEmployeeShift.Rows.Remove(tbl_MstEmployeeShift.DefaultView(rowIndex).Row)
                ElseIf rowIndex = DgvMstEmployeeShift.Rows.Count - 1 Then
                    rowOpen = rowIndex - 1
                    Call uiMstEmployeeShift_OpenRow(rowOpen)
                    tbl_MstEmployeeShift.Rows.Remove(tbl_MstEmployeeShift.DefaultView(rowIndex).Row)
                Else
                    tbl_MstEmployeeShift.Rows.Remove(tbl_MstEmployeeShift.DefaultView(rowIndex).Row)
                    Call uiMstEmployeeShift_OpenRow(rowIndex)
                End If
            Else
                ' When this is the only row there is nothing to reopen. The temp table is emptied
                ' and the row is removed.
                tbl_MstEmployeeshift_Temp.Clear()
                tbl_MstEmployeeShift.Rows.Remove(tbl_MstEmployeeShift.DefaultView(rowIndex).Row)
            End If
        Catch ex As OleDb.OleDbException
            MessageBox.Show(ex.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Function
        Finally
        End Try

    End Function

    ''' <summary>
    ''' Loads the master, detail and detail temp data for the month and year in the given grid row,
    ''' in that order. Any exception is shown in a message box and skips the loads still pending.
    ''' The After event, the cursor reset and the True result happen either way.
    ''' </summary>
    Private Function uiMstEmployeeShift_OpenRow(ByVal rowIndex As Integer) As Boolean

        Dim db As New OleDbConnection(DSN)
        Dim employeeshift_month As String = DgvMstEmployeeShift.Rows(rowIndex).Cells("employeeshift_month").Value
        Dim employeeshift_year As String = DgvMstEmployeeShift.Rows(rowIndex).Cells("employeeshift_year").Value

        Me.Cursor = Cursors.WaitCursor
        ' Handlers of both open events receive only the month, not the year.
        RaiseEvent FormBeforeOpenRow(employeeshift_month)

        Try
            Call uiMstEmployeeShift_OpenRowMaster(employeeshift_month, employeeshift_year, db)

            ' The detail load also clears the temp table before fetching. If it fails, the temp
            ' table stays empty because the temp load below is skipped.
            Call uiMstEmployeeShift_OpenRowDetil(employeeshift_month, employeeshift_year, db)

            Call uiMstEmployeeShift_OpenRowDetilTemp(employeeshift_month, employeeshift_year, db)


        Catch ex As Exception
            MessageBox.Show(ex.Message, "Master Employee Shift: uiMstEmployeeShift_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally

        End Try

        RaiseEvent FormAfterOpenRow(employeeshift_month)
        Me.Cursor = Cursors.Arrow

        Return True

    End Function

    ''' <summary>
    ''' Clears the detail and temp tables, fetches the detail rows for the period into a new
    ''' DataSet, and replaces the tbl_MstEmployeeShiftDetil field with the fetched table. The grid
    ''' must be rebound because it would otherwise still show the old, now cleared, table object.
    ''' Failures are rethrown with a prefix to OpenRow's handler.
    ''' </summary>
    Private Function uiMstEmployeeShift_OpenRowDetil(ByVal employee_month As String, ByVal employeeshift_year As String, ByVal dbConn As OleDbConnection) As Boolean

        Dim ds As New DataSet

        fLoadingIndicator.SetMessage("Loading Open Data Master")
        fLoadingIndicator.Refresh()
        tbl_MstEmployeeShiftDetil.Clear()
        tbl_MstEmployeeShiftDetil_Temp.Clear()
        Try
            wsDataset.uiMstEmployeeShift_OpenRowDetil(ds, employee_month, employeeshift_year)
            ' If the DataSet has no table of this name, the lookup returns Nothing. Both the field
            ' and the grid's DataSource then become Nothing.
            tbl_MstEmployeeShiftDetil = ds.Tables("tbl_MstEmployeeshiftDetil")
            DgvMstEmployeeShiftDetil.DataSource = tbl_MstEmployeeShiftDetil
        Catch ex As Exception
            Throw New Exception("Master Employee Shift: uiMstEmployeeShift_OpenRowDetil()" & vbCrLf & ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Fetches the temp detail rows for the period and replaces the tbl_MstEmployeeShiftDetil_Temp
    ''' field with the fetched table. This table is not bound to a grid here. Failures are rethrown
    ''' to OpenRow's handler.
    ''' </summary>
    Private Function uiMstEmployeeShift_OpenRowDetilTemp(ByVal employee_month As String, ByVal employeeshift_year As String, ByVal dbConn As OleDbConnection) As Boolean

        Dim ds As New DataSet

        fLoadingIndicator.SetMessage("Loading Open Data Master")
        fLoadingIndicator.Refresh()
        tbl_MstEmployeeShiftDetil_Temp.Clear()
        tbl_MstEmployeeShiftDetil_Temp.Clear()

        Try
            wsDataset.uiMstEmployeeShift_OpenRowDetilTemp(ds, employee_month, employeeshift_year)
            tbl_MstEmployeeShiftDetil_Temp = ds.Tables("tbl_MstEmployeeshiftdetil_Temp")

        Catch ex As Exception
            Throw New Exception("Master Employee Shift: uiMstEmployeeShift_OpenRowDetil()" & vbCrLf & ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Adding detail rows works only when the detail tab named "ftabDataDetil_Detil" is selected.
    ''' On any other tab nothing happens.
    ''' </summary>
    Private Function uiMstEmployeeShift_RowDetilAdd() As Boolean
        Dim seltab As String = ftabDataDetil.SelectedTab.Name

        Select Case seltab
            Case "ftabDataDetil_Detil"
                Call Load_EmployeeShift()
        End Select

    End Function

    ''' <summary>
    ''' Lets the user pick employees in a dialog and appends each one not already in the current
    ''' detail table as a new row holding only employee_id and employee_name. A picked employee who
    ''' is already present gets an information message instead. The three toolbar buttons are
    ''' enabled whether or not the dialog returned a result.
    ''' </summary>
    Public Overridable Function Load_EmployeeShift() As Boolean
        Dim dt As New DataTable
        Dim r As DataRow
        Dim hit As Integer
        Dim CekIdLama As String
        Dim tblEmployeeShift As DataTable
        Dim tblEmployeeShiftDetil As DataTable

        Dim tblY As New DataTable
        Dim tblMstTest As New DataTable

        tblEmployeeShift = clsDataset.CreateTblMstEmployeeShift
        tblEmployeeShiftDetil = clsDataset.CreateTblMstEmployeeShiftDetil

        hit = 1

        Dim dlgResult As Object = Open_EmployeeShift()

        tblEmployeeShiftDetil.Clear()
        ' This copies the reference, not the rows, so the duplicate scan below also sees rows
        ' added earlier in the same loop.
        tblMstTest = tbl_MstEmployeeShiftDetil
        ' A result of Nothing means no selection, and no rows are added. Otherwise the result is a
        ' Collection whose "tblEmployee" item is the table of picked employees.
        If Not dlgResult Is Nothing Then
            Dim dataCollection As Collection = CType(dlgResult, Collection)
            dt = CType(dataCollection("tblEmployee"), DataTable)

            If tbl_MstEmployeeShiftDetil.Rows.Count = 0 Then

            Else

            End If
            Dim CekId As String
            Dim CekName As String
            For i As Integer = 0 To dt.Rows.Count - 1
                CekId = clsUtil.IsDbNull(dt.Rows(i)("employee_id"), "")
                CekName = clsUtil.IsDbNull(dt.Rows(i)("employee_name"), "")

                For j As Integer = 0 To tblMstTest.Rows.Count - 1
                    ' Deleted rows are skipped first because reading a column of a Deleted row
                    ' throws. AndAlso ensures the comparison is never evaluated for them.
                    If tblMstTest.Rows(j).RowState <> DataRowState.Deleted AndAlso CekId = tblMstTest.Rows(j)("employee_id") Then
                        MsgBox(("Data Karyawan " & CekName & " Sudah ada di Periode tersebut"), MsgBoxStyle.Information)
                        ' CekIdLama keeps the last duplicate found and is never reset between
                        ' picks. For example, if A is already present and B is new, A shows the
                        ' message and sets CekIdLama to A, while B differs from A and is added.
                        CekIdLama = CekId
                    Else
                    End If
                Next

                If CekId <> CekIdLama Then

                    r = tbl_MstEmployeeShiftDetil.NewRow
                    r("employee_id") = clsUtil.IsDbNull(dt.Rows(i)("employee_id"), "")
                    r("employee_name") = clsUtil.IsDbNull(dt.Rows(i)("employee_name"), "")
                    tbl_MstEmployeeShiftDetil.Rows.Add(r)
                End If

            Next

            tbtnSave.Enabled = True

        Else

        End If

        tbtnRowAdd.Enabled = True
        tbtnSave.Enabled = True
        tbtnDel.Enabled = True


    End Function
    ''' <summary>
    ''' Shows the employee selection dialog centred and without a taskbar entry, and passes back
    ''' whatever OpenDialog returns. Callers treat Nothing as no selection.
    ''' </summary>
    Friend Function Open_EmployeeShift() As Object
        Dim oForm As New dlgSelect_EmployeeShift
        Dim oResult As Object
        oForm.StartPosition = FormStartPosition.CenterScreen
        oForm.ShowInTaskbar = False
        oResult = oForm.OpenDialog(Me, Me, "")
        Return oResult
    End Function


    ''' <summary>
    ''' Lets the user pick shifts in a dialog and stores a Shift_id in MstShift_ID. The loop
    ''' overwrites it for each picked row, so selecting three shifts leaves the third one's id. An
    ''' empty result leaves MstShift_ID unchanged.
    ''' </summary>
    Public Overridable Function Load_Shift() As Boolean
        Dim dt As DataTable = New DataTable
        Dim tblShift As DataTable
        Dim tblY As DataTable = New DataTable
        Dim hit As Integer

        tblShift = clsDataset.CreateTblMstShift
        hit = 1


        Dim dlgResult As Object = Open_Shift()

        If Not dlgResult Is Nothing Then
            Dim dataCollection As Collection = CType(dlgResult, Collection)
            dt = CType(dataCollection("tblShift"), DataTable)

            If tbl_MstShift.Rows.Count = 0 Then

            End If
            For i As Integer = 0 To dt.Rows.Count - 1
                MstShift_ID = clsUtil.IsDbNull(dt.Rows(i)("Shift_id"), "")
            Next

            tbtnSave.Enabled = True

        Else

        End If

        tbtnRowAdd.Enabled = True
        tbtnSave.Enabled = True
        tbtnDel.Enabled = True


    End Function
    ''' <summary>
    ''' Shows the shift selection dialog the same way as Open_EmployeeShift. The result is passed
    ''' back as is.
    ''' </summary>
    Friend Function Open_Shift() As Object
        Dim oForm As New dlgSelect_Shift
        Dim oResult As Object
        oForm.StartPosition = FormStartPosition.CenterScreen
        oForm.ShowInTaskbar = False
        oResult = oForm.OpenDialog(Me, Me, "")
        Return oResult
    End Function
    ''' <summary>
    ''' Removes the detail grid's current row. SelectedCells(0) throws when no cell is selected, and
    ''' the handler then exits without deleting anything.
    ''' </summary>
    Private Function uiMstEmployeeShift_RowDetilDelete() As Boolean

        Try
            If DgvMstEmployeeShiftDetil.SelectedCells(0) Is Nothing Then
            End If
        Catch ex As Exception
            Exit Function
        End Try

        If DgvMstEmployeeShiftDetil.CurrentRow Is Nothing Then
        Else

            ' Removing the grid's new-row placeholder throws, so it is excluded. For a grid bound
            ' to a DataTable, removing a row deletes its DataRow, which marks an existing row
            ' Deleted for a later save.
            If Not DgvMstEmployeeShiftDetil.CurrentRow.IsNewRow Then DgvMstEmployeeShiftDetil.Rows.Remove(DgvMstEmployeeShiftDetil.CurrentRow)

        End If

    End Function

    ''' <summary>
    ''' Moves to the first master row. Confirmation is asked only when ftabMain is on index 1 and
    ''' DATA_ISLOCKED is False. A False answer from ConfirmSaveBeforeMove cancels the move. On other
    ''' tabs, or when the data is locked, the move always proceeds.
    ''' </summary>
    Private Function uiMstEmployeeShift_First() As Boolean
        Dim msg As String = "Data has been changed. " & vbCrLf & _
                        "Save data changes before move to first record ?"
        Dim CurrentIndex As Integer = ftabMain.SelectedIndex

        If DgvMstEmployeeShift.Rows.Count <= 0 Then
            Exit Function
        Else
            Dim ID_Save As Boolean
            If CurrentIndex = 1 Then
                If DATA_ISLOCKED Then ID_Save = True Else ID_Save = uiMstEmployeeShift_ConfirmSaveBeforeMove(msg)
            Else
                ID_Save = True
            End If
            If ID_Save Then
                ' Column 1 is the cell made current. Setting CurrentCell moves the grid's current
                ' row, which RefreshPosition then reads.
                DgvMstEmployeeShift.CurrentCell = DgvMstEmployeeShift.Item(1, 0)
                Call uiMstEmployeeShift_RefreshPosition()
            End If
        End If

    End Function
    ''' <summary>
    ''' Moves one master row up, with the same confirmation rule as First. On row 0 the prompt can
    ''' still appear, but the position does not change. From row 3 it goes to row 2.
    ''' </summary>
    Private Function uiMstEmployeeShift_Prev() As Boolean
        Dim msg As String = "Data has been changed. " & vbCrLf & _
                        "Save data changes before move to previous record ?"
        Dim CurrentIndex As Integer = ftabMain.SelectedIndex

        If DgvMstEmployeeShift.Rows.Count <= 0 Then
            Exit Function
        Else
            Dim ID_Save As Boolean
            If CurrentIndex = 1 Then
                If DATA_ISLOCKED Then ID_Save = True Else ID_Save = uiMstEmployeeShift_ConfirmSaveBeforeMove(msg)
            Else
                ID_Save = True
            End If

            If ID_Save Then
                If DgvMstEmployeeShift.CurrentCell.RowIndex > 0 Then
                    DgvMstEmployeeShift.CurrentCell = DgvMstEmployeeShift.Item(1, DgvMstEmployeeShift.CurrentCell.RowIndex - 1)
                    Call uiMstEmployeeShift_RefreshPosition()
                End If
            End If
        End If

    End Function

    ''' <summary>
    ''' Moves one master row down, with the same confirmation rule. With 5 rows, row 4 is the last
    ''' index and stays put, while row 2 moves to row 3.
    ''' </summary>
    Private Function uiMstEmployeeShift_Next() As Boolean
        Dim msg As String = "Data has been changed. " & vbCrLf & _
                        "Save data changes before move to next record ?"
        Dim CurrentIndex As Integer = ftabMain.SelectedIndex

        If DgvMstEmployeeShift.Rows.Count <= 0 Then
            Exit Function
        Else
            Dim ID_Save As Boolean
            If CurrentIndex = 1 Then
                If DATA_ISLOCKED Then ID_Save = True Else ID_Save = uiMstEmployeeShift_ConfirmSaveBeforeMove(msg)
            Else
                ID_Save = True
            End If

            If ID_Save Then
                If DgvMstEmployeeShift.CurrentCell.RowIndex < DgvMstEmployeeShift.Rows.Count - 1 Then
                    DgvMstEmployeeShift.CurrentCell = DgvMstEmployeeShift.Item(1, DgvMstEmployeeShift.CurrentCell.RowIndex + 1)
                    Call uiMstEmployeeShift_RefreshPosition()
                End If
            End If
        End If

    End Function

    ''' <summary>
    ''' Jumps to the master row at Rows.Count - 1, after the same confirmation rule as the other
    ''' moves.
    ''' </summary>
    Private Function uiMstEmployeeShift_Last() As Boolean
        Dim msg As String = "Data has been changed. " & vbCrLf & _
                        "Save data changes before move to next record ?"
        Dim CurrentIndex As Integer = ftabMain.SelectedIndex

        If DgvMstEmployeeShift.Rows.Count <= 0 Then
            Exit Function
        Else
            Dim ID_Save As Boolean
            If CurrentIndex = 1 Then
                If DATA_ISLOCKED Then ID_Save = True Else ID_Save = uiMstEmployeeShift_ConfirmSaveBeforeMove(msg)
            Else
                ID_Save = True
            End If

            If ID_Save Then
                DgvMstEmployeeShift.CurrentCell = DgvMstEmployeeShift.Item(1, DgvMstEmployeeShift.Rows.Count - 1)
                Call uiMstEmployeeShift_RefreshPosition()

            End If
        End If

    End Function

    ''' <summary>
    ''' Reopens the grid's current row only while ftabMain is on index 1. On other tabs only the
    ''' grid position changes, and the detail tables keep the last record opened.
    ''' </summary>
    Private Function uiMstEmployeeShift_RefreshPosition() As Boolean

        Dim CurrentTabIndex As Integer = ftabMain.SelectedIndex

        If CurrentTabIndex = 1 Then
            Call uiMstEmployeeShift_OpenRow(DgvMstEmployeeShift.CurrentRow.Index)
        End If

    End Function
End Class
