' Handles the employee list grid of this form. It deletes an employee through a stored procedure
' and then opens a neighbouring row. It opens a row by loading the employee's header on a worker
' thread and its detail rows through wsDataset, adds and removes detail rows, prints the selected
' rows, and steps first, previous and next through the list. Deleting and opening rely on the
' grid's rows matching tbl_MstEmployee's default view index for index, and opening replaces
' tbl_Insentif, which the detail grid is rebound to. A separate routine saves a changed detail
' table through a data adapter inside a transaction supplied by the caller.
Imports System
Imports System.Math
Imports System.Data
Imports System.Data.OleDb
Imports Microsoft.Win32
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices

Partial Public Class uiMstEmployeeinsentif
    Inherits RALNETRO.uiBase

    ''' <summary>
    ''' Applies every pending change in objTbl to the database through three stored procedures on
    ''' the caller's connection and transaction, and returns True once the adapter finishes. Any
    ''' failure is rethrown as a plain Exception whose message names the save routine and carries
    ''' the original text, leaving the transaction for the caller to commit or roll back.
    ''' </summary>
    Private Function uiMstAbsen_SaveDetil(ByRef dbConn As OleDbConnection, _
                         ByRef dbTrans As OleDbTransaction, _
                         ByRef employee_id As [Object], _
                         ByVal objTbl As DataTable, _
                         ByVal MasterDataState As DataRowState) As Boolean

        'Insert command
        Dim dbInsert As New OleDbCommand("empMstEmployeetraining_Insert", dbConn)
        dbInsert.CommandType = CommandType.StoredProcedure

        ' OLE DB passes stored procedure arguments by position, so the order of these Add calls
        ' must match the procedure's parameter list. The fourth argument names the objTbl column
        ' whose value the adapter copies into the parameter for each row.
        dbInsert.Parameters.Add(New OleDbParameter("@employeetraining_id", OleDbType.VarWChar, 100, "employeetraining_id"))
        ' @employee_id has no source column, so the adapter never overwrites it. The value set
        ' below therefore goes with every inserted row, tying all of them to the single
        ' employee_id passed in.
        dbInsert.Parameters.Add(New OleDbParameter("@employee_id", OleDbType.VarWChar, 100))
        dbInsert.Parameters.Add(New OleDbParameter("@employeetraining_name", OleDbType.VarWChar, 510, "employeetraining_name"))
        dbInsert.Parameters.Add(New OleDbParameter("@employeetraining_hour", OleDbType.Integer, 4, "employeetraining_hour"))
        dbInsert.Parameters.Add(New OleDbParameter("@employeetraining_vendor", OleDbType.VarWChar, 510, "employeetraining_vendor"))
        dbInsert.Parameters.Add(New OleDbParameter("@employeetraining_trainer", OleDbType.VarWChar, 510, "employeetraining_trainer"))
        dbInsert.Parameters.Add(New OleDbParameter("@employeetraining_materitraining", OleDbType.VarWChar, 510, "employeetraining_materitraining"))
        dbInsert.Parameters.Add(New OleDbParameter("@employeetraining_place", OleDbType.VarWChar, 510, "employeetraining_place"))
        dbInsert.Parameters.Add(New OleDbParameter("@employeetraining_location", OleDbType.VarWChar, 510, "employeetraining_location"))
        dbInsert.Parameters.Add(New OleDbParameter("@employeetraining_startdate", OleDbType.DBTimeStamp, 8, "employeetraining_startdate"))
        dbInsert.Parameters.Add(New OleDbParameter("@employeetraining_enddate", OleDbType.DBTimeStamp, 8, "employeetraining_enddate"))
        dbInsert.Parameters.Add(New OleDbParameter("@employeetraining_point", OleDbType.VarWChar, 15, "employeetraining_point"))
        dbInsert.Parameters.Add(New OleDbParameter("@employeetraining_description", OleDbType.VarWChar, 255, "employeetraining_description"))
        dbInsert.Parameters.Add(New OleDbParameter("@employeetraining_createdate", OleDbType.DBTimeStamp, 8, "employeetraining_createdate"))
        dbInsert.Parameters.Add(New OleDbParameter("@employeetraining_createby", OleDbType.VarWChar, 100, "employeetraining_createby"))
        dbInsert.Parameters.Add(New OleDbParameter("@employeetraining_modifydate", OleDbType.DBTimeStamp, 8, "employeetraining_modifydate"))
        dbInsert.Parameters.Add(New OleDbParameter("@employeetraining_modifyby", OleDbType.VarWChar, 100, "employeetraining_modifyby"))
        dbInsert.Parameters("@employee_id").Value = CStr(employee_id)

        'Update command
        Dim dbUpdate As New OleDbCommand("empMstEmployeetraining_Update", dbConn)
        dbUpdate.CommandType = CommandType.StoredProcedure

        ' The update parameters repeat the insert list entry for entry and in the same order, so a
        ' change to one list needs checking against the others and against its procedure.
        dbUpdate.Parameters.Add(New OleDbParameter("@employeetraining_id", OleDbType.VarWChar, 100, "employeetraining_id"))
        dbUpdate.Parameters.Add(New OleDbParameter("@employee_id", OleDbType.VarWChar, 100))
        dbUpdate.Parameters.Add(New OleDbParameter("@employeetraining_name", OleDbType.VarWChar, 510, "employeetraining_name"))
        dbUpdate.Parameters.Add(New OleDbParameter("@employeetraining_hour", OleDbType.Integer, 4, "employeetraining_hour"))
        dbUpdate.Parameters.Add(New OleDbParameter("@employeetraining_vendor", OleDbType.VarWChar, 510, "employeetraining_vendor"))
        dbUpdate.Parameters.Add(New OleDbParameter("@employeetraining_trainer", OleDbType.VarWChar, 510, "employeetraining_trainer"))
        dbUpdate.Parameters.Add(New OleDbParameter("@employeetraining_materitraining", OleDbType.VarWChar, 510, "employeetraining_materitraining"))
        dbUpdate.Parameters.Add(New OleDbParameter("@employeetraining_place", OleDbType.VarWChar, 510, "employeetraining_place"))
        dbUpdate.Parameters.Add(New OleDbParameter("@employeetraining_location", OleDbType.VarWChar, 510, "employeetraining_location"))
        dbUpdate.Parameters.Add(New OleDbParameter("@employeetraining_startdate", OleDbType.DBTimeStamp, 8, "employeetraining_startdate"))
        dbUpdate.Parameters.Add(New OleDbParameter("@employeetraining_enddate", OleDbType.DBTimeStamp, 8, "employeetraining_enddate"))
        dbUpdate.Parameters.Add(New OleDbParameter("@employeetraining_point", OleDbType.VarWChar, 15, "employeetraining_point"))
        dbUpdate.Parameters.Add(New OleDbParameter("@employeetraining_description", OleDbType.VarWChar, 255, "employeetraining_description"))
        dbUpdate.Parameters.Add(New OleDbParameter("@employeetraining_createdate", OleDbType.DBTimeStamp, 8, "employeetraining_createdate"))
        dbUpdate.Parameters.Add(New OleDbParameter("@employeetraining_createby", OleDbType.VarWChar, 100, "employeetraining_createby"))
        dbUpdate.Parameters.Add(New OleDbParameter("@employeetraining_modifydate", OleDbType.DBTimeStamp, 8, "employeetraining_modifydate"))
        dbUpdate.Parameters.Add(New OleDbParameter("@employeetraining_modifyby", OleDbType.VarWChar, 100, "employeetraining_modifyby"))
        dbUpdate.Parameters("@employee_id").Value = CStr(employee_id)

        'Delete command
        Dim dbDelete As New OleDbCommand("empMstEmployeetraining_Delete", dbConn)
        dbDelete.CommandType = CommandType.StoredProcedure

        ' The delete command receives every column, not only the key, so this list has to follow
        ' the delete procedure's full argument order just as the other two do.
        dbDelete.Parameters.Add(New OleDbParameter("@employeetraining_id", OleDbType.VarWChar, 100, "employeetraining_id"))
        dbDelete.Parameters.Add(New OleDbParameter("@employee_id", OleDbType.VarWChar, 100))
        dbDelete.Parameters.Add(New OleDbParameter("@employeetraining_name", OleDbType.VarWChar, 510, "employeetraining_name"))
        dbDelete.Parameters.Add(New OleDbParameter("@employeetraining_hour", OleDbType.Integer, 4, "employeetraining_hour"))
        dbDelete.Parameters.Add(New OleDbParameter("@employeetraining_vendor", OleDbType.VarWChar, 510, "employeetraining_vendor"))
        dbDelete.Parameters.Add(New OleDbParameter("@employeetraining_trainer", OleDbType.VarWChar, 510, "employeetraining_trainer"))
        dbDelete.Parameters.Add(New OleDbParameter("@employeetraining_materitraining", OleDbType.VarWChar, 510, "employeetraining_materitraining"))
        dbDelete.Parameters.Add(New OleDbParameter("@employeetraining_place", OleDbType.VarWChar, 510, "employeetraining_place"))
        dbDelete.Parameters.Add(New OleDbParameter("@employeetraining_location", OleDbType.VarWChar, 510, "employeetraining_location"))
        dbDelete.Parameters.Add(New OleDbParameter("@employeetraining_startdate", OleDbType.DBTimeStamp, 8, "employeetraining_startdate"))
        dbDelete.Parameters.Add(New OleDbParameter("@employeetraining_enddate", OleDbType.DBTimeStamp, 8, "employeetraining_enddate"))
        dbDelete.Parameters.Add(New OleDbParameter("@employeetraining_point", OleDbType.VarWChar, 15, "employeetraining_point"))
        dbDelete.Parameters.Add(New OleDbParameter("@employeetraining_description", OleDbType.VarWChar, 255, "employeetraining_description"))
        dbDelete.Parameters.Add(New OleDbParameter("@employeetraining_createdate", OleDbType.DBTimeStamp, 8, "employeetraining_createdate"))
        dbDelete.Parameters.Add(New OleDbParameter("@employeetraining_createby", OleDbType.VarWChar, 100, "employeetraining_createby"))
        dbDelete.Parameters.Add(New OleDbParameter("@employeetraining_modifydate", OleDbType.DBTimeStamp, 8, "employeetraining_modifydate"))
        dbDelete.Parameters.Add(New OleDbParameter("@employeetraining_modifyby", OleDbType.VarWChar, 100, "employeetraining_modifyby"))

        dbDelete.Parameters("@employee_id").Value = CStr(employee_id)

        ' Each command must carry the caller's transaction, because a command run on a connection
        ' with a pending transaction and no Transaction set fails when executed.
        dbInsert.Transaction = dbTrans
        dbUpdate.Transaction = dbTrans
        dbDelete.Transaction = dbTrans

        Dim dA As New OleDbDataAdapter
        dA.UpdateCommand = dbUpdate
        dA.InsertCommand = dbInsert
        dA.DeleteCommand = dbDelete
        Try
            ' Update walks objTbl and runs the insert command for Added rows, the update command
            ' for Modified rows and the delete command for Deleted rows, skipping Unchanged ones.
            ' Rows that succeed are accepted, so a second call with the same table does not send
            ' them again.
            dA.Update(objTbl)
        Catch dbError As OleDbException
            ' The OleDbException case comes first because it is the more specific type. Both cases
            ' hand the caller a plain Exception, so only the message text tells them apart.
            Throw New Exception("Error Saving Data at Me.uiMstEmployeeTraining_SaveDetil(tbl_MstEmployeetraining_Changes)" & vbCrLf & _
                                "OLE DB Error: " & dbError.Message)
        Catch ex As Exception
            Throw New Exception("Error Saving Data at Me.uiMstEmployeeTraining_SaveDetil(tbl_MstEmployeetraining_Changes)" & vbCrLf & _
            ex.Message)
        End Try

        Return True


    End Function

