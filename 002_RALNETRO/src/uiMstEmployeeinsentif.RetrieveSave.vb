Imports System.Data.OleDb
Imports RALNETRO.clsUtil
Imports RALNETRO.wsHRMS

Partial Public Class uiMstEmployeeinsentif
    Inherits RALNETRO.uiBase
    '------- event Declaration--------

    Private Function uiMstinsentif_Retrieve_() As Boolean
        ' Builds one filter string from the search controls and refills tbl_MstEmployee with it.
        ' Each enabled filter is wrapped in parentheses and joined to what came before with AND,
        ' so every filter must hold at once.
        Dim strcat As String
        Dim strCriteria As String = ""
        Dim ctrTemp As TextBox
        Dim criteriakriteria As String = ""
        '---------------------------
        strcat = cboCategories.SelectedItem
        Dim oldCriteria As String = ""
        ' ctrTemp is never shown. It only carries a combo value in its Text, because RefParser
        ' takes a control rather than a string. The office, division, department and unit filters
        ' all reuse it, each overwriting its Text before parsing.
        ctrTemp = New TextBox
        '---------------------------

        oldCriteria = List_Criteria
        ' The category filter is used only when its box is checked. strcat must equal "ID", "NIK"
        ' or "NAME" exactly; any other value adds nothing. ID and NIK use RefParser on the search
        ' text, while NAME uses RefParserLike.
        If chkCategories.Checked Then
            If strcat = "ID" Then
                criteriakriteria = clsUtil.RefParser("master_employee.employee_id", txtSearch)
                If oldCriteria = "" Then
                    oldCriteria = " (" & criteriakriteria & ") "
                Else
                    oldCriteria = oldCriteria & " AND  (" & criteriakriteria & ") "
                End If
            End If
            If strcat = "NIK" Then
                criteriakriteria = clsUtil.RefParser("master_employee.employee_personalid", txtSearch)
                If oldCriteria = "" Then
                    oldCriteria = " (" & criteriakriteria & ") "
                Else
                    oldCriteria = oldCriteria & " AND  (" & criteriakriteria & ") "
                End If
            End If
            If strcat = "NAME" Then
                criteriakriteria = clsUtil.RefParserLike("master_employee.employee_name", txtSearch)
                If oldCriteria = "" Then
                    oldCriteria = " (" & criteriakriteria & ") "
                Else
                    oldCriteria = oldCriteria & " AND  (" & criteriakriteria & ") "
                End If
            End If
        End If
        If chkOffice.Checked Then
            ' The department value read here is the one that also drives the unit drop-down list.
            ' Division feeds the same pattern for its own column.
            If cboOffice.SelectedValue = "0" Then
                ctrTemp.Text = "0"
            Else
                ctrTemp.Text = cboOffice.SelectedValue
            End If
            criteriakriteria = clsUtil.RefParser("master_employee.office_id", ctrTemp)
            If oldCriteria = "" Then
                oldCriteria = " (" & criteriakriteria & ") "
            Else
                oldCriteria = oldCriteria & " AND  (" & criteriakriteria & ") "
            End If
        End If
        If chkDivision.Checked Then
            If cboDivision.SelectedValue = "0" Then
                ctrTemp.Text = "0"
            Else
                ctrTemp.Text = cboDivision.SelectedValue
            End If
            criteriakriteria = clsUtil.RefParser("master_employee.division_id", ctrTemp)
            If oldCriteria = "" Then
                oldCriteria = " (" & criteriakriteria & ") "
            Else
                oldCriteria = oldCriteria & " AND  (" & criteriakriteria & ") "
            End If
        End If
        If chkDepartment.Checked Then
            If cboDepartment.SelectedValue = "0" Then
                ctrTemp.Text = "0"
            Else
                ctrTemp.Text = cboDepartment.SelectedValue
            End If
            criteriakriteria = clsUtil.RefParser("master_employee.department_id", ctrTemp)
            If oldCriteria = "" Then
                oldCriteria = " (" & criteriakriteria & ") "
            Else
                oldCriteria = oldCriteria & " AND  (" & criteriakriteria & ") "
            End If
        End If
        If chkUnit.Checked Then
            If cboUnit.SelectedValue = "0" Then
                ctrTemp.Text = "0"
            Else
                ctrTemp.Text = cboUnit.SelectedValue
            End If
            criteriakriteria = clsUtil.RefParser("master_employee.unit_id", ctrTemp)
            If oldCriteria = "" Then
                oldCriteria = " (" & criteriakriteria & ") "
            Else
                oldCriteria = oldCriteria & " AND  (" & criteriakriteria & ") "
            End If
        End If
        ' The advanced search text goes into the criteria as typed, padded with spaces and
        ' parentheses. Text that is blank after Trim is skipped, so an empty builder result adds
        ' no filter.
        If chkAdvSearch.Checked Then
            If Trim(txtAdvSearch.Text) <> "" Then
                criteriakriteria = " " & txtAdvSearch.Text & " "
                If oldCriteria = "" Then
                    oldCriteria = " (" & criteriakriteria & ") "
                Else
                    oldCriteria = oldCriteria & " AND  (" & criteriakriteria & ") "
                End If
            End If
        End If

        strCriteria = oldCriteria

        ' The table is cleared before the fill, so rows from an earlier search never mix with the
        ' new ones. If DataFill throws, the message is shown and the table stays empty.
        tbl_MstEmployee.Clear()

        Try
            DataFill(tbl_MstEmployee, "empMstEmployee_Employeetraining", strCriteria, _company)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Saves the open employee's incentive detail rows. First it commits pending edits, then it
    ''' collects the changes from the header and detail tables and sends the detail changes to the
    ''' web service in one DataSet. The before and after save events wrap the whole sequence, and
    ''' the after event also fires on the no-change and error paths.
    ''' </summary>
    Private Function uiMstinsentif_Save() As Boolean
        Dim aFieldStr As Object
        aFieldStr = New Object()
        Dim iCounter As Integer = 0
        Dim ds As New DataSet()
        Me.Cursor = Cursors.WaitCursor

        Dim newCrewState As DataRowState
        Dim CurrState As FormSaveResult
        RaiseEvent FormBeforeSave(aFieldStr)

        ' EndCurrentEdit must run before GetChanges. Otherwise a value still being typed into a
        ' bound header box is not yet in the row and would be missed.
        Me.BindingContext(tbl_MstEmployee_Temp).EndCurrentEdit()
        Dim ObjTbl1 As DataTable = tbl_MstEmployee_Temp.GetChanges()

        ' The grid's EndEdit pushes the open cell's value into its binding. The EndCurrentEdit
        ' that follows then commits it to the tbl_Insentif row, so GetChanges sees it.
        DgvMstabsen.EndEdit()

        Me.BindingContext(tbl_Insentif).EndCurrentEdit()
        Dim ObjTblAbsen As DataTable = tbl_Insentif.GetChanges()

        ' The save goes ahead when either table has changes. If only the header changed, ds is
        ' sent with no tables at all, because only detail changes are added to it below.
        If Not ObjTbl1 Is Nothing Or Not ObjTblAbsen Is Nothing Then
            Dim retStr As Boolean
            Try
                ' This requires at least one header row. With tbl_MstEmployee_Temp empty, Rows(0)
                ' throws, and the Catch reports it as SaveError.
                newCrewState = tbl_MstEmployee_Temp.Rows(0).RowState
                aFieldStr = tbl_MstEmployee_Temp.Rows(0).Item("employee_id")

                If Not ObjTblAbsen Is Nothing Then
                    ' Newly added detail rows get the header's employee_id, so they are saved
                    ' under the employee currently shown. Modified and deleted rows keep the value
                    ' they had.
                    For iCounter = 0 To tbl_Insentif.Rows.Count - 1
                        If tbl_Insentif.Rows(iCounter).RowState = DataRowState.Added Then
                            tbl_Insentif.Rows(iCounter).Item("employee_id") = aFieldStr
                        End If
                    Next
                    ' The change set is taken again because the earlier snapshot was copied before
                    ' the employee_id values were stamped in.
                    ObjTblAbsen = tbl_Insentif.GetChanges()
                    ds.Tables.Add(ObjTblAbsen)
                    ' The copied change table is renamed tbl_Insentif_Temp before the DataSet is
                    ' sent.
                    ds.Tables(ds.Tables.Count - 1).TableName = "tbl_Insentif_Temp"
                End If

                retStr = wsDataset.uiMstinsentif_Save(ds, aFieldStr, UserName)

                ' A False return from the service is turned into an exception, so it takes the
                ' same SaveError path and message as a thrown error.
                If Not retStr Then Throw New Exception("Cannot Save Data")
                ' Only the detail table is accepted after a successful save. tbl_MstEmployee_Temp
                ' keeps its row states, since the header itself is not sent here.
                tbl_Insentif.AcceptChanges()

                CurrState = FormSaveResult.SaveSuccess
                MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                CurrState = FormSaveResult.SaveError
                MessageBox.Show("Data Cannot Be Saved" & vbCrLf & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally

            End Try
        Else
            ' On this path newCrewState keeps its default value of 0, which is not Added. The
            ' position refresh below therefore still runs.
            CurrState = FormSaveResult.Nochanges
            MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        ' The refresh is skipped only when the header row was newly added. Every other outcome,
        ' including errors and no changes, refreshes the position.
        If newCrewState <> DataRowState.Added Then uiMstinsentif_RefreshPosition()
        ' Listeners receive the employee_id read from the header, or the original placeholder
        ' object if the save never got that far, together with the result code.
        RaiseEvent FormAfterSave(aFieldStr, CurrState)
        Me.Cursor = Cursors.Arrow
    End Function

    ''' <summary>
    ''' Writes the header table through a data adapter inside the caller's connection and
    ''' transaction; commit and rollback stay with the caller. No delete command is set, so objTbl
    ''' must hold no rows marked Deleted. On success, employee_id receives row 0's value and the
    ''' header table is reloaded from objTbl.
    ''' </summary>
    Private Function uiMstEmployeeTraining_SaveMaster(ByRef dbConn As OleDbConnection, ByRef dbTrans As OleDbTransaction, ByRef employee_id As Object, ByVal objTbl As DataTable, ByVal MasterDataState As DataRowState) As Boolean
        Dim InsertCmd As New OleDbCommand("empMstEmployee_Insert", dbConn)
        InsertCmd.CommandType = CommandType.StoredProcedure
        ' OLE DB binds stored procedure parameters by position, not by name. The order and count
        ' here must match empMstEmployee_Insert exactly. Each source column name makes the adapter
        ' take that parameter's value from the row being saved.
        InsertCmd.Parameters.Add(New OleDbParameter("@employee_id", OleDbType.VarWChar, 100, "employee_id"))
        InsertCmd.Parameters.Add(New OleDbParameter("@employee_name", OleDbType.VarWChar, 50, "employee_name"))
        InsertCmd.Parameters.Add(New OleDbParameter("@employee_personalid", OleDbType.VarWChar, 50, "employee_personalid"))
        InsertCmd.Parameters.Add(New OleDbParameter("@employee_entrydate", OleDbType.DBTimeStamp, 8, "employee_entrydate"))
        InsertCmd.Parameters.Add(New OleDbParameter("@employee_outdate", OleDbType.DBTimeStamp, 8, "employee_outdate"))
        InsertCmd.Parameters.Add(New OleDbParameter("@employee_placeofbirthid", OleDbType.VarWChar, 100, "employee_placeofbirthid"))
        InsertCmd.Parameters.Add(New OleDbParameter("@employee_dateofbirth", OleDbType.DBTimeStamp, 8, "employee_dateofbirth"))
        InsertCmd.Parameters.Add(New OleDbParameter("@employee_gender", OleDbType.VarWChar, 15, "employee_gender"))
        InsertCmd.Parameters.Add(New OleDbParameter("@employee_religion", OleDbType.VarWChar, 25, "employee_religion"))
        InsertCmd.Parameters.Add(New OleDbParameter("@employee_maritalstatus", OleDbType.VarWChar, 25, "employee_maritalstatus"))
        InsertCmd.Parameters.Add(New OleDbParameter("@employee_bloodtype", OleDbType.VarWChar, 5, "employee_bloodtype"))
        InsertCmd.Parameters.Add(New OleDbParameter("@employee_citizenship", OleDbType.VarWChar, 50, "employee_citizenship"))
        ' The height and weight decimals are sent with precision 18 and scale 2, using the row's
        ' Current version.
        InsertCmd.Parameters.Add(New OleDbParameter("@employee_height", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, "employee_height", DataRowVersion.Current, Nothing))
        InsertCmd.Parameters.Add(New OleDbParameter("@employee_weight", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, "employee_weight", DataRowVersion.Current, Nothing))
        InsertCmd.Parameters.Add(New OleDbParameter("@employee_jamsostek", OleDbType.VarWChar, 15, "employee_jamsostek"))
        InsertCmd.Parameters.Add(New OleDbParameter("@employee_address1", OleDbType.VarWChar, 400, "employee_address1"))
        InsertCmd.Parameters.Add(New OleDbParameter("@employee_address2", OleDbType.VarWChar, 400, "employee_address2"))
        InsertCmd.Parameters.Add(New OleDbParameter("@employee_notelp1", OleDbType.VarWChar, 40, "employee_notelp1"))
        InsertCmd.Parameters.Add(New OleDbParameter("@employee_notelp2", OleDbType.VarWChar, 40, "employee_notelp2"))
        InsertCmd.Parameters.Add(New OleDbParameter("@employee_npwp", OleDbType.VarWChar, 15, "employee_npwp"))
        InsertCmd.Parameters.Add(New OleDbParameter("@division_id", OleDbType.VarWChar, 100, "division_id"))
        InsertCmd.Parameters.Add(New OleDbParameter("@department_id", OleDbType.VarWChar, 100, "department_id"))
        InsertCmd.Parameters.Add(New OleDbParameter("@unit_id", OleDbType.VarWChar, 100, "unit_id"))
        InsertCmd.Parameters.Add(New OleDbParameter("@grade_id", OleDbType.VarWChar, 100, "grade_id"))
        InsertCmd.Parameters.Add(New OleDbParameter("@race_id", OleDbType.VarWChar, 100, "race_id"))
        InsertCmd.Parameters.Add(New OleDbParameter("@employee_photo", OleDbType.VarWChar, 50, "employee_photo"))
        InsertCmd.Parameters.Add(New OleDbParameter("@position_id", OleDbType.VarWChar, 100, "position_id"))
        InsertCmd.Parameters.Add(New OleDbParameter("@employee_deleted", OleDbType.Boolean, 1, "employee_deleted"))
        InsertCmd.Parameters.Add(New OleDbParameter("@employeetype_id", OleDbType.VarWChar, 100, "employeetype_id"))
        InsertCmd.Parameters.Add(New OleDbParameter("@employeetypedetail_id", OleDbType.VarWChar, 100, "employeetypedetail_id"))
        InsertCmd.Parameters.Add(New OleDbParameter("@ptkp_id", OleDbType.VarWChar, 100, "ptkp_id"))
        InsertCmd.Parameters.Add(New OleDbParameter("@office_id", OleDbType.VarWChar, 100, "office_id"))
        InsertCmd.Parameters.Add(New OleDbParameter("@company_id", OleDbType.VarWChar, 20, "company_id"))
        InsertCmd.Parameters.Add(New OleDbParameter("@employee_jamsostekflag", OleDbType.Integer, 4, "employee_jamsostekflag"))
        InsertCmd.Parameters.Add(New OleDbParameter("@employee_createdate", OleDbType.DBTimeStamp, 8, "employee_createdate"))
        InsertCmd.Parameters.Add(New OleDbParameter("@employee_modifyby", OleDbType.VarWChar, 40, "employee_modifyby"))
        InsertCmd.Parameters.Add(New OleDbParameter("@employee_modifydate", OleDbType.DBTimeStamp, 8, "employee_modifydate"))
        InsertCmd.Parameters.Add(New OleDbParameter("@employee_createby", OleDbType.VarWChar, 40, "employee_createby"))

        ' The update command repeats the insert list parameter for parameter. A column added to
        ' one list must be added at the same position in the other and in both stored procedures.
        Dim UpdateCmd As New OleDbCommand("empMstEmployee_Update", dbConn)
        UpdateCmd.CommandType = CommandType.StoredProcedure
        UpdateCmd.Parameters.Add(New OleDbParameter("@employee_id", OleDbType.VarWChar, 100, "employee_id"))
        UpdateCmd.Parameters.Add(New OleDbParameter("@employee_name", OleDbType.VarWChar, 50, "employee_name"))
        UpdateCmd.Parameters.Add(New OleDbParameter("@employee_personalid", OleDbType.VarWChar, 50, "employee_personalid"))
        UpdateCmd.Parameters.Add(New OleDbParameter("@employee_entrydate", OleDbType.DBTimeStamp, 8, "employee_entrydate"))
        UpdateCmd.Parameters.Add(New OleDbParameter("@employee_outdate", OleDbType.DBTimeStamp, 8, "employee_outdate"))
        UpdateCmd.Parameters.Add(New OleDbParameter("@employee_placeofbirthid", OleDbType.VarWChar, 100, "employee_placeofbirthid"))
        UpdateCmd.Parameters.Add(New OleDbParameter("@employee_dateofbirth", OleDbType.DBTimeStamp, 8, "employee_dateofbirth"))
        UpdateCmd.Parameters.Add(New OleDbParameter("@employee_gender", OleDbType.VarWChar, 15, "employee_gender"))
        UpdateCmd.Parameters.Add(New OleDbParameter("@employee_religion", OleDbType.VarWChar, 25, "employee_religion"))
        UpdateCmd.Parameters.Add(New OleDbParameter("@employee_maritalstatus", OleDbType.VarWChar, 25, "employee_maritalstatus"))
        UpdateCmd.Parameters.Add(New OleDbParameter("@employee_bloodtype", OleDbType.VarWChar, 5, "employee_bloodtype"))
        UpdateCmd.Parameters.Add(New OleDbParameter("@employee_citizenship", OleDbType.VarWChar, 50, "employee_citizenship"))
        UpdateCmd.Parameters.Add(New OleDbParameter("@employee_height", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, "employee_height", DataRowVersion.Current, Nothing))
        UpdateCmd.Parameters.Add(New OleDbParameter("@employee_weight", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, "employee_weight", DataRowVersion.Current, Nothing))
        UpdateCmd.Parameters.Add(New OleDbParameter("@employee_jamsostek", OleDbType.VarWChar, 15, "employee_jamsostek"))
        UpdateCmd.Parameters.Add(New OleDbParameter("@employee_address1", OleDbType.VarWChar, 400, "employee_address1"))
        UpdateCmd.Parameters.Add(New OleDbParameter("@employee_address2", OleDbType.VarWChar, 400, "employee_address2"))
        UpdateCmd.Parameters.Add(New OleDbParameter("@employee_notelp1", OleDbType.VarWChar, 40, "employee_notelp1"))
        UpdateCmd.Parameters.Add(New OleDbParameter("@employee_notelp2", OleDbType.VarWChar, 40, "employee_notelp2"))
        UpdateCmd.Parameters.Add(New OleDbParameter("@employee_npwp", OleDbType.VarWChar, 15, "employee_npwp"))
        UpdateCmd.Parameters.Add(New OleDbParameter("@division_id", OleDbType.VarWChar, 100, "division_id"))
        UpdateCmd.Parameters.Add(New OleDbParameter("@department_id", OleDbType.VarWChar, 100, "department_id"))
        UpdateCmd.Parameters.Add(New OleDbParameter("@unit_id", OleDbType.VarWChar, 100, "unit_id"))
        UpdateCmd.Parameters.Add(New OleDbParameter("@grade_id", OleDbType.VarWChar, 100, "grade_id"))
        UpdateCmd.Parameters.Add(New OleDbParameter("@race_id", OleDbType.VarWChar, 100, "race_id"))
        UpdateCmd.Parameters.Add(New OleDbParameter("@employee_photo", OleDbType.VarWChar, 50, "employee_photo"))
        UpdateCmd.Parameters.Add(New OleDbParameter("@position_id", OleDbType.VarWChar, 100, "position_id"))
        UpdateCmd.Parameters.Add(New OleDbParameter("@employee_deleted", OleDbType.Boolean, 1, "employee_deleted"))
        UpdateCmd.Parameters.Add(New OleDbParameter("@employeetype_id", OleDbType.VarWChar, 100, "employeetype_id"))
        UpdateCmd.Parameters.Add(New OleDbParameter("@employeetypedetail_id", OleDbType.VarWChar, 100, "employeetypedetail_id"))
        UpdateCmd.Parameters.Add(New OleDbParameter("@ptkp_id", OleDbType.VarWChar, 100, "ptkp_id"))
        UpdateCmd.Parameters.Add(New OleDbParameter("@office_id", OleDbType.VarWChar, 100, "office_id"))
        UpdateCmd.Parameters.Add(New OleDbParameter("@company_id", OleDbType.VarWChar, 20, "company_id"))
        UpdateCmd.Parameters.Add(New OleDbParameter("@employee_jamsostekflag", OleDbType.Integer, 4, "employee_jamsostekflag"))
        UpdateCmd.Parameters.Add(New OleDbParameter("@employee_createdate", OleDbType.DBTimeStamp, 8, "employee_createdate"))
        UpdateCmd.Parameters.Add(New OleDbParameter("@employee_modifyby", OleDbType.VarWChar, 40, "employee_modifyby"))
        UpdateCmd.Parameters.Add(New OleDbParameter("@employee_modifydate", OleDbType.DBTimeStamp, 8, "employee_modifydate"))
        UpdateCmd.Parameters.Add(New OleDbParameter("@employee_createby", OleDbType.VarWChar, 40, "employee_createby"))

        ' Both commands must be enlisted in dbTrans. A command run on a connection that has an
        ' open transaction throws if it is not enlisted.
        InsertCmd.Transaction = dbTrans
        UpdateCmd.Transaction = dbTrans

        Dim MstCmd As New OleDbDataAdapter
        MstCmd.UpdateCommand = UpdateCmd
        MstCmd.InsertCommand = InsertCmd
        Try
            ' The adapter picks a command for each row by RowState: Added rows insert, Modified
            ' rows update, and Unchanged rows are skipped. Successful rows are accepted as it
            ' goes.
            MstCmd.Update(objTbl)
            ' Row 0 is read after Update, so a new row reports the id it was saved with. An empty
            ' objTbl would throw here, and that error is wrapped like the others.
            employee_id = objTbl.Rows(0).Item("employee_id")
            tbl_MstEmployee_Temp.Clear()
            ' The temp table is cleared and then merged with the saved rows, so the bound header
            ' boxes show exactly what was written.
            tbl_MstEmployee_Temp.Merge(objTbl)
        Catch ex As OleDbException
            ' The wrapping exception keeps the original as its inner exception, so a caller can
            ' still reach the OleDbException details.
            Throw New Exception("Error Saving Data at Me.uiMstEmployeeTraining_SaveMaster(tbl_MstEmployee_Changes)" & vbCrLf & "OLE DB Error: " & ex.Message, ex)
        Catch ex As Exception
            Throw New Exception("Error Saving Data at Me.uiMstEmployeeTraining_SaveMaster(tbl_MstEmployee_Changes)" & vbCrLf & ex.Message, ex)
        End Try
        ' True is reached only when Update and the reload finished without throwing. Every failure
        ' leaves this method as an exception instead.
        Return True
    End Function

End Class
