' Deletes a recruitment master record, loads the selected record's master data and its five detail
' grids, adds or removes detail rows on the active detail tab, and moves the selection to the
' first, previous, next or last row of the master grid. Navigation works in three steps: it sets
' DgvMstRecruitment.CurrentCell, then calls RefreshPosition, and only while ftabMain is on tab
' index 1 does that call OpenRow. OpenRow raises FormBeforeOpenRow, loads the master data and then
' each detail table through wsDataset, and raises FormAfterOpenRow. The methods share the tbl_*
' tables, their grids and fLoadingIndicator. Grid row indexes are used directly as positions in
' tbl_MstRecruitment.DefaultView, so the two must stay in the same order.
Partial Public Class uiMstRecruitment
    Inherits uiBase

    ''' <summary>
    ''' Each detail loader calls SetMessage and Refresh on this before its Try block, so it has to
    ''' be assigned before OpenRow runs; otherwise the NullReferenceException reaches OpenRow's
    ''' handler unwrapped.
    ''' </summary>
    Public WithEvents fLoadingIndicator As frmLoading

#Region "BASE FORM: DELETE ROW METHODS"

    ''' <summary>
    ''' Deletes the master record shown in grid row rowIndex through a stored procedure, then opens
    ''' a neighbouring record and removes the deleted row from tbl_MstRecruitment. Errors are shown
    ''' in a message box and are not rethrown.
    ''' </summary>
    Private Function uiMstRecruitment_DeleteRowDetil(ByVal rowIndex As Integer) As Boolean
        Dim cmdDeleteRow As OleDb.OleDbCommand
        Dim dbConn As New OleDb.OleDbConnection(Me.DSN)

        Dim i As Integer
        ' The key comes from the grid row, but the same rowIndex later indexes
        ' tbl_MstRecruitment.DefaultView. A sorted or filtered grid that no longer matches the
        ' view order would remove a different row from the one deleted in the database.
        Dim Recruitment_id As String = DgvMstRecruitment.Rows(rowIndex).Cells("Recruitment_id").Value
        ' OLE DB binds stored procedure parameters by position, not by name, so the order of the
        ' Add calls below must match the parameter order of empMstRecruitment_Delete exactly.
        ' Adding, removing or reordering one shifts every value after it.
        cmdDeleteRow = New OleDb.OleDbCommand("empMstRecruitment_Delete", dbConn)
        cmdDeleteRow.CommandType = CommandType.StoredProcedure

        ' Only the key carries a value. Every other column parameter is declared with its type and
        ' size and passed as DBNull, so the procedure receives its full parameter list.
        cmdDeleteRow.Parameters.Add(New OleDb.OleDbParameter("@Recruitment_id", OleDb.OleDbType.VarWChar, 100))
        cmdDeleteRow.Parameters("@Recruitment_id").Value = Recruitment_id
        cmdDeleteRow.Parameters.Add(New OleDb.OleDbParameter("@Recruitment_name", OleDb.OleDbType.VarWChar, 50))
        cmdDeleteRow.Parameters("@Recruitment_name").Value = DBNull.Value
        cmdDeleteRow.Parameters.Add(New OleDb.OleDbParameter("@Recruitment_personalid", OleDb.OleDbType.VarWChar, 50))
        cmdDeleteRow.Parameters("@Recruitment_personalid").Value = DBNull.Value
        cmdDeleteRow.Parameters.Add(New OleDb.OleDbParameter("@Recruitment_entrydate", OleDb.OleDbType.DBTimeStamp, 8))
        cmdDeleteRow.Parameters("@Recruitment_entrydate").Value = DBNull.Value
        cmdDeleteRow.Parameters.Add(New OleDb.OleDbParameter("@Recruitment_outdate", OleDb.OleDbType.DBTimeStamp, 8))
        cmdDeleteRow.Parameters("@Recruitment_outdate").Value = DBNull.Value
        cmdDeleteRow.Parameters.Add(New OleDb.OleDbParameter("@Recruitment_placeofbirthid", OleDb.OleDbType.VarWChar, 100))
        cmdDeleteRow.Parameters("@Recruitment_placeofbirthid").Value = DBNull.Value
        cmdDeleteRow.Parameters.Add(New OleDb.OleDbParameter("@Recruitment_dateofbirth", OleDb.OleDbType.DBTimeStamp, 8))
        cmdDeleteRow.Parameters("@Recruitment_dateofbirth").Value = DBNull.Value
        cmdDeleteRow.Parameters.Add(New OleDb.OleDbParameter("@Recruitment_gender", OleDb.OleDbType.VarWChar, 15))
        cmdDeleteRow.Parameters("@Recruitment_gender").Value = DBNull.Value
        cmdDeleteRow.Parameters.Add(New OleDb.OleDbParameter("@Recruitment_religion", OleDb.OleDbType.VarWChar, 25))
        cmdDeleteRow.Parameters("@Recruitment_religion").Value = DBNull.Value
        cmdDeleteRow.Parameters.Add(New OleDb.OleDbParameter("@Recruitment_maritalstatus", OleDb.OleDbType.VarWChar, 25))
        cmdDeleteRow.Parameters("@Recruitment_maritalstatus").Value = DBNull.Value
        cmdDeleteRow.Parameters.Add(New OleDb.OleDbParameter("@Recruitment_bloodtype", OleDb.OleDbType.VarWChar, 5))
        cmdDeleteRow.Parameters("@Recruitment_bloodtype").Value = DBNull.Value
        cmdDeleteRow.Parameters.Add(New OleDb.OleDbParameter("@Recruitment_citizenship", OleDb.OleDbType.VarWChar, 50))
        cmdDeleteRow.Parameters("@Recruitment_citizenship").Value = DBNull.Value
        cmdDeleteRow.Parameters.Add(New OleDb.OleDbParameter("@Recruitment_height", OleDb.OleDbType.Decimal, 9))
        cmdDeleteRow.Parameters("@Recruitment_height").Value = DBNull.Value
        cmdDeleteRow.Parameters.Add(New OleDb.OleDbParameter("@Recruitment_weight", OleDb.OleDbType.Decimal, 9))
        cmdDeleteRow.Parameters("@Recruitment_weight").Value = DBNull.Value
        cmdDeleteRow.Parameters.Add(New OleDb.OleDbParameter("@Recruitment_jamsostek", OleDb.OleDbType.VarWChar, 15))
        cmdDeleteRow.Parameters("@Recruitment_jamsostek").Value = DBNull.Value
        cmdDeleteRow.Parameters.Add(New OleDb.OleDbParameter("@Recruitment_idno", OleDb.OleDbType.VarWChar, 30))
        cmdDeleteRow.Parameters("@Recruitment_idno").Value = DBNull.Value
        cmdDeleteRow.Parameters.Add(New OleDb.OleDbParameter("@Recruitment_address1", OleDb.OleDbType.VarWChar, 400))
        cmdDeleteRow.Parameters("@Recruitment_address1").Value = DBNull.Value
        cmdDeleteRow.Parameters.Add(New OleDb.OleDbParameter("@Recruitment_address2", OleDb.OleDbType.VarWChar, 400))
        cmdDeleteRow.Parameters("@Recruitment_address2").Value = DBNull.Value
        cmdDeleteRow.Parameters.Add(New OleDb.OleDbParameter("@Recruitment_notelp1", OleDb.OleDbType.VarWChar, 40))
        cmdDeleteRow.Parameters("@Recruitment_notelp1").Value = DBNull.Value
        cmdDeleteRow.Parameters.Add(New OleDb.OleDbParameter("@Recruitment_notelp2", OleDb.OleDbType.VarWChar, 40))
        cmdDeleteRow.Parameters("@Recruitment_notelp2").Value = DBNull.Value
        cmdDeleteRow.Parameters.Add(New OleDb.OleDbParameter("@Recruitment_npwp", OleDb.OleDbType.VarWChar, 15))
        cmdDeleteRow.Parameters("@Recruitment_npwp").Value = DBNull.Value
        cmdDeleteRow.Parameters.Add(New OleDb.OleDbParameter("@division_id", OleDb.OleDbType.VarWChar, 100))
        cmdDeleteRow.Parameters("@division_id").Value = DBNull.Value
        cmdDeleteRow.Parameters.Add(New OleDb.OleDbParameter("@department_id", OleDb.OleDbType.VarWChar, 100))
        cmdDeleteRow.Parameters("@department_id").Value = DBNull.Value
        cmdDeleteRow.Parameters.Add(New OleDb.OleDbParameter("@unit_id", OleDb.OleDbType.VarWChar, 100))
        cmdDeleteRow.Parameters("@unit_id").Value = DBNull.Value
        cmdDeleteRow.Parameters.Add(New OleDb.OleDbParameter("@grade_id", OleDb.OleDbType.VarWChar, 100))
        cmdDeleteRow.Parameters("@grade_id").Value = DBNull.Value
        cmdDeleteRow.Parameters.Add(New OleDb.OleDbParameter("@race_id", OleDb.OleDbType.VarWChar, 100))
        cmdDeleteRow.Parameters("@race_id").Value = DBNull.Value
        cmdDeleteRow.Parameters.Add(New OleDb.OleDbParameter("@Recruitment_photo", OleDb.OleDbType.VarWChar, 50))
        cmdDeleteRow.Parameters("@Recruitment_photo").Value = DBNull.Value
        cmdDeleteRow.Parameters.Add(New OleDb.OleDbParameter("@position_id", OleDb.OleDbType.VarWChar, 100))
        cmdDeleteRow.Parameters("@position_id").Value = DBNull.Value
        cmdDeleteRow.Parameters.Add(New OleDb.OleDbParameter("@Recruitment_deleted", OleDb.OleDbType.Boolean, 1))
        cmdDeleteRow.Parameters("@Recruitment_deleted").Value = DBNull.Value
        cmdDeleteRow.Parameters.Add(New OleDb.OleDbParameter("@Recruitmenttype_id", OleDb.OleDbType.VarWChar, 100))
        cmdDeleteRow.Parameters("@Recruitmenttype_id").Value = DBNull.Value
        cmdDeleteRow.Parameters.Add(New OleDb.OleDbParameter("@Recruitmenttypedetail_id", OleDb.OleDbType.VarWChar, 100))
        cmdDeleteRow.Parameters("@Recruitmenttypedetail_id").Value = DBNull.Value
        cmdDeleteRow.Parameters.Add(New OleDb.OleDbParameter("@ptkp_id", OleDb.OleDbType.VarWChar, 100))
        cmdDeleteRow.Parameters("@ptkp_id").Value = DBNull.Value
        cmdDeleteRow.Parameters.Add(New OleDb.OleDbParameter("@office_id", OleDb.OleDbType.VarWChar, 100))
        cmdDeleteRow.Parameters("@office_id").Value = DBNull.Value
        cmdDeleteRow.Parameters.Add(New OleDb.OleDbParameter("@company_id", OleDb.OleDbType.VarWChar, 100))
        cmdDeleteRow.Parameters("@company_id").Value = DBNull.Value
        cmdDeleteRow.Parameters.Add(New OleDb.OleDbParameter("@Recruitment_jamsostekflag", OleDb.OleDbType.Integer, 4))
        cmdDeleteRow.Parameters("@Recruitment_jamsostekflag").Value = DBNull.Value

        ' The audit parameters go in the order createdate, modifyby, modifydate, createby. Because
        ' binding is positional, this order has to follow the procedure and must not be tidied
        ' into pairs.
        cmdDeleteRow.Parameters.Add(New OleDb.OleDbParameter("@Recruitment_createdate", OleDb.OleDbType.DBTimeStamp, 8))
        cmdDeleteRow.Parameters("@Recruitment_createdate").Value = DBNull.Value
        cmdDeleteRow.Parameters.Add(New OleDb.OleDbParameter("@Recruitment_modifyby", OleDb.OleDbType.VarWChar, 40))
        cmdDeleteRow.Parameters("@Recruitment_modifyby").Value = DBNull.Value
        cmdDeleteRow.Parameters.Add(New OleDb.OleDbParameter("@Recruitment_modifydate", OleDb.OleDbType.DBTimeStamp, 8))
        cmdDeleteRow.Parameters("@Recruitment_modifydate").Value = DBNull.Value
        cmdDeleteRow.Parameters.Add(New OleDb.OleDbParameter("@Recruitment_createby", OleDb.OleDbType.VarWChar, 40))
        cmdDeleteRow.Parameters("@Recruitment_createby").Value = DBNull.Value

        ' The connection is opened only here. The Finally block closes it whether the delete
        ' succeeds, fails, or the follow-up grid work throws.
        Try
            dbConn.Open()
            cmdDeleteRow.ExecuteNonQuery()

            ' When more than one row exists, a neighbour is opened so the detail tabs never show
            ' the deleted record. With three rows: deleting index 0 opens index 1 before the
            ' removal; deleting index 2 opens index 1 before the removal; deleting index 1 removes
            ' first and then opens index 1, which is now the record that was at index 2.
            If DgvMstRecruitment.Rows.Count > 1 Then
                If (rowIndex = 0) Then
                    i = rowIndex + 1
                    ' Opening before removing keeps index 1 pointing at the second record.
                    ' Removing row 0 first would shift that record to index 0.
                    uiMstRecruitment_OpenRow(i)
                    tbl_MstRecruitment.Rows.Remove(tbl_MstRecruitment.DefaultView(rowIndex).Row)
                Else
                    If (rowIndex = DgvMstRecruitment.Rows.Count - 1) Then
                        i = rowIndex - 1
                        uiMstRecruitment_OpenRow(i)
                        tbl_MstRecruitment.Rows.Remove(tbl_MstRecruitment.DefaultView(rowIndex).Row)
                    Else
                        ' In the middle case the order is reversed on purpose. Removing first
                        ' slides the following record into rowIndex, so the same index opens the
                        ' next record.
                        tbl_MstRecruitment.Rows.Remove(tbl_MstRecruitment.DefaultView(rowIndex).Row)
                        uiMstRecruitment_OpenRow(rowIndex)
                    End If
                End If
            Else
                ' With only one row left, nothing remains to open, so the temp table is emptied
                ' and the last row is removed.
                tbl_MstRecruitment_Temp.Clear()
                tbl_MstRecruitment.Rows.Remove(tbl_MstRecruitment.DefaultView(rowIndex).Row)
            End If
        Catch oleExcept As OleDb.OleDbException
            MessageBox.Show(oleExcept.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch excGen As Exception
            MessageBox.Show(excGen.Message)
        Finally
            dbConn.Close()
        End Try
    End Function

#End Region

#Region "BASE FORM: OPEN ROW METHODS"

    ''' <summary>
    ''' Reads the record key and company_id from grid row rowIndex, loads the master data and then
    ''' the education, training, family, work experience and relation tables in that order, and
    ''' shows a wait cursor meanwhile. The connection is passed along but never opened here. The
    ''' method returns True whether or not loading succeeded.
    ''' </summary>
    Private Function uiMstRecruitment_OpenRow(ByVal rowIndex As Integer) As Boolean
        Dim company_id As String
        Dim dbConn As New OleDb.OleDbConnection(Me.DSN)
        Dim Recruitment_id As String = DgvMstRecruitment.Rows(rowIndex).Cells("Recruitment_id").Value
        company_id = DgvMstRecruitment.Rows(rowIndex).Cells("company_id").Value

        Me.Cursor = Cursors.WaitCursor
        ' Raised before any table is cleared or reloaded, and outside the Try, so handlers still
        ' see the previously loaded record's data.
        RaiseEvent FormBeforeOpenRow(Recruitment_id)
        Try
            'MASTER DATA
            uiMstRecruitment_OpenRowMaster(company_id, Recruitment_id, dbConn)

            'DETIL DATA
            uiMstRecruitment_OpenRowDetil(Recruitment_id, dbConn)
            ' If any loader throws, the ones after it are skipped and their grids keep the
            ' previous record's rows. The loader that failed has already cleared its own table.
            uiMstRecruitment_OpenRowTrainingExp(Recruitment_id, dbConn)
            uiMstRecruitment_OpenRowFamily(Recruitment_id, dbConn)
            uiMstRecruitment_OpenRowWorkExp(Recruitment_id, dbConn)
            uiMstRecruitment_OpenRowRelation(Recruitment_id, dbConn)

        Catch excGen As Exception
            ' All loader failures end up here as one message box. Each loader's message is
            ' prefixed with its own method name, which identifies the failing step.
            MessageBox.Show(excGen.Message, "Master Recruitment: uiMstRecruitment_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
        End Try
        ' Raised even after a failure, and the cursor is reset after it, so the before and after
        ' events always come in pairs.
        RaiseEvent FormAfterOpenRow(Recruitment_id)
        Me.Cursor = Cursors.Arrow

        Return True
    End Function

    ''' <summary>
    ''' Loads the education rows for Recruitment_id. It shows a status message, empties the old
    ''' table, has wsDataset fill a fresh DataSet, swaps the field to the returned table and rebinds
    ''' the grid. The dbConn argument is not used. Errors are rethrown with the method name and the
    ''' original message only, without an inner exception.
    ''' </summary>
    Private Function uiMstRecruitment_OpenRowDetil(ByVal Recruitment_id As String, ByVal dbConn As OleDb.OleDbConnection) As Boolean
        Dim ds As New DataSet
        fLoadingIndicator.SetMessage("Loading Open Data Master")
        fLoadingIndicator.Refresh()
        ' Clears the old table object before the field is replaced. Anything else still holding a
        ' reference to the old table sees it empty.
        tbl_MstRecruitmenteducation.Clear()
        Try
            wsDataset.uiMstRecruitment_OpenRowDetil(ds, Recruitment_id)
            ' The name must match the table wsDataset puts into the DataSet. A name that is absent
            ' returns Nothing, which then becomes the field and the grid's data source.
            Me.tbl_MstRecruitmenteducation = ds.Tables("tbl_MstRecruitmenteducation")
            DgvMstRecruitmenteducation.DataSource = tbl_MstRecruitmenteducation
        Catch excError As Exception
            Throw New Exception("Master Recruitment: uiMstRecruitment_OpenRowDetil()" + vbNewLine + excError.Message)
        End Try
    End Function

    ''' <summary>
    ''' Same load pattern as OpenRowDetil, for the training experience grid.
    ''' </summary>
    Private Function uiMstRecruitment_OpenRowTrainingExp(ByVal Recruitment_id As String, ByVal dbConn As OleDb.OleDbConnection) As Boolean
        Dim ds As New DataSet
        fLoadingIndicator.SetMessage("Loading Open Data Master")
        fLoadingIndicator.Refresh()
        tbl_MstRecruitmenttrainingexp.Clear()
        Try
            wsDataset.uiMstRecruitment_OpenRowTrainingExp(ds, Recruitment_id)
            ' The DataSet name's casing differs from the field name. DataTableCollection falls
            ' back to a case-insensitive match when exactly one table fits.
            Me.tbl_MstRecruitmenttrainingexp = ds.Tables("tbl_MstRecruitmentTrainingExp")
            DgvMstRecruitmenttrainingexp.DataSource = tbl_MstRecruitmenttrainingexp
        Catch excError As Exception
            Throw New Exception("Master Recruitment: uiMstRecruitment_OpenRowTrainingExp()" + vbNewLine + excError.Message)
        End Try
    End Function

    ''' <summary>
    ''' Same load pattern as OpenRowDetil, for the family grid. Here the DataSet table name matches
    ''' the field's casing exactly.
    ''' </summary>
    Private Function uiMstRecruitment_OpenRowFamily(ByVal Recruitment_id As String, ByVal dbConn As OleDb.OleDbConnection) As Boolean
        Dim ds As New DataSet
        fLoadingIndicator.SetMessage("Loading Open Data Master")
        fLoadingIndicator.Refresh()
        tbl_MstRecruitmentfamily.Clear()
        Try
            wsDataset.uiMstRecruitment_OpenRowFamily(ds, Recruitment_id)
            Me.tbl_MstRecruitmentfamily = ds.Tables("tbl_MstRecruitmentfamily")
            DgvMstRecruitmentfamily.DataSource = tbl_MstRecruitmentfamily
        Catch excError As Exception
            Throw New Exception("Master Recruitment: uiMstRecruitment_OpenRowFamily()" + vbNewLine + excError.Message)
        End Try
    End Function

    ''' <summary>
    ''' Same load pattern as OpenRowDetil, for the work experience grid.
    ''' </summary>
    Private Function uiMstRecruitment_OpenRowWorkExp(ByVal Recruitment_id As String, ByVal dbConn As OleDb.OleDbConnection) As Boolean
        Dim ds As New DataSet
        fLoadingIndicator.SetMessage("Loading Open Data Master")
        fLoadingIndicator.Refresh()
        tbl_MstRecruitmentworkexp.Clear()
        Try
            wsDataset.uiMstRecruitment_OpenRowWorkExp(ds, Recruitment_id)
            Me.tbl_MstRecruitmentworkexp = ds.Tables("tbl_MstRecruitmentWorkExp")
            DgvMstRecruitmentworkexp.DataSource = tbl_MstRecruitmentworkexp
        Catch excError As Exception
            Throw New Exception("Master Recruitment: uiMstRecruitment_OpenRowWorkExp()" + vbNewLine + excError.Message)
        End Try
    End Function

    ''' <summary>
    ''' Same load pattern as OpenRowDetil, for the relation grid.
    ''' </summary>
    Private Function uiMstRecruitment_OpenRowRelation(ByVal Recruitment_id As String, ByVal dbConn As OleDb.OleDbConnection) As Boolean
        Dim ds As New DataSet
        fLoadingIndicator.SetMessage("Loading Open Data Master")
        fLoadingIndicator.Refresh()
        tbl_MstRecruitmentrelation.Clear()
        Try
            wsDataset.uiMstRecruitment_OpenRowRelation(ds, Recruitment_id)
            Me.tbl_MstRecruitmentrelation = ds.Tables("tbl_MstRecruitmentRelation")
            DgvMstRecruitmentrelation.DataSource = tbl_MstRecruitmentrelation
        Catch excError As Exception
            Throw New Exception("Master Recruitment: uiMstRecruitment_OpenRowRelation()" + vbNewLine + excError.Message)
        End Try
    End Function
#End Region

#Region "BASE FORM: ADD NEW ROW METHODS"

    ''' <summary>
    ''' Appends a blank row to the detail table behind the selected detail tab, chosen by the tab's
    ''' Name. AddNew goes through the form's BindingContext manager for that table. The tbl_* fields
    ''' are swapped on every OpenRow, so the key is whichever table object is bound at that moment.
    ''' A tab name not listed adds nothing.
    ''' </summary>
    Private Function uiMstRecruitment_RowDetilAdd() As Boolean
        Dim currentTabSelected As String = Me.ftabDataDetil.SelectedTab.Name
        Select Case currentTabSelected
            Case "ftabDataDetil_Detil"
                ' For example, with the education tab selected, the new row goes into
                ' tbl_MstRecruitmenteducation and the grid moves to it.
                Me.BindingContext(tbl_MstRecruitmenteducation).AddNew()
            Case "ftabDataDetil_TrainingExp"
                Me.BindingContext(tbl_MstRecruitmenttrainingexp).AddNew()
            Case "ftabDataDetil_Family"
                Me.BindingContext(tbl_MstRecruitmentfamily).AddNew()
            Case "ftabDataDetil_WorkExp"
                Me.BindingContext(tbl_MstRecruitmentworkexp).AddNew()
            Case "ftabDataDetil_Relation"
                Me.BindingContext(tbl_MstRecruitmentrelation).AddNew()
        End Select
    End Function

#End Region

#Region "BASE FORM: DELETE ROW DETIL METHODS"

    ''' <summary>
    ''' Removes the current row from the grid behind the selected detail tab. For a bound grid, this
    ''' removes the row from its underlying table as well. Nothing is written to the database here.
    ''' </summary>
    Private Function uiMstRecruitment_RowDetilDelete() As Boolean
        Dim currentTabSelected As String = Me.ftabDataDetil.SelectedTab.Name
        Select Case currentTabSelected
            Case "ftabDataDetil_Detil"
                Try
                    ' The empty If is a probe. With no selected cell, indexing SelectedCells(0)
                    ' throws, and the Catch leaves the function without deleting anything.
                    If DgvMstRecruitmenteducation.SelectedCells(0) Is Nothing Then
                    End If
                Catch excGen As Exception
                    Exit Function
                End Try
                If Not DgvMstRecruitmenteducation.CurrentRow Is Nothing Then
                    ' The placeholder row for new entries is skipped, because a DataGridView
                    ' refuses to remove its uncommitted new row.
                    If Not DgvMstRecruitmenteducation.CurrentRow.IsNewRow Then
                        Me.DgvMstRecruitmenteducation.Rows.Remove(DgvMstRecruitmenteducation.CurrentRow)
                    End If
                End If
            Case "ftabDataDetil_TrainingExp"
                Try
                    ' Same probe as the education case: no selected cell means nothing is deleted.
                    If DgvMstRecruitmenttrainingexp.SelectedCells(0) Is Nothing Then
                    End If
                Catch excGen As Exception
                    Exit Function
                End Try
                If Not DgvMstRecruitmenttrainingexp.CurrentRow Is Nothing Then
                    If Not DgvMstRecruitmenttrainingexp.CurrentRow.IsNewRow Then
                        Me.DgvMstRecruitmenttrainingexp.Rows.Remove(DgvMstRecruitmenttrainingexp.CurrentRow)
                    End If
                End If
            Case "ftabDataDetil_Family"
                Try
                    ' Same probe as the education case, for the family grid.
                    If DgvMstRecruitmentfamily.SelectedCells(0) Is Nothing Then
                    End If
                Catch excGen As Exception
                    Exit Function
                End Try
                If Not DgvMstRecruitmentfamily.CurrentRow Is Nothing Then
                    If Not DgvMstRecruitmentfamily.CurrentRow.IsNewRow Then
                        Me.DgvMstRecruitmentfamily.Rows.Remove(DgvMstRecruitmentfamily.CurrentRow)
                    End If
                End If
            Case "ftabDataDetil_WorkExp"
                Try
                    ' Same probe as the education case, for the work experience grid.
                    If DgvMstRecruitmentworkexp.SelectedCells(0) Is Nothing Then
                    End If
                Catch excGen As Exception
                    Exit Function
                End Try
                If Not DgvMstRecruitmentworkexp.CurrentRow Is Nothing Then
                    If Not DgvMstRecruitmentworkexp.CurrentRow.IsNewRow Then
                        Me.DgvMstRecruitmentworkexp.Rows.Remove(DgvMstRecruitmentworkexp.CurrentRow)
                    End If
                End If
            Case "ftabDataDetil_Relation"
                Try
                    ' Same probe as the education case, for the relation grid.
                    If DgvMstRecruitmentrelation.SelectedCells(0) Is Nothing Then
                    End If
                Catch excGen As Exception
                    Exit Function
                End Try
                If Not DgvMstRecruitmentrelation.CurrentRow Is Nothing Then
                    If Not DgvMstRecruitmentrelation.CurrentRow.IsNewRow Then
                        Me.DgvMstRecruitmentrelation.Rows.Remove(DgvMstRecruitmentrelation.CurrentRow)
                    End If
                End If
        End Select


    End Function

#End Region

#Region "BASE FORM: NAVIGATOR FUNCTION FIRST, PREV, NEXT, LAST"

    ''' <summary>
    ''' Moves to the first master row. The four navigators share a pattern: an empty grid returns
    ''' False; on main tab index 1 the user is asked to save unless DATA_ISLOCKED is set; on any
    ''' other tab the move happens without asking. A refused confirmation cancels the move.
    ''' </summary>
    Private Function uiMstRecruitment_First() As Boolean
        Dim activeTabIndex As Integer
        Dim confirmMessages As String = "Data has been changed. " & vbNewLine & "Save data changes before move to first record ?"
        activeTabIndex = Me.ftabMain.SelectedIndex
        Dim ConfirmSaveBeforeMove As Boolean
        'check for number of record
        If DgvMstRecruitment.Rows.Count <= 0 Then
            Return False
        End If

        ' Only tab index 1 can hold unsaved edits for the open record, so the prompt is limited to
        ' it.
        If activeTabIndex = 1 Then
            If DATA_ISLOCKED Then
                ConfirmSaveBeforeMove = True
            Else
                ' False from the confirmation leaves the selection where it is.
                ConfirmSaveBeforeMove = uiMstRecruitment_ConfirmSaveBeforeMove(confirmMessages)
            End If
        Else
            ConfirmSaveBeforeMove = True
        End If

        If ConfirmSaveBeforeMove Then
            ' Column 1 of row 0 becomes the current cell, so the grid needs at least two columns.
            ' RefreshPosition then reopens whatever CurrentRow now is.
            Me.DgvMstRecruitment.CurrentCell = Me.DgvMstRecruitment.Item(1, 0)
            uiMstRecruitment_RefreshPosition()
        End If
    End Function
    ''' <summary>
    ''' Moves one master row up. At row 0 nothing moves, but the save prompt can still appear first.
    ''' </summary>
    Private Function uiMstRecruitment_Prev() As Boolean
        Dim activeTabIndex As Integer
        Dim confirmMessages As String = "Data has been changed. " & vbNewLine & "Save data changes before move to previous record ?"
        activeTabIndex = Me.ftabMain.SelectedIndex
        Dim ConfirmSaveBeforeMove As Boolean
        'check for number of record
        If DgvMstRecruitment.Rows.Count <= 0 Then
            Return False
        End If

        If activeTabIndex = 1 Then
            If DATA_ISLOCKED Then
                ConfirmSaveBeforeMove = True
            Else
                ConfirmSaveBeforeMove = uiMstRecruitment_ConfirmSaveBeforeMove(confirmMessages)
            End If
        Else
            ConfirmSaveBeforeMove = True
        End If

        If ConfirmSaveBeforeMove Then
            ' For example, with row 3 current the cell moves to column 1 of row 2. At row 0 the
            ' condition fails and no reload happens.
            If Me.DgvMstRecruitment.CurrentCell.RowIndex > 0 Then
                Me.DgvMstRecruitment.CurrentCell = Me.DgvMstRecruitment.Item(1, Me.DgvMstRecruitment.CurrentCell.RowIndex - 1)
                uiMstRecruitment_RefreshPosition()
            End If
        End If
    End Function
    ''' <summary>
    ''' Moves one master row down, with the same confirmation rules as First.
    ''' </summary>
    Private Function uiMstRecruitment_Next() As Boolean
        Dim activeTabIndex As Integer
        Dim confirmMessages As String = "Data has been changed. " & vbNewLine & "Save data changes before move to next record ?"
        activeTabIndex = Me.ftabMain.SelectedIndex
        Dim ConfirmSaveBeforeMove As Boolean
        'check for number of record
        If DgvMstRecruitment.Rows.Count <= 0 Then
            Return False
        End If

        If activeTabIndex = 1 Then
            If DATA_ISLOCKED Then
                ConfirmSaveBeforeMove = True
            Else
                ConfirmSaveBeforeMove = uiMstRecruitment_ConfirmSaveBeforeMove(confirmMessages)
            End If
        Else
            ConfirmSaveBeforeMove = True
        End If

        If ConfirmSaveBeforeMove Then
            ' The upper bound is Rows.Count - 1. For example, with five rows and index 4 current,
            ' there is no move.
            If Me.DgvMstRecruitment.CurrentCell.RowIndex < (Me.DgvMstRecruitment.Rows.Count - 1) Then
                Me.DgvMstRecruitment.CurrentCell = Me.DgvMstRecruitment.Item(1, Me.DgvMstRecruitment.CurrentCell.RowIndex + 1)
                uiMstRecruitment_RefreshPosition()
            End If
        End If

    End Function
    ''' <summary>
    ''' Moves to the last master row. It reuses the "next record" prompt text.
    ''' </summary>
    Private Function uiMstRecruitment_Last() As Boolean
        Dim activeTabIndex As Integer
        Dim confirmMessages As String = "Data has been changed. " & vbNewLine & "Save data changes before move to next record ?"
        activeTabIndex = Me.ftabMain.SelectedIndex
        Dim ConfirmSaveBeforeMove As Boolean
        'check for number of record
        If DgvMstRecruitment.Rows.Count <= 0 Then
            Return False
        End If

        If activeTabIndex = 1 Then
            If DATA_ISLOCKED Then
                ConfirmSaveBeforeMove = True
            Else
                ConfirmSaveBeforeMove = uiMstRecruitment_ConfirmSaveBeforeMove(confirmMessages)
            End If
        Else
            ConfirmSaveBeforeMove = True
        End If

        If ConfirmSaveBeforeMove Then
            ' With five rows, this selects column 1 of row 4.
            Me.DgvMstRecruitment.CurrentCell = Me.DgvMstRecruitment.Item(1, Me.DgvMstRecruitment.Rows.Count - 1)
            uiMstRecruitment_RefreshPosition()
        End If
    End Function

#End Region

#Region "BASE FORM: REFRESH POSITION METHODS"

    ''' <summary>
    ''' Reloads the record under the grid's current row, but only while the main tab is at index 1.
    ''' On other tabs navigation just moves the grid selection and leaves the detail tables as they
    ''' were.
    ''' </summary>
    Private Function uiMstRecruitment_RefreshPosition() As Boolean
        Dim activeTabIndex As Integer = Me.ftabMain.SelectedIndex
        If activeTabIndex = 1 Then
            'OPEN ROW FOR ELSE TABS THAN ROW LINES
            uiMstRecruitment_OpenRow(Me.DgvMstRecruitment.CurrentRow.Index)
        End If
    End Function

#End Region

End Class