#Region "braPrintMain"

    ''' <summary>
    ''' Hands the rows selected in DgvMstEmployee to a PrnMain_insentif document and either previews
    ''' or prints it. With nothing selected, it sets WarningMessage and returns False without
    ''' building a document.
    ''' </summary>
    Private Function uiMstinsentif_Print(ByVal preview As Boolean) As Boolean

        Dim row As DataGridViewSelectedRowCollection = Nothing

        Dim prnDocDaily As New PrnMain_insentif
        Dim intCtr As Integer
        If DgvMstEmployee.SelectedRows.Count <= 0 Then
            WarningMessage = "Belum ada data yang dipilih"
            Return False
        End If

        ' Every pass stores the same whole SelectedRows collection, so after the loop row holds
        ' all the selected rows rather than one of them. With one row selected or fifty, Prepare
        ' receives the full set.
        For intCtr = 0 To DgvMstEmployee.SelectedRows.Count - 1
            row = DgvMstEmployee.SelectedRows
        Next

        prnDocDaily.Prepare(Me, row)

        If preview Then
            prnDocDaily.PreviewDocuments()
        Else
            prnDocDaily.PrintDocuments()
        End If

    End Function

#End Region
#Region "uiMstDgvObatMain"

    ''' <summary>
    ''' Asks for confirmation and deletes the employee on the current row of DgvMstEmployee.
    ''' FormBeforeDelete and FormAfterDelete are raised around the attempt, each with a newly
    ''' created object, whether or not a row exists or the user agrees.
    ''' </summary>
    Private Function uiMstinsentif_Delete() As Boolean

        Dim strResponse As String = ""
        Dim objRowCurrencyID As New Object


        Cursor = Cursors.WaitCursor

        RaiseEvent FormBeforeDelete(objRowCurrencyID)

        Cursor = Cursors.WaitCursor

        If DgvMstEmployee.CurrentRow IsNot Nothing Then
            ' The DialogResult is stored as text and later compared with MsgBoxResult.Yes. The
            ' test holds because both enumerations give Yes the same value and the conversion
            ' between text and number is done implicitly.
            strResponse = MessageBox.Show("Are you sure want to delete data ?", _
                      mUiName, _
                      MessageBoxButtons.YesNo, _
                      MessageBoxIcon.Question)
            If strResponse = MsgBoxResult.Yes Then
                uiMstinsentif_DeleteRow(DgvMstEmployee.CurrentRow.Index)
            End If
        End If

        ' This is raised even when nothing was deleted, so handlers cannot assume a row is gone.
        RaiseEvent FormAfterDelete(objRowCurrencyID)

        Cursor = Cursors.Arrow

    End Function

    ''' <summary>
    ''' Deletes the employee shown at rowIndex through empMstEmployee_Delete on its own connection.
    ''' It then removes the row from tbl_MstEmployee and opens a neighbouring row so the form shows
    ''' a remaining employee. An error from the procedure is shown in a message box before any row
    ''' is removed.
    ''' </summary>
    Private Function uiMstinsentif_DeleteRow(ByVal rowIndex As Integer) As Boolean

        Dim objConn As New OleDbConnection(DSN)
        Dim objCmdMaster As OleDbCommand
        ' The same index is used to read the grid and to take the row from tbl_MstEmployee's view,
        ' which the grid shows in its own order, so a sorted grid removes the deleted row.
        Dim strCriteria_CurrencyID As String = DgvMstEmployee.Rows(rowIndex).Cells.Item("employee_id").Value

        objCmdMaster = New OleDbCommand("empMstEmployee_Delete", objConn)
        objCmdMaster.CommandType = CommandType.StoredProcedure
        ' Only @employee_id carries a value. Every other parameter is sent as DBNull so that it
        ' fills its position in the call and the arguments after it stay lined up.
        objCmdMaster.Parameters.Add(New OleDbParameter("@employee_id", OleDbType.VarWChar, 100))
        objCmdMaster.Parameters("@employee_id").Value = strCriteria_CurrencyID
        objCmdMaster.Parameters.Add(New OleDbParameter("@employee_name", OleDbType.VarWChar, 50))
        objCmdMaster.Parameters("@employee_name").Value = System.DBNull.Value
        objCmdMaster.Parameters.Add(New OleDbParameter("@employee_personalid", OleDbType.VarWChar, 50))
        objCmdMaster.Parameters("@employee_personalid").Value = System.DBNull.Value
        objCmdMaster.Parameters.Add(New OleDbParameter("@employee_entrydate", OleDbType.DBTimeStamp, 8))
        objCmdMaster.Parameters("@employee_entrydate").Value = System.DBNull.Value
        objCmdMaster.Parameters.Add(New OleDbParameter("@employee_outdate", OleDbType.DBTimeStamp, 8))
        objCmdMaster.Parameters("@employee_outdate").Value = System.DBNull.Value
        objCmdMaster.Parameters.Add(New OleDbParameter("@employee_placeofbirthid", OleDbType.VarWChar, 100))
        objCmdMaster.Parameters("@employee_placeofbirthid").Value = System.DBNull.Value
        objCmdMaster.Parameters.Add(New OleDbParameter("@employee_dateofbirth", OleDbType.DBTimeStamp, 8))
        objCmdMaster.Parameters("@employee_dateofbirth").Value = System.DBNull.Value
        objCmdMaster.Parameters.Add(New OleDbParameter("@employee_gender", OleDbType.VarWChar, 15))
        objCmdMaster.Parameters("@employee_gender").Value = System.DBNull.Value
        objCmdMaster.Parameters.Add(New OleDbParameter("@employee_religion", OleDbType.VarWChar, 25))
        objCmdMaster.Parameters("@employee_religion").Value = System.DBNull.Value
        objCmdMaster.Parameters.Add(New OleDbParameter("@employee_maritalstatus", OleDbType.VarWChar, 25))
        objCmdMaster.Parameters("@employee_maritalstatus").Value = System.DBNull.Value
        objCmdMaster.Parameters.Add(New OleDbParameter("@employee_bloodtype", OleDbType.VarWChar, 5))
        objCmdMaster.Parameters("@employee_bloodtype").Value = System.DBNull.Value
        objCmdMaster.Parameters.Add(New OleDbParameter("@employee_citizenship", OleDbType.VarWChar, 50))
        objCmdMaster.Parameters("@employee_citizenship").Value = System.DBNull.Value
        objCmdMaster.Parameters.Add(New OleDbParameter("@employee_height", OleDbType.Decimal, 9))
        objCmdMaster.Parameters("@employee_height").Value = System.DBNull.Value
        objCmdMaster.Parameters.Add(New OleDbParameter("@employee_weight", OleDbType.Decimal, 9))
        objCmdMaster.Parameters("@employee_weight").Value = System.DBNull.Value
        objCmdMaster.Parameters.Add(New OleDbParameter("@employee_jamsostek", OleDbType.VarWChar, 15))
        objCmdMaster.Parameters("@employee_jamsostek").Value = System.DBNull.Value
        objCmdMaster.Parameters.Add(New OleDbParameter("@employee_address1", OleDbType.VarWChar, 400))
        objCmdMaster.Parameters("@employee_address1").Value = System.DBNull.Value
        objCmdMaster.Parameters.Add(New OleDbParameter("@employee_address2", OleDbType.VarWChar, 400))
        objCmdMaster.Parameters("@employee_address2").Value = System.DBNull.Value
        objCmdMaster.Parameters.Add(New OleDbParameter("@employee_notelp1", OleDbType.VarWChar, 40))
        objCmdMaster.Parameters("@employee_notelp1").Value = System.DBNull.Value
        objCmdMaster.Parameters.Add(New OleDbParameter("@employee_notelp2", OleDbType.VarWChar, 40))
        objCmdMaster.Parameters("@employee_notelp2").Value = System.DBNull.Value
        objCmdMaster.Parameters.Add(New OleDbParameter("@employee_npwp", OleDbType.VarWChar, 15))
        objCmdMaster.Parameters("@employee_npwp").Value = System.DBNull.Value
        objCmdMaster.Parameters.Add(New OleDbParameter("@division_id", OleDbType.VarWChar, 100))
        objCmdMaster.Parameters("@division_id").Value = System.DBNull.Value
        objCmdMaster.Parameters.Add(New OleDbParameter("@department_id", OleDbType.VarWChar, 100))
        objCmdMaster.Parameters("@department_id").Value = System.DBNull.Value
        objCmdMaster.Parameters.Add(New OleDbParameter("@unit_id", OleDbType.VarWChar, 100))
        objCmdMaster.Parameters("@unit_id").Value = System.DBNull.Value
        objCmdMaster.Parameters.Add(New OleDbParameter("@grade_id", OleDbType.VarWChar, 100))
        objCmdMaster.Parameters("@grade_id").Value = System.DBNull.Value
        objCmdMaster.Parameters.Add(New OleDbParameter("@race_id", OleDbType.VarWChar, 100))
        objCmdMaster.Parameters("@race_id").Value = System.DBNull.Value
        objCmdMaster.Parameters.Add(New OleDbParameter("@employee_photo", OleDbType.VarWChar, 50))
        objCmdMaster.Parameters("@employee_photo").Value = System.DBNull.Value
        objCmdMaster.Parameters.Add(New OleDbParameter("@position_id", OleDbType.VarWChar, 100))
        objCmdMaster.Parameters("@position_id").Value = System.DBNull.Value
        objCmdMaster.Parameters.Add(New OleDbParameter("@employee_deleted", OleDbType.Boolean, 1))
        objCmdMaster.Parameters("@employee_deleted").Value = System.DBNull.Value
        objCmdMaster.Parameters.Add(New OleDbParameter("@employeetype_id", OleDbType.VarWChar, 100))
        objCmdMaster.Parameters("@employeetype_id").Value = System.DBNull.Value
        objCmdMaster.Parameters.Add(New OleDbParameter("@employeetypedetail_id", OleDbType.VarWChar, 100))
        objCmdMaster.Parameters("@employeetypedetail_id").Value = System.DBNull.Value
        objCmdMaster.Parameters.Add(New OleDbParameter("@ptkp_id", OleDbType.VarWChar, 100))
        objCmdMaster.Parameters("@ptkp_id").Value = System.DBNull.Value
        objCmdMaster.Parameters.Add(New OleDbParameter("@office_id", OleDbType.VarWChar, 100))
        objCmdMaster.Parameters("@office_id").Value = System.DBNull.Value
        objCmdMaster.Parameters.Add(New OleDbParameter("@company_id", OleDbType.VarWChar, 20))
        objCmdMaster.Parameters("@company_id").Value = System.DBNull.Value
        objCmdMaster.Parameters.Add(New OleDbParameter("@employee_jamsostekflag", OleDbType.Integer, 4))
        objCmdMaster.Parameters("@employee_jamsostekflag").Value = System.DBNull.Value

        objCmdMaster.Parameters.Add(New OleDbParameter("@employee_createdate", OleDbType.DBTimeStamp, 8))
        objCmdMaster.Parameters("@employee_createdate").Value = System.DBNull.Value
        objCmdMaster.Parameters.Add(New OleDbParameter("@employee_modifyby", OleDbType.VarWChar, 40))
        objCmdMaster.Parameters("@employee_modifyby").Value = System.DBNull.Value
        objCmdMaster.Parameters.Add(New OleDbParameter("@employee_modifydate", OleDbType.DBTimeStamp, 8))
        objCmdMaster.Parameters("@employee_modifydate").Value = System.DBNull.Value
        objCmdMaster.Parameters.Add(New OleDbParameter("@employee_createby", OleDbType.VarWChar, 40))
        objCmdMaster.Parameters("@employee_createby").Value = System.DBNull.Value

        Try
            ' The connection is opened only here and is closed in Finally, so it is released
            ' whether the delete succeeds or fails.
            objConn.Open()
            objCmdMaster.ExecuteNonQuery()

            ' This picks the row to open next. For example, with three rows, deleting index 0
            ' opens index 1 before the removal, and deleting index 2 opens index 1. Deleting index
            ' 1 removes it first, so the former index 2 slides to 1 and OpenRow(1) opens it.
            If DgvMstEmployee.Rows.Count > 1 Then
                Dim row As Integer
                ' For the first row, the neighbour is opened before the removal while its index is
                ' still rowIndex + 1. Removing first would shift it to 0 and, with two rows, leave
                ' index 1 past the end of the grid.
                If rowIndex = 0 Then
                    row = rowIndex + 1
                    uiMstinsentif_OpenRow(row)
                    tbl_MstEmployee.Rows.Remove(tbl_MstEmployee.DefaultView(rowIndex).Row)
                ElseIf rowIndex = DgvMstEmployee.Rows.Count - 1 Then
                    row = rowIndex - 1
                    uiMstinsentif_OpenRow(row)
                    tbl_MstEmployee.Rows.Remove(tbl_MstEmployee.DefaultView(rowIndex).Row)
                Else
                    ' For a row in the middle, the removal comes first so that rowIndex then
                    ' points at the row that followed the deleted one.
                    tbl_MstEmployee.Rows.Remove(tbl_MstEmployee.DefaultView(rowIndex).Row)
                    uiMstinsentif_OpenRow(rowIndex)
                End If
            Else
                ' With only one row, nothing is left to open, so the header table is emptied
                ' directly. This stops the header boxes from showing the deleted employee.
                tbl_MstEmployee_Temp.Clear()
                tbl_MstEmployee.Rows.Remove(tbl_MstEmployee.DefaultView(rowIndex).Row)
            End If

        Catch oledbex As OleDbException
            MessageBox.Show(oledbex.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            objConn.Close()
        End Try

    End Function

    ''' <summary>
    ''' Opens the employee at rowIndex of DgvMstEmployee by loading its header and then its detail
    ''' rows. FormBeforeOpenRow and FormAfterOpenRow are raised with the employee id around the
    ''' load, and the function returns True once that id has been read.
    ''' </summary>
    Private Function uiMstinsentif_OpenRow(ByVal rowIndex As Integer) As Boolean

        Dim objConn As New OleDbConnection(DSN)
        Dim strCriteria_CompanyID As String = DgvMstEmployee.Rows(rowIndex).Cells.Item("employee_id").Value
        Cursor = Cursors.WaitCursor

        RaiseEvent FormBeforeOpenRow(strCriteria_CompanyID)

        Try
            ' The master load runs before the detail load, and both sit in one Try. If the header
            ' load throws, the detail grid keeps its previous rows, only a message box reports the
            ' error, and FormAfterOpenRow is still raised.
            uiMstinsentif_OpenRowMaster(strCriteria_CompanyID, objConn)
            uiMstinsentif_OpenRowDetil(strCriteria_CompanyID, objConn)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Master Employee Insentif: uiMstEmployeeTraining_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally

        End Try

        RaiseEvent FormAfterOpenRow(strCriteria_CompanyID)

        Cursor = Cursors.Arrow

        Return True

    End Function

    ''' <summary>
    ''' Loads the employee header through the open-row worker and waits for it, then shows it in
    ''' the header boxes bound to tbl_MstEmployee_Temp.
    ''' </summary>
    Private Function uiMstinsentif_OpenRowMaster(ByVal employee_id As String, ByVal objConn As OleDbConnection) As Boolean
        ' A new DataSet and a cleared finish flag are set up before the worker starts. The worker
        ' receives this DataSet, and the loop below waits until finish turns True.
        mdataset = New DataSet
        finish = False
        objThreadClass = New clsThread_OpenRowinsentif(employee_id, mdataset, ServiceUrl, Me, _CHANNEL, proxy, proxyip, proxyport, UserName, UserPassword)
        objNewThread = New System.Threading.Thread(AddressOf objThreadClass.StartThreadOpenRowMaster)
        objNewThread.Start()
        ' This waits on the UI thread. DoEvents keeps the form painting and responding while the
        ' worker runs, and the 10 ms sleep stops the loop from spinning. Because DoEvents also
        ' processes input, other form handlers can run during this wait.
        While Not finish
            Application.DoEvents()
            System.Threading.Thread.Sleep(10)
        End While
        ' Clearing first leaves the temp table with only the rows the worker returned. If the
        ' DataSet has no tbl_MstEmployee table, the lookup yields Nothing and the loop throws,
        ' which uiMstinsentif_OpenRow reports.
        tbl_MstEmployee_Temp.Clear()
        For Each row As DataRow In mdataset.Tables("tbl_MstEmployee").Rows
            tbl_MstEmployee_Temp.ImportRow(row)
        Next
        ' ImportRow keeps each row's state from the worker's DataSet. Accepting the changes marks
        ' them all Unchanged, so the loaded header is not treated as an edit.
        tbl_MstEmployee_Temp.AcceptChanges()
        ' Refresh makes the controls bound through this CurrencyManager re-read the newly imported
        ' rows.
        CType(BindingContext(tbl_MstEmployee_Temp), CurrencyManager).Refresh()
        tbl_MstEmployee_Temp_Size = clsUtil.GetDataTableSize(tbl_MstEmployee_Temp)
        Return True
    End Function

    ''' <summary>
    ''' Loads the detail rows for employee_id through wsDataset into a new DataSet and makes its
    ''' tbl_Insentif table the data source of DgvMstabsen. Any failure is rethrown with this
    ''' routine's name prefixed to the message.
    ''' </summary>
    Private Function uiMstinsentif_OpenRowDetil(ByVal employee_id As String, _
                     ByVal dbConn As OleDbConnection) As Boolean

        Dim objDs As New DataSet
        fLoadingIndicator.SetMessage("Loading Open Data Master")
        fLoadingIndicator.Refresh()

        ' The old table is emptied before the call. If the call then fails, the detail grid, still
        ' bound to that table, shows no rows rather than the previous employee's rows.
        tbl_Insentif.Clear()
        Try
            wsDataset.uiMstinsentif_OpenRowDetil(objDs, employee_id)
            ' tbl_Insentif now refers to the newly loaded table. That is why the grid is rebound
            ' here, and why uiMstinsentif_RowDetilAdd, which looks up tbl_Insentif on each call,
            ' adds to this table.
            tbl_Insentif = objDs.Tables("tbl_Insentif")
            DgvMstabsen.DataSource = tbl_Insentif
        Catch ex As Exception
            Throw New Exception("Master Employee Insentif: uiMstinsentif_OpenRowDetil()" & vbCrLf & _
                                ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Adds a new row through the binding manager of whichever table tbl_Insentif currently refers
    ''' to. It is the same manager DgvMstabsen uses when bound to that table, so the row appears in
    ''' the grid.
    ''' </summary>
    Private Function uiMstinsentif_RowDetilAdd() As Boolean

        BindingContext(tbl_Insentif).AddNew()
    End Function


    ''' <summary>
    ''' Removes the current row of DgvMstabsen. It does nothing when no cell is selected, when there
    ''' is no current row, or when the current row is the grid's placeholder for new entries.
    ''' </summary>
    Private Function uiMstinsentif_RowDetilDelete() As Boolean
        Dim currentCell As DataGridViewCell

        Try
            ' Indexing SelectedCells with nothing selected throws, and the catch turns that into a
            ' silent exit.
            currentCell = DgvMstabsen.SelectedCells(0)
        Catch ex As Exception
            Exit Function
        End Try


        If DgvMstabsen.CurrentRow Is Nothing Then Exit Function
        ' DataGridView raises an error if asked to remove its placeholder row, so that case is
        ' left alone.
        If DgvMstabsen.CurrentRow.IsNewRow Then Exit Function


        ' On a bound grid, the removal goes through to the table behind it. A row that came from
        ' the database is marked Deleted rather than dropped.
        DgvMstabsen.Rows.Remove(DgvMstabsen.CurrentRow)


    End Function

#Region "uiMstDgvMainNavigating"

    ''' <summary>
    ''' Moves to the first employee in DgvMstEmployee. On the second tab of ftabMain it first asks
    ''' whether to save changes, unless DATA_ISLOCKED is set. A False result from that check leaves
    ''' the position unchanged and returns False, as does an empty grid.
    ''' </summary>
    Private Function uiMstinsentif_First() As Boolean

        Dim strSaveConfirm As String = "Data has been changed. " & vbCrLf & "Save data changes before move to first record ?"
        Dim bolReturn As Boolean

        Dim intSelTab As Integer
        intSelTab = ftabMain.SelectedIndex

        If DgvMstEmployee.Rows.Count <= 0 Then Exit Function

        If intSelTab = 1 Then
            ' The If operator evaluates only the branch it picks, so the save prompt never appears
            ' while the data is locked.
            bolReturn = If(DATA_ISLOCKED, True, uiMstinsentif_ConfirmSaveBeforeMove(strSaveConfirm))
        Else
            bolReturn = True
        End If

        ' if data entry mode is 1, is will prompt user to comfirm to save any changes to database befor
        ' moving to next record
        If bolReturn = True Then
            ' Setting CurrentCell moves the grid's current row. Column 1 of the target row is
            ' used, so the grid needs at least two columns.
            DgvMstEmployee.CurrentCell = DgvMstEmployee.Item(1, 0)
        Else
            Return False
        End If

        ' This runs only after a move; the early exits above skip it.
        uiMstinsentif_RefreshPosition()

    End Function

    ''' <summary>
    ''' Moves one row up in DgvMstEmployee after the same save check that uiMstinsentif_First uses.
    ''' </summary>
    Private Function uiMstinsentif_Prev() As Boolean

        Dim strSaveConfirm As String = "Data has been changed. " & vbCrLf & "Save data changes before move to previous record ?"
        Dim bolReturn As Boolean

        Dim intSelTab As Integer
        intSelTab = ftabMain.SelectedIndex

        If DgvMstEmployee.Rows.Count <= 0 Then Exit Function

        If intSelTab = 1 Then
            bolReturn = If(DATA_ISLOCKED, True, uiMstinsentif_ConfirmSaveBeforeMove(strSaveConfirm))
        Else
            bolReturn = True
        End If

        ' if data entry mode is 1, is will prompt user to comfirm to save any changes to database befor
        ' moving to next record
        If bolReturn = True Then
            ' The first row has nothing before it, so the cell stays where it is and the position
            ' is not refreshed.
            If DgvMstEmployee.CurrentCell.RowIndex > 0 Then
                DgvMstEmployee.CurrentCell = DgvMstEmployee.Item(1, DgvMstEmployee.CurrentCell.RowIndex - 1)
                uiMstinsentif_RefreshPosition()
            End If
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Moves one row down in DgvMstEmployee after the same save check, stopping at the last row.
    ''' </summary>
    Private Function uiMstinsentif_Next() As Boolean

        Dim strSaveConfirm As String = "Data has been changed. " & vbCrLf & "Save data changes before move to next record ?"
        Dim bolReturn As Boolean

        Dim intSelTab As Integer
        intSelTab = ftabMain.SelectedIndex

        If DgvMstEmployee.Rows.Count <= 0 Then Exit Function

        If intSelTab = 1 Then
            bolReturn = If(DATA_ISLOCKED, True, uiMstinsentif_ConfirmSaveBeforeMove(strSaveConfirm))
        Else
            bolReturn = True
        End If

        ' if data entry mode is 1, is will prompt user to comfirm to save any changes to database befor
        ' moving to next record
        If bolReturn = True Then
            ' For example, with five rows, from index 3 the check 3 < 4 holds and the cell moves
            ' to index 4. From index 4 the check fails and nothing changes.
            If DgvMstEmployee.CurrentCell.RowIndex < DgvMstEmployee.Rows.Count - 1 Then
                DgvMstEmployee.CurrentCell = DgvMstEmployee.Item(1, DgvMstEmployee.CurrentCell.RowIndex + 1)
                uiMstinsentif_RefreshPosition()
            End If
        Else
            Return False
        End If

    End Function

#End Region

#End Region

End Class
