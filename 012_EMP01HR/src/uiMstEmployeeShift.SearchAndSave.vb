Imports System.Data.OleDb

Partial Public Class uiMstEmployeeShift
    Inherits EMP01HR.uiBase

#Region "Members"

#End Region

    ''' <summary>
    ''' Filters and reloads an employee shift list, and saves a month-and-year shift master together
    ''' with its detail rows. Retrieval starts from List_Criteria, appends each checked filter in
    ''' parentheses joined by AND, and hands the finished text to DataFill to refill
    ''' tbl_MstEmployeeShift. Saving commits pending grid and binding edits, collects the changes of
    ''' tbl_MstEmployeeshift_Temp and tbl_MstEmployeeShiftDetil, and copies the master's year and
    ''' month onto new detail rows. It then sends both tables in one DataSet to wsDataset and
    ''' reloads by that month and year. A separate helper writes a master table through insert and
    ''' update stored procedures inside a caller's transaction, then merges the written rows back
    ''' into tbl_MstEmployeeshift_Temp.
    ''' </summary>
    Private Function uiMstEmployeeShift_Retrieve_() As Boolean
        ' fungsi retrieve data 
        Dim InCriteria As String = ""
        ' BufferCriteria only receives the finished InCriteria just before DataFill is called.
        Dim BufferCriteria As String = ""
        Dim CategoriesCriteria As String
        Dim SearchCriteria As String = ""
        ' txtBox is never placed on the form; it only carries combo values into clsUtil.RefParser,
        ' which takes a TextBox just as it does for txtSearch.
        Dim txtBox As TextBox

        ' The selected category text is compared with three distinct literals, so at most one
        ' category condition is added per search.
        CategoriesCriteria = cboCategories.SelectedItem
        txtBox = New TextBox
        ' Conditions build on List_Criteria: the first condition becomes the whole string when the
        ' start is empty, and later ones are appended after "AND". Example: with an empty start,
        ' ID and office checked give " (A) " and then " (A)  AND  (B) ".
        InCriteria = List_Criteria
        ' criteria checking
        If chkCategories.Checked = True Then
            If CategoriesCriteria = "ID" Then
                ' ID and NIK go through RefParser with the search box, while NAME uses
                ' RefParserLike; the column name passed decides which master_employee field is
                ' filtered.
                SearchCriteria = clsUtil.RefParser("master_employee.employee_id", txtSearch)
                If InCriteria = "" Then
                    InCriteria = " (" & SearchCriteria & ") "
                Else
                    InCriteria = InCriteria & " AND  (" & SearchCriteria & ") "
                End If
            End If

            If CategoriesCriteria = "NIK" Then
                SearchCriteria = clsUtil.RefParser("master_employee.employee_personalid", txtSearch)
                If InCriteria = "" Then
                    InCriteria = " (" & SearchCriteria & ") "
                Else
                    InCriteria = InCriteria & " AND  (" & SearchCriteria & ") "
                End If
            End If

            If CategoriesCriteria = "NAME" Then
                ' NAME is the only category that goes through RefParserLike instead of RefParser.
                SearchCriteria = clsUtil.RefParserLike("master_employee.employee_name", txtSearch)
                If InCriteria = "" Then
                    InCriteria = " (" & SearchCriteria & ") "
                Else
                    InCriteria = InCriteria & " AND  (" & SearchCriteria & ") "
                End If
            End If
        End If
        ' advance criteria processing

        'office
        If chkOffice.Checked = True Then
            ' Both branches end with the combo's selected value as the text, so "0" goes through
            ' like any other id; division, department and unit repeat this pattern.
            If cboOffice.SelectedValue = "0" Then
                txtBox.Text = "0"
            Else
                txtBox.Text = cboOffice.SelectedValue

            End If
            ' The reused txtBox now holds the office id; each later filter overwrites its Text
            ' before its own RefParser call, so one filter's value never reaches another's
            ' condition.
            SearchCriteria = clsUtil.RefParser("master_employee.office_id", txtBox)
            If InCriteria = "" Then
                InCriteria = " (" & SearchCriteria & ") "
            Else
                InCriteria = InCriteria & " AND  (" & SearchCriteria & ") "
            End If
        End If
        'division
        If chkDivision.Checked = True Then
            If cboDivision.SelectedValue = "0" Then
                txtBox.Text = "0"
            Else
                txtBox.Text = cboDivision.SelectedValue

            End If
            ' Same steps as office, filtering master_employee.division_id with the division
            ' combo's value.
            SearchCriteria = clsUtil.RefParser("master_employee.division_id", txtBox)
            If InCriteria = "" Then
                InCriteria = " (" & SearchCriteria & ") "
            Else
                InCriteria = InCriteria & " AND  (" & SearchCriteria & ") "
            End If
        End If
        'department
        If chkDepartment.Checked = True Then
            If cboDepartment.SelectedValue = "0" Then
                txtBox.Text = "0"
            Else
                txtBox.Text = cboDepartment.SelectedValue

            End If
            SearchCriteria = clsUtil.RefParser("master_employee.department_id", txtBox)
            If InCriteria = "" Then
                InCriteria = " (" & SearchCriteria & ") "
            Else
                InCriteria = InCriteria & " AND  (" & SearchCriteria & ") "
            End If
        End If
        'unit
        If chkUnit.Checked = True Then
            If cboUnit.SelectedValue = "0" Then
                txtBox.Text = "0"
            Else
                txtBox.Text = cboUnit.SelectedValue

            End If
            SearchCriteria = clsUtil.RefParser("master_employee.unit_id", txtBox)
            If InCriteria = "" Then
                InCriteria = " (" & SearchCriteria & ") "
            Else
                InCriteria = InCriteria & " AND  (" & SearchCriteria & ") "
            End If
        End If

        ' Advanced text is used only when it is non-blank after trimming; it goes into the
        ' criteria verbatim, padded with spaces and wrapped in parentheses like the other
        ' conditions.
        If chkAdvSearch.Checked = True Then
            If Not Trim(txtAdvSearch.Text) = "" Then
                SearchCriteria = " " & txtAdvSearch.Text & " "
                If InCriteria = "" Then
                    InCriteria = " (" & SearchCriteria & ") "
                Else
                    InCriteria = InCriteria & " AND  (" & SearchCriteria & ") "
                End If
            End If
        End If
        BufferCriteria = InCriteria
        ' The table is cleared before the fill, so a failed fill leaves the list empty instead of
        ' showing the old rows; the error is only shown in a message box, not rethrown.
        tbl_MstEmployeeShift.Clear()
        Try
            ' DataFill receives the target table, the query name, the joined criteria and
            ' _company.
            DataFill(tbl_MstEmployeeShift, "empMstEmployee_EmployeeShift", BufferCriteria, _company)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    Private Function uiMstEmployeeShift_Save() As Boolean
        ' fungsi save data 
        Dim MonthBuffer As New Object
        Dim YearBuffer As New Object
        ' counter is the loop index for the detail rows below.
        Dim counter As Integer = 0
        Dim dsSave As New DataSet

        Dim dtChangeMaster As DataTable
        Dim dtChangeDetail As DataTable
        Dim uiMstEmployeeShift_Save_ As FormSaveResult

        ' The wait cursor is set back to the arrow after FormAfterSave at the end.
        Me.Cursor = Cursors.WaitCursor

        RaiseEvent FormBeforeSave(MonthBuffer)

        ' Change Code
        BindingContext(tbl_MstEmployeeshift_Temp).EndCurrentEdit()


        ' EndCurrentEdit above pushes a pending control edit into the master row first; without it
        ' GetChanges would miss the field being edited. GetChanges gives Nothing when no row is
        ' added, modified or deleted.
        dtChangeMaster = tbl_MstEmployeeshift_Temp.GetChanges

        ' The grid's open cell edit is ended before the binding edit, so a value still sitting in
        ' a cell reaches the detail row before its changes are taken.
        DgvMstEmployeeShiftDetil.EndEdit()
        BindingContext(tbl_MstEmployeeShiftDetil).EndCurrentEdit()

        dtChangeDetail = tbl_MstEmployeeShiftDetil.GetChanges


        ' Saving proceeds when either table has changes; a detail-only change still reads the
        ' master row below for year and month.
        If Not dtChangeMaster Is Nothing Or Not dtChangeDetail Is Nothing Then
            Try
                Dim result As Boolean


                Dim MasterDataState As DataRowState

                ' Row 0 of the master temp table must exist; an empty table throws here and ends
                ' up in the catch as SaveError.
                MasterDataState = tbl_MstEmployeeshift_Temp.Rows(0).RowState

                ' Year and month come from the first master row and serve as the key for stamping
                ' new details, for the service call and for the reload.
                YearBuffer = tbl_MstEmployeeshift_Temp.Rows(0).Item("employeeshift_year")
                MonthBuffer = tbl_MstEmployeeshift_Temp.Rows(0).Item("employeeshift_month")

                If Not dtChangeMaster Is Nothing Then
                    ' GetChanges returns a table that belongs to no DataSet, so it can be added to
                    ' dsSave; renaming it lets the two tables be told apart by name inside dsSave.
                    dsSave.Tables.Add(dtChangeMaster)
                    dsSave.Tables(dsSave.Tables.Count - 1).TableName = "tbl_MstEmployeeshift_Temp"
                End If

                If Not dtChangeDetail Is Nothing Then
                    ' Only rows in Added state get the master's year and month, so new details
                    ' take the current master period while existing rows keep their own values.
                    For counter = 0 To tbl_MstEmployeeShiftDetil.Rows.Count - 1
                        If tbl_MstEmployeeShiftDetil.Rows(counter).RowState = DataRowState.Added Then
                            tbl_MstEmployeeShiftDetil.Rows(counter).Item("employeeshift_year") = YearBuffer
                            tbl_MstEmployeeShiftDetil.Rows(counter).Item("employeeshift_month") = MonthBuffer

                        End If
                    Next
                    ' The changes are taken again because the earlier copy was made before the
                    ' loop above and would lack the year and month just written.
                    dtChangeDetail = tbl_MstEmployeeShiftDetil.GetChanges
                    dsSave.Tables.Add(dtChangeDetail)
                    dsSave.Tables(dsSave.Tables.Count - 1).TableName = "tbl_MstEmployeeshiftDetil_Temp"
                End If


                ' The service gets the change set with year, month and UserName; a False result is
                ' turned into an exception so it follows the same error path as a thrown failure.
                result = wsDataset.uiMstEmployeeShift_Save(dsSave, YearBuffer, MonthBuffer, UserName)

                If Not result Then
                    Throw New Exception("Cannot Save Data")
                End If
                uiMstEmployeeShift_Save_ = FormSaveResult.SaveSuccess
                If uiMstEmployeeShift_Save_ = FormSaveResult.SaveSuccess Then MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' After a successful save, the master and the detail are both reopened with the
                ' same month and year, passing Nothing as the third argument.
                uiMstEmployeeShift_OpenRowMaster(MonthBuffer, YearBuffer, Nothing)
                uiMstEmployeeShift_OpenRowDetil(MonthBuffer, YearBuffer, Nothing)

            Catch ex As Exception
                ' Any exception from reading the master row through the reload calls is reported
                ' here as SaveError, with the exception text appended to the message.
                uiMstEmployeeShift_Save_ = FormSaveResult.SaveError
                MessageBox.Show("Data Cannot Be Saved" & vbCrLf & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Stop)

            Finally
            End Try
        Else
            ' With no changes in either table, no service call is made; only an information
            ' message is shown.
            uiMstEmployeeShift_Save_ = FormSaveResult.Nochanges
            If uiMstEmployeeShift_Save_ = FormSaveResult.Nochanges Then MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If
        ' FormAfterSave fires on all three outcomes, with the month (still a plain Object when no
        ' change existed) and the save result.
        RaiseEvent FormAfterSave(MonthBuffer, uiMstEmployeeShift_Save_)
        Me.Cursor = Cursors.Arrow
        ' True for SaveSuccess and Nochanges; False only for SaveError.
        Return uiMstEmployeeShift_Save_ <> FormSaveResult.SaveError

    End Function
#Region "Transaction Methods"
    ''' <summary>
    ''' Writes objTbl through a data adapter inside the caller's transaction. Returns True with
    ''' employee_id set to the first row's id, or False on any exception. dbTrans is neither
    ''' committed nor rolled back here, so the caller decides both.
    ''' </summary>
    Private Function uiMstEmployeeShift_SaveMaster(ByRef dbConn As OleDbConnection, ByRef dbTrans As OleDbTransaction, ByRef employee_id As Object, ByVal objTbl As DataTable, ByVal MasterDataState As DataRowState) As Boolean
        ' trx atas masterdata
        Dim oleDbInsertCommand As New OleDbCommand("empMstEmployee_Insert", dbConn)
        ' OleDb binds stored-procedure parameters by position, not by name, so the order of these
        ' Add calls must match the procedure's parameter order.
        oleDbInsertCommand.CommandType = CommandType.StoredProcedure

        ' The last argument is the source column; for each row it writes, the adapter fills the
        ' parameter from that column's current value.
        oleDbInsertCommand.Parameters.Add(New OleDbParameter("@employee_id", OleDbType.VarWChar, 100, "employee_id"))
        oleDbInsertCommand.Parameters.Add(New OleDbParameter("@employee_name", OleDbType.VarWChar, 50, "employee_name"))
        oleDbInsertCommand.Parameters.Add(New OleDbParameter("@employee_personalid", OleDbType.VarWChar, 50, "employee_personalid"))
        oleDbInsertCommand.Parameters.Add(New OleDbParameter("@employee_entrydate", OleDbType.DBTimeStamp, 8, "employee_entrydate"))
        oleDbInsertCommand.Parameters.Add(New OleDbParameter("@employee_outdate", OleDbType.DBTimeStamp, 8, "employee_outdate"))
        oleDbInsertCommand.Parameters.Add(New OleDbParameter("@employee_placeofbirthid", OleDbType.VarWChar, 100, "employee_placeofbirthid"))
        oleDbInsertCommand.Parameters.Add(New OleDbParameter("@employee_dateofbirth", OleDbType.DBTimeStamp, 8, "employee_dateofbirth"))
        oleDbInsertCommand.Parameters.Add(New OleDbParameter("@employee_gender", OleDbType.VarWChar, 15, "employee_gender"))
        oleDbInsertCommand.Parameters.Add(New OleDbParameter("@employee_religion", OleDbType.VarWChar, 25, "employee_religion"))
        oleDbInsertCommand.Parameters.Add(New OleDbParameter("@employee_maritalstatus", OleDbType.VarWChar, 25, "employee_maritalstatus"))
        oleDbInsertCommand.Parameters.Add(New OleDbParameter("@employee_bloodtype", OleDbType.VarWChar, 5, "employee_bloodtype"))
        oleDbInsertCommand.Parameters.Add(New OleDbParameter("@employee_citizenship", OleDbType.VarWChar, 50, "employee_citizenship"))
        ' This longer overload sets precision 18 and scale 2 for height and weight and reads the
        ' Current row version.
        oleDbInsertCommand.Parameters.Add(New OleDbParameter("@employee_height", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, "employee_height", DataRowVersion.Current, Nothing))
        oleDbInsertCommand.Parameters.Add(New OleDbParameter("@employee_weight", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, "employee_weight", DataRowVersion.Current, Nothing))
        oleDbInsertCommand.Parameters.Add(New OleDbParameter("@employee_jamsostek", OleDbType.VarWChar, 15, "employee_jamsostek"))
        oleDbInsertCommand.Parameters.Add(New OleDbParameter("@employee_address1", OleDbType.VarWChar, 400, "employee_address1"))
        oleDbInsertCommand.Parameters.Add(New OleDbParameter("@employee_address2", OleDbType.VarWChar, 400, "employee_address2"))
        oleDbInsertCommand.Parameters.Add(New OleDbParameter("@employee_notelp1", OleDbType.VarWChar, 40, "employee_notelp1"))
        oleDbInsertCommand.Parameters.Add(New OleDbParameter("@employee_notelp2", OleDbType.VarWChar, 40, "employee_notelp2"))
        oleDbInsertCommand.Parameters.Add(New OleDbParameter("@employee_npwp", OleDbType.VarWChar, 15, "employee_npwp"))
        oleDbInsertCommand.Parameters.Add(New OleDbParameter("@division_id", OleDbType.VarWChar, 100, "division_id"))
        oleDbInsertCommand.Parameters.Add(New OleDbParameter("@department_id", OleDbType.VarWChar, 100, "department_id"))
        oleDbInsertCommand.Parameters.Add(New OleDbParameter("@unit_id", OleDbType.VarWChar, 100, "unit_id"))
        oleDbInsertCommand.Parameters.Add(New OleDbParameter("@grade_id", OleDbType.VarWChar, 100, "grade_id"))
        oleDbInsertCommand.Parameters.Add(New OleDbParameter("@race_id", OleDbType.VarWChar, 100, "race_id"))
        oleDbInsertCommand.Parameters.Add(New OleDbParameter("@employee_photo", OleDbType.VarWChar, 50, "employee_photo"))
        oleDbInsertCommand.Parameters.Add(New OleDbParameter("@position_id", OleDbType.VarWChar, 100, "position_id"))
        ' The deleted flag is sent as an OleDb Boolean of size 1, taken from employee_deleted.
        oleDbInsertCommand.Parameters.Add(New OleDbParameter("@employee_deleted", OleDbType.Boolean, 1, "employee_deleted"))
        oleDbInsertCommand.Parameters.Add(New OleDbParameter("@employeetype_id", OleDbType.VarWChar, 100, "employeetype_id"))
        oleDbInsertCommand.Parameters.Add(New OleDbParameter("@employeetypedetail_id", OleDbType.VarWChar, 100, "employeetypedetail_id"))
        oleDbInsertCommand.Parameters.Add(New OleDbParameter("@ptkp_id", OleDbType.VarWChar, 100, "ptkp_id"))
        oleDbInsertCommand.Parameters.Add(New OleDbParameter("@office_id", OleDbType.VarWChar, 100, "office_id"))
        oleDbInsertCommand.Parameters.Add(New OleDbParameter("@company_id", OleDbType.VarWChar, 20, "company_id"))
        oleDbInsertCommand.Parameters.Add(New OleDbParameter("@employee_jamsostekflag", OleDbType.Integer, 4, "employee_jamsostekflag"))
        oleDbInsertCommand.Parameters.Add(New OleDbParameter("@employee_createdate", OleDbType.DBTimeStamp, 8, "employee_createdate"))
        oleDbInsertCommand.Parameters.Add(New OleDbParameter("@employee_modifyby", OleDbType.VarWChar, 40, "employee_modifyby"))
        oleDbInsertCommand.Parameters.Add(New OleDbParameter("@employee_modifydate", OleDbType.DBTimeStamp, 8, "employee_modifydate"))
        oleDbInsertCommand.Parameters.Add(New OleDbParameter("@employee_createby", OleDbType.VarWChar, 40, "employee_createby"))
        ' akhir dari insert command

        Dim oleDbUpdateCommand As New OleDbCommand("empMstEmployee_Update", dbConn)
        ' The update procedure takes the same 38 parameters in the same order as the insert, so a
        ' change to one list must be mirrored in the other.
        oleDbUpdateCommand.CommandType = CommandType.StoredProcedure

        oleDbUpdateCommand.Parameters.Add(New OleDbParameter("@employee_id", OleDbType.VarWChar, 100, "employee_id"))
        oleDbUpdateCommand.Parameters.Add(New OleDbParameter("@employee_name", OleDbType.VarWChar, 50, "employee_name"))
        oleDbUpdateCommand.Parameters.Add(New OleDbParameter("@employee_personalid", OleDbType.VarWChar, 50, "employee_personalid"))
        oleDbUpdateCommand.Parameters.Add(New OleDbParameter("@employee_entrydate", OleDbType.DBTimeStamp, 8, "employee_entrydate"))
        oleDbUpdateCommand.Parameters.Add(New OleDbParameter("@employee_outdate", OleDbType.DBTimeStamp, 8, "employee_outdate"))
        oleDbUpdateCommand.Parameters.Add(New OleDbParameter("@employee_placeofbirthid", OleDbType.VarWChar, 100, "employee_placeofbirthid"))
        oleDbUpdateCommand.Parameters.Add(New OleDbParameter("@employee_dateofbirth", OleDbType.DBTimeStamp, 8, "employee_dateofbirth"))
        oleDbUpdateCommand.Parameters.Add(New OleDbParameter("@employee_gender", OleDbType.VarWChar, 15, "employee_gender"))
        oleDbUpdateCommand.Parameters.Add(New OleDbParameter("@employee_religion", OleDbType.VarWChar, 25, "employee_religion"))
        oleDbUpdateCommand.Parameters.Add(New OleDbParameter("@employee_maritalstatus", OleDbType.VarWChar, 25, "employee_maritalstatus"))
        oleDbUpdateCommand.Parameters.Add(New OleDbParameter("@employee_bloodtype", OleDbType.VarWChar, 5, "employee_bloodtype"))
        oleDbUpdateCommand.Parameters.Add(New OleDbParameter("@employee_citizenship", OleDbType.VarWChar, 50, "employee_citizenship"))
        oleDbUpdateCommand.Parameters.Add(New OleDbParameter("@employee_height", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, "employee_height", DataRowVersion.Current, Nothing))
        oleDbUpdateCommand.Parameters.Add(New OleDbParameter("@employee_weight", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, "employee_weight", DataRowVersion.Current, Nothing))
        oleDbUpdateCommand.Parameters.Add(New OleDbParameter("@employee_jamsostek", OleDbType.VarWChar, 15, "employee_jamsostek"))
        oleDbUpdateCommand.Parameters.Add(New OleDbParameter("@employee_address1", OleDbType.VarWChar, 400, "employee_address1"))
        oleDbUpdateCommand.Parameters.Add(New OleDbParameter("@employee_address2", OleDbType.VarWChar, 400, "employee_address2"))
        oleDbUpdateCommand.Parameters.Add(New OleDbParameter("@employee_notelp1", OleDbType.VarWChar, 40, "employee_notelp1"))
        oleDbUpdateCommand.Parameters.Add(New OleDbParameter("@employee_notelp2", OleDbType.VarWChar, 40, "employee_notelp2"))
        oleDbUpdateCommand.Parameters.Add(New OleDbParameter("@employee_npwp", OleDbType.VarWChar, 15, "employee_npwp"))
        oleDbUpdateCommand.Parameters.Add(New OleDbParameter("@division_id", OleDbType.VarWChar, 100, "division_id"))
        oleDbUpdateCommand.Parameters.Add(New OleDbParameter("@department_id", OleDbType.VarWChar, 100, "department_id"))
        oleDbUpdateCommand.Parameters.Add(New OleDbParameter("@unit_id", OleDbType.VarWChar, 100, "unit_id"))
        oleDbUpdateCommand.Parameters.Add(New OleDbParameter("@grade_id", OleDbType.VarWChar, 100, "grade_id"))
        oleDbUpdateCommand.Parameters.Add(New OleDbParameter("@race_id", OleDbType.VarWChar, 100, "race_id"))
        oleDbUpdateCommand.Parameters.Add(New OleDbParameter("@employee_photo", OleDbType.VarWChar, 50, "employee_photo"))
        oleDbUpdateCommand.Parameters.Add(New OleDbParameter("@position_id", OleDbType.VarWChar, 100, "position_id"))
        oleDbUpdateCommand.Parameters.Add(New OleDbParameter("@employee_deleted", OleDbType.Boolean, 1, "employee_deleted"))
        oleDbUpdateCommand.Parameters.Add(New OleDbParameter("@employeetype_id", OleDbType.VarWChar, 100, "employeetype_id"))
        oleDbUpdateCommand.Parameters.Add(New OleDbParameter("@employeetypedetail_id", OleDbType.VarWChar, 100, "employeetypedetail_id"))
        oleDbUpdateCommand.Parameters.Add(New OleDbParameter("@ptkp_id", OleDbType.VarWChar, 100, "ptkp_id"))
        oleDbUpdateCommand.Parameters.Add(New OleDbParameter("@office_id", OleDbType.VarWChar, 100, "office_id"))
        oleDbUpdateCommand.Parameters.Add(New OleDbParameter("@company_id", OleDbType.VarWChar, 20, "company_id"))
        oleDbUpdateCommand.Parameters.Add(New OleDbParameter("@employee_jamsostekflag", OleDbType.Integer, 4, "employee_jamsostekflag"))
        oleDbUpdateCommand.Parameters.Add(New OleDbParameter("@employee_createdate", OleDbType.DBTimeStamp, 8, "employee_createdate"))
        oleDbUpdateCommand.Parameters.Add(New OleDbParameter("@employee_modifyby", OleDbType.VarWChar, 40, "employee_modifyby"))
        oleDbUpdateCommand.Parameters.Add(New OleDbParameter("@employee_modifydate", OleDbType.DBTimeStamp, 8, "employee_modifydate"))
        oleDbUpdateCommand.Parameters.Add(New OleDbParameter("@employee_createby", OleDbType.VarWChar, 40, "employee_createby"))


        ' OleDb requires a command on a connection with a pending transaction to carry that
        ' transaction; without these two lines the adapter's commands would fail when run.
        oleDbInsertCommand.Transaction = dbTrans
        oleDbUpdateCommand.Transaction = dbTrans
        ' Only insert and update commands are set: Added rows run the insert procedure and
        ' Modified rows the update; a Deleted row makes Update throw, which returns False below.
        Dim objTrxCommand As New OleDbDataAdapter
        objTrxCommand.UpdateCommand = oleDbUpdateCommand
        objTrxCommand.InsertCommand = oleDbInsertCommand

        Try
            ' With default adapter settings, Update accepts the changes of each row it writes, so
            ' the rows merged below arrive as Unchanged.
            objTrxCommand.Update(objTbl)
            ' The first row's employee_id goes back through the ByRef argument; an empty table
            ' throws here and the method returns False.
            employee_id = objTbl.Rows(0).Item("employee_id")
            ' Clearing before Merge replaces the temp table's rows with the written ones rather
            ' than matching them against existing rows by key.
            tbl_MstEmployeeshift_Temp.Clear()
            tbl_MstEmployeeshift_Temp.Merge(objTbl)

        Catch exOleDb As OleDbException
            Return False
        Catch ex As Exception
            Return False
        End Try

        Return True
    End Function

#End Region

End Class
