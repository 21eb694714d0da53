' Removes an employee through a stored procedure, opens an employee's master data and detail
' tables, edits rows in whichever detail tab is showing, and jumps to the first record. Opening a
' row reads employee_id and company_id from DgvMstEmployee, raises FormBeforeOpenRow, then runs
' the master loader and eight detail loaders in a fixed order before raising FormAfterOpenRow.
' Each detail loader fills a new DataSet through wsDataset, repoints its form-level tbl_ field at
' the returned table and rebinds its grid, so the grids always show whatever table the field
' currently holds. Adding and deleting detail rows depend on the Name of the selected
' ftabDataDetil page, so these string literals must match the tab page names.
Imports System.Data.OleDb
Partial Public Class uiMstEmployee
    Inherits uiBase
#Region "Methode"
    ''' <summary>
    ''' Reads the employee_id of the grid row at rowIndex and calls empMstEmployee_Delete with only
    ''' that value set; every other parameter is sent as DBNull. The OLE DB provider binds
    ''' parameters by position, not by name, so the order of the Adds below must follow the
    ''' procedure's declared parameter order, and a parameter cannot be dropped just because it is
    ''' null. After a successful delete it shows a neighbouring employee and removes the row from
    ''' tbl_MstEmployee. Errors are shown in message boxes and not rethrown.
    ''' </summary>
    Private Function uiMstEmployee_DeleteRowDetil(ByVal rowIndex As Integer) As Boolean
        ' The connection is created here but opened only inside the Try; the Finally closes it
        ' whether the delete succeeds or fails.
        Dim dbConn As New OleDb.OleDbConnection(DSN)
        Dim employee_id As String
        Dim MyCommand As OleDb.OleDbCommand
        ' This read is outside the Try, so a rowIndex outside the grid throws to the caller
        ' instead of reaching the message boxes below.
        employee_id = DgvMstEmployee.Rows(rowIndex).Cells("employee_id").Value()
        MyCommand = New OleDb.OleDbCommand("empMstEmployee_Delete", dbConn)
        MyCommand.CommandType = CommandType.StoredProcedure

        ' Only this parameter carries a value, and the procedure receives the key as text of up to
        ' 100 characters.
        MyCommand.Parameters.Add(New OleDbParameter("@employee_id", OleDbType.VarWChar, 100))
        MyCommand.Parameters("@employee_id").Value = employee_id

        MyCommand.Parameters.Add(New OleDbParameter("@employee_name", OleDbType.VarWChar, 50))
        MyCommand.Parameters("@employee_name").Value = DBNull.Value

        MyCommand.Parameters.Add(New OleDbParameter("@employee_personalid", OleDbType.VarWChar, 50))
        MyCommand.Parameters("@employee_personalid").Value = DBNull.Value

        MyCommand.Parameters.Add(New OleDbParameter("@employee_entrydate", OleDbType.DBTimeStamp, 8))
        MyCommand.Parameters("@employee_entrydate").Value = DBNull.Value

        MyCommand.Parameters.Add(New OleDbParameter("@employee_outdate", OleDbType.DBTimeStamp, 8))
        MyCommand.Parameters("@employee_outdate").Value = DBNull.Value

        MyCommand.Parameters.Add(New OleDbParameter("@employee_placeofbirthid", OleDbType.VarWChar, 100))
        MyCommand.Parameters("@employee_placeofbirthid").Value = DBNull.Value

        MyCommand.Parameters.Add(New OleDbParameter("@employee_dateofbirth", OleDbType.DBTimeStamp, 8))
        MyCommand.Parameters("@employee_dateofbirth").Value = DBNull.Value

        MyCommand.Parameters.Add(New OleDbParameter("@employee_gender", OleDbType.VarWChar, 15))
        MyCommand.Parameters("@employee_gender").Value = DBNull.Value

        MyCommand.Parameters.Add(New OleDbParameter("@employee_religion", OleDbType.VarWChar, 25))
        MyCommand.Parameters("@employee_religion").Value = DBNull.Value

        MyCommand.Parameters.Add(New OleDbParameter("@employee_maritalstatus", OleDbType.VarWChar, 25))
        MyCommand.Parameters("@employee_maritalstatus").Value = DBNull.Value

        MyCommand.Parameters.Add(New OleDbParameter("@employee_bloodtype", OleDbType.VarWChar, 5))
        MyCommand.Parameters("@employee_bloodtype").Value = DBNull.Value

        MyCommand.Parameters.Add(New OleDbParameter("@employee_citizenship", OleDbType.VarWChar, 50))
        MyCommand.Parameters("@employee_citizenship").Value = DBNull.Value

        MyCommand.Parameters.Add(New OleDbParameter("@employee_height", OleDbType.Decimal, 9))
        MyCommand.Parameters("@employee_height").Value = DBNull.Value

        MyCommand.Parameters.Add(New OleDbParameter("@employee_weight", OleDbType.Decimal, 9))
        MyCommand.Parameters("@employee_weight").Value = DBNull.Value

        MyCommand.Parameters.Add(New OleDbParameter("@employee_jamsostek", OleDbType.VarWChar, 15))
        MyCommand.Parameters("@employee_jamsostek").Value = DBNull.Value

        MyCommand.Parameters.Add(New OleDbParameter("@employee_idno", OleDbType.VarWChar, 30))
        MyCommand.Parameters("@employee_idno").Value = DBNull.Value

        MyCommand.Parameters.Add(New OleDbParameter("@employee_address1", OleDbType.VarWChar, 400))
        MyCommand.Parameters("@employee_address1").Value = DBNull.Value

        MyCommand.Parameters.Add(New OleDbParameter("@employee_address2", OleDbType.VarWChar, 400))
        MyCommand.Parameters("@employee_address2").Value = DBNull.Value

        MyCommand.Parameters.Add(New OleDbParameter("@employee_notelp1", OleDbType.VarWChar, 40))
        MyCommand.Parameters("@employee_notelp1").Value = DBNull.Value

        MyCommand.Parameters.Add(New OleDbParameter("@employee_notelp2", OleDbType.VarWChar, 40))
        MyCommand.Parameters("@employee_notelp2").Value = DBNull.Value

        MyCommand.Parameters.Add(New OleDbParameter("@employee_npwp", OleDbType.VarWChar, 15))
        MyCommand.Parameters("@employee_npwp").Value = DBNull.Value

        MyCommand.Parameters.Add(New OleDbParameter("@division_id", OleDbType.VarWChar, 100))
        MyCommand.Parameters("@division_id").Value = DBNull.Value

        MyCommand.Parameters.Add(New OleDbParameter("@department_id", OleDbType.VarWChar, 100))
        MyCommand.Parameters("@department_id").Value = DBNull.Value

        MyCommand.Parameters.Add(New OleDbParameter("@unit_id", OleDbType.VarWChar, 100))
        MyCommand.Parameters("@unit_id").Value = DBNull.Value

        MyCommand.Parameters.Add(New OleDbParameter("@grade_id", OleDbType.VarWChar, 100))
        MyCommand.Parameters("@grade_id").Value = DBNull.Value

        MyCommand.Parameters.Add(New OleDbParameter("@race_id", OleDbType.VarWChar, 100))
        MyCommand.Parameters("@race_id").Value = DBNull.Value

        MyCommand.Parameters.Add(New OleDbParameter("@employee_photo", OleDbType.VarWChar, 50))
        MyCommand.Parameters("@employee_photo").Value = DBNull.Value

        MyCommand.Parameters.Add(New OleDbParameter("@position_id", OleDbType.VarWChar, 100))
        MyCommand.Parameters("@position_id").Value = DBNull.Value

        ' The flag is declared as a one-byte Boolean but, like the fields around it, is sent as
        ' DBNull for a delete.
        MyCommand.Parameters.Add(New OleDbParameter("@employee_deleted", OleDbType.Boolean, 1))
        MyCommand.Parameters("@employee_deleted").Value = DBNull.Value

        MyCommand.Parameters.Add(New OleDbParameter("@employeetype_id", OleDbType.VarWChar, 100))
        MyCommand.Parameters("@employeetype_id").Value = DBNull.Value

        MyCommand.Parameters.Add(New OleDbParameter("@employeetypedetail_id", OleDbType.VarWChar, 100))
        MyCommand.Parameters("@employeetypedetail_id").Value = DBNull.Value

        MyCommand.Parameters.Add(New OleDbParameter("@ptkp_id", OleDbType.VarWChar, 100))
        MyCommand.Parameters("@ptkp_id").Value = DBNull.Value

        MyCommand.Parameters.Add(New OleDbParameter("@office_id", OleDbType.VarWChar, 100))
        MyCommand.Parameters("@office_id").Value = DBNull.Value

        MyCommand.Parameters.Add(New OleDbParameter("@company_id", OleDbType.VarWChar, 100))
        MyCommand.Parameters("@company_id").Value = DBNull.Value

        MyCommand.Parameters.Add(New OleDbParameter("@employee_jamsostekflag", OleDbType.Integer, 4))
        MyCommand.Parameters("@employee_jamsostekflag").Value = DBNull.Value

        MyCommand.Parameters.Add(New OleDbParameter("@employee_createdate", OleDbType.DBTimeStamp, 8))
        MyCommand.Parameters("@employee_createdate").Value = DBNull.Value

        MyCommand.Parameters.Add(New OleDbParameter("@employee_modifyby", OleDbType.VarWChar, 40))
        MyCommand.Parameters("@employee_modifyby").Value = DBNull.Value

        MyCommand.Parameters.Add(New OleDbParameter("@employee_modifydate", OleDbType.DBTimeStamp, 8))
        MyCommand.Parameters("@employee_modifydate").Value = DBNull.Value

        MyCommand.Parameters.Add(New OleDbParameter("@employee_createby", OleDbType.VarWChar, 40))
        MyCommand.Parameters("@employee_createby").Value = DBNull.Value

        Try
            dbConn.Open()
            ' If the procedure fails, control jumps to a Catch before any Remove, so the row
            ' stays in the table and on screen.
            MyCommand.ExecuteNonQuery()
            ' Picks which employee to show after the delete. With 5 rows and rowIndex 0, row 1 is
            ' opened first and row 0 is then removed, so that employee becomes row 0. With
            ' rowIndex 4, row 3 is opened before row 4 is removed, because index 4 would no longer
            ' exist afterwards. With rowIndex 2, row 2 is removed first and index 2 is then
            ' reopened, which now holds the former row 3.
            If DgvMstEmployee.Rows.Count > 1 Then
                If rowIndex = 0 Then
                    uiMstEmployee_OpenRow(rowIndex + 1)
                    ' rowIndex picks the row in DgvMstEmployee and, through tbl_MstEmployee's default
                    ' view, the same row in the table.
                    tbl_MstEmployee.Rows.Remove(tbl_MstEmployee.DefaultView(rowIndex).Row)
                ElseIf rowIndex = DgvMstEmployee.Rows.Count - 1 Then
                    ' Opening the previous row has to happen before the remove. OpenRow reads
                    ' cells by index, and after the last row is removed rowIndex would point past
                    ' the end.
                    uiMstEmployee_OpenRow(rowIndex - 1)
                    tbl_MstEmployee.Rows.Remove(tbl_MstEmployee.DefaultView(rowIndex).Row)
                Else
                    ' Here the remove comes first, so the following OpenRow of the same index
                    ' loads the employee that moved up into this position.
                    tbl_MstEmployee.Rows.Remove(tbl_MstEmployee.DefaultView(rowIndex).Row)
                    uiMstEmployee_OpenRow(rowIndex)
                End If
            Else
                ' With one row left there is no neighbour to open. tbl_MstEmployee_Temp is emptied
                ' and the only row is removed without calling OpenRow.
                tbl_MstEmployee_Temp.Clear()
                tbl_MstEmployee.Rows.Remove(tbl_MstEmployee.DefaultView(rowIndex).Row)
            End If
        Catch oleExcept As OleDbException
            ' OLE DB errors raised by the procedure or the connection get a titled error box. Any
            ' other exception falls to the plain box below.
            MessageBox.Show(oleExcept.Message, "OLE DB Error", _
                MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch excpt As Exception
            MessageBox.Show(excpt.Message)
        Finally
            dbConn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Loads everything shown for the employee at rowIndex in DgvMstEmployee. The master loader
    ''' needs company_id as well as employee_id, while each detail loader needs only employee_id.
    ''' dbConn is passed to every loader but never opened here, and the detail loaders in this file
    ''' fetch through wsDataset rather than through it. The result is True even when a loader fails,
    ''' because the failure is caught and shown here.
    ''' </summary>
    Private Function uiMstEmployee_OpenRow(ByVal rowIndex As Integer) As Boolean
        Dim dbConn As New OleDb.OleDbConnection(DSN)
        Dim employee_id, company_id As String

        ' Both keys are read from the grid before any event or loader runs, so a bad rowIndex
        ' throws before the wait cursor is set.
        employee_id = DgvMstEmployee.Rows(rowIndex).Cells("employee_id").Value()
        company_id = DgvMstEmployee.Rows(rowIndex).Cells("company_id").Value()

        Me.Cursor = Cursors.WaitCursor

        ' --- EVENT ---
        RaiseEvent FormBeforeOpenRow(employee_id)

        ' The loaders run in sequence and the first exception skips the rest. Tables of the
        ' loaders after the failing one are neither cleared nor refilled, so their grids keep
        ' their earlier contents.
        Try
            'Open Row Master
            uiMstEmployee_OpenRowMaster(company_id, employee_id, dbConn)
            'Open Row Detil
            uiMstEmployee_OpenRowDetil(employee_id, dbConn)
            ' Each loader below repeats one pattern: clear the current table, fetch a new DataSet
            ' through wsDataset, replace the field, rebind the grid.
            uiMstEmployee_OpenRowTrainingExp(employee_id, dbConn)
            uiMstEmployee_OpenRowFamily(employee_id, dbConn)
            uiMstEmployee_OpenRowWorkExp(employee_id, dbConn)
            uiMstEmployee_OpenRowRelation(employee_id, dbConn)
            uiMstEmployee_OpenRowContract(employee_id, dbConn)
            uiMstEmployee_OpenRowMutation(employee_id, dbConn)
            uiMstEmployee_OpenRowrekening(employee_id, dbConn)

        Catch excpt As Exception
            ' Detail loaders rethrow with their own method name prefixed, so this single box names
            ' the loader that failed as well as the underlying message.
            MessageBox.Show(excpt.Message, "Master Employee: uiMstEmployee_OpenRow()", _
                MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
        End Try

        ' --- EVENT ---
        RaiseEvent FormAfterOpenRow(employee_id)


        ' The cursor is restored after the Try rather than in the Finally. It still runs on loader
        ' errors, because those are caught above and the event is raised first.
        Me.Cursor = Cursors.Arrow
        Return True
    End Function
    ''' <summary>
    ''' Clearing the old table first empties the grid still bound to it, so a failed fetch leaves an
    ''' empty education grid rather than the previous employee's rows. The table name looked up in
    ''' m_DsDetil must match one that wsDataset puts into the DataSet. If nothing matches, Tables
    ''' returns Nothing and both the field and the grid's DataSource become Nothing.
    ''' </summary>
    Private Function uiMstEmployee_OpenRowDetil(ByVal employee_id As String, ByVal dbConn As OleDb.OleDbConnection) As Boolean
        Dim m_DsDetil As New System.Data.DataSet
        ' Every loader in this file sets the same indicator text, so the indicator does not show
        ' which detail table is loading.
        fLoadingIndicator.SetMessage("Loading Open Data Master")
        fLoadingIndicator.Refresh()
        tbl_MstEmployeeeducation.Clear()
        Try

            ' The DataSet is filled by wsDataset, with employee_id as the only filter passed.
            wsDataset.uiMstEmployee_OpenRowDetil(m_DsDetil, employee_id)
            ' The field now points at a new DataTable instance. Any code holding the old
            ' reference, including the BindingContext entry used by RowDetilAdd, refers to a
            ' different object from this point on.
            tbl_MstEmployeeeducation = m_DsDetil.Tables("tbl_MstEmployeeeducation")
            DgvMstEmployeeeducation.DataSource = tbl_MstEmployeeeducation
        Catch excpt As Exception
            ' Only the message text is carried into the new exception, so the original exception
            ' and its stack trace are not kept. OpenRow catches this and shows it.
            Throw New Exception("Master Employee: uiMstEmployee_OpenRowDetil()" + vbCrLf + excpt.Message)
        End Try

    End Function

    Private Function uiMstEmployee_OpenRowTrainingExp(ByVal employee_id As String, ByVal dbConn As OleDb.OleDbConnection) As Boolean
        Dim m_DsDetil As New System.Data.DataSet
        fLoadingIndicator.SetMessage("Loading Open Data Master")
        fLoadingIndicator.Refresh()
        tbl_MstEmployeetrainingexp.Clear()
        Try

            ' DataTableCollection lookup falls back to a case-insensitive match, so
            ' "tbl_MstEmployeeTrainingExp" still finds the table as long as only one name matches
            ' ignoring case.
            wsDataset.uiMstEmployee_OpenRowTrainingExp(m_DsDetil, employee_id)
            tbl_MstEmployeetrainingexp = m_DsDetil.Tables("tbl_MstEmployeeTrainingExp")
            DgvMstEmployeetrainingexp.DataSource = tbl_MstEmployeetrainingexp
        Catch excpt As Exception
            Throw New Exception("Master Employee: uiMstEmployee_OpenRowTrainingExp()" + vbCrLf + excpt.Message)
        End Try

    End Function
    Private Function uiMstEmployee_OpenRowFamily(ByVal employee_id As String, ByVal dbConn As OleDb.OleDbConnection) As Boolean
        Dim m_DsDetil As New System.Data.DataSet
        fLoadingIndicator.SetMessage("Loading Open Data Master")
        fLoadingIndicator.Refresh()
        tbl_MstEmployeefamily.Clear()
        Try

            ' Same clear, fetch, repoint and rebind sequence as the education loader, for family
            ' rows.
            wsDataset.uiMstEmployee_OpenRowFamily(m_DsDetil, employee_id)
            tbl_MstEmployeefamily = m_DsDetil.Tables("tbl_MstEmployeefamily")
            DgvMstEmployeefamily.DataSource = tbl_MstEmployeefamily
        Catch excpt As Exception
            Throw New Exception("Master Employee: uiMstEmployee_OpenRowFamily()" + vbCrLf + excpt.Message)
        End Try

    End Function
    Private Function uiMstEmployee_OpenRowWorkExp(ByVal employee_id As String, ByVal dbConn As OleDb.OleDbConnection) As Boolean
        Dim m_DsDetil As New System.Data.DataSet
        fLoadingIndicator.SetMessage("Loading Open Data Master")
        fLoadingIndicator.Refresh()
        tbl_MstEmployeeworkexp.Clear()
        Try

            ' Same sequence for work experience; the table name is looked up with different casing
            ' from the field name.
            wsDataset.uiMstEmployee_OpenRowWorkExp(m_DsDetil, employee_id)
            tbl_MstEmployeeworkexp = m_DsDetil.Tables("tbl_MstEmployeeWorkExp")
            DgvMstEmployeeworkexp.DataSource = tbl_MstEmployeeworkexp
        Catch excpt As Exception
            Throw New Exception("Master Employee: uiMstEmployee_OpenRowWorkExp()" + vbCrLf + excpt.Message)
        End Try

    End Function
    Private Function uiMstEmployee_OpenRowRelation(ByVal employee_id As String, ByVal dbConn As OleDb.OleDbConnection) As Boolean
        Dim m_DsDetil As New System.Data.DataSet
        fLoadingIndicator.SetMessage("Loading Open Data Master")
        fLoadingIndicator.Refresh()
        tbl_MstEmployeerelation.Clear()
        Try

            ' Same sequence for relations.
            wsDataset.uiMstEmployee_OpenRowRelation(m_DsDetil, employee_id)
            tbl_MstEmployeerelation = m_DsDetil.Tables("tbl_MstEmployeeRelation")
            DgvMstEmployeerelation.DataSource = tbl_MstEmployeerelation
        Catch excpt As Exception
            Throw New Exception("Master Employee: uiMstEmployee_OpenRowRelation()" + vbCrLf + excpt.Message)
        End Try

    End Function
    Private Function uiMstEmployee_OpenRowContract(ByVal employee_id As String, ByVal dbConn As OleDb.OleDbConnection) As Boolean
        Dim m_DsDetil As New System.Data.DataSet
        fLoadingIndicator.SetMessage("Loading Open Data Master")
        fLoadingIndicator.Refresh()
        tbl_MstEmployeecontract.Clear()
        Try

            ' Same sequence for contracts. OpenRow calls this after the relation loader and before
            ' the mutation loader.
            wsDataset.uiMstEmployee_OpenRowContract(m_DsDetil, employee_id)
            tbl_MstEmployeecontract = m_DsDetil.Tables("tbl_MstEmployeeContract")
            DgvMstEmployeecontract.DataSource = tbl_MstEmployeecontract
        Catch excpt As Exception
            Throw New Exception("Master Employee: uiMstEmployee_OpenRowContract()" + vbCrLf + excpt.Message)
        End Try

    End Function
    Private Function uiMstEmployee_OpenRowMutation(ByVal employee_id As String, ByVal dbConn As OleDb.OleDbConnection) As Boolean
        Dim m_DsDetil As New System.Data.DataSet
        fLoadingIndicator.SetMessage("Loading Open Data Master")
        fLoadingIndicator.Refresh()
        tbl_MstEmployeemutation.Clear()
        Try

            ' Same sequence for mutations.
            wsDataset.uiMstEmployee_OpenRowMutation(m_DsDetil, employee_id)
            tbl_MstEmployeemutation = m_DsDetil.Tables("tbl_MstEmployeemutation")
            DgvMstEmployeemutation.DataSource = tbl_MstEmployeemutation
        Catch excpt As Exception
            Throw New Exception("Master Employee: uiMstEmployee_OpenRowmutation()" + vbCrLf + excpt.Message)
        End Try

    End Function
    Private Function uiMstEmployee_OpenRowrekening(ByVal employee_id As String, ByVal dbConn As OleDb.OleDbConnection) As Boolean
        Dim m_DsDetil As New System.Data.DataSet
        fLoadingIndicator.SetMessage("Loading Open Data Master")
        fLoadingIndicator.Refresh()
        tbl_MstEmployeerekening.Clear()
        Try

            ' Same sequence for the rekening grid, which is the last loader OpenRow calls.
            wsDataset.uiMstEmployee_OpenRowrekening(m_DsDetil, employee_id)
            tbl_MstEmployeerekening = m_DsDetil.Tables("tbl_MstEmployeerekening")
            DgvMstEmployeeRekening.DataSource = tbl_MstEmployeerekening
        Catch excpt As Exception
            Throw New Exception("Master Employee: uiMstEmployee_OpenRowrekening()" + vbCrLf + excpt.Message)
        End Try

    End Function

    ''' <summary>
    ''' Adds a blank row to the detail table of the selected tab through the form's BindingContext.
    ''' This uses the table object the tbl_ field holds at call time, so it targets whatever table
    ''' the last OpenRow loaded. A tab name not listed here does nothing.
    ''' </summary>
    Private Function uiMstEmployee_RowDetilAdd() As Boolean
        ' The tab is identified by its Name string, not by index, so reordering tab pages does not
        ' change which table is used but renaming one does.
        Dim V_Tag As String = CType(ftabDataDetil, System.Windows.Forms.TabControl).SelectedTab.Name
        If V_Tag = "ftabDataDetil_Detil" Then
            Me.BindingContext(tbl_MstEmployeeeducation).AddNew()
        ElseIf V_Tag = "ftabDataDetil_TrainingExp" Then
            Me.BindingContext(tbl_MstEmployeetrainingexp).AddNew()
        ElseIf V_Tag = "ftabDataDetil_Family" Then
            Me.BindingContext(tbl_MstEmployeefamily).AddNew()
        ElseIf V_Tag = "ftabDataDetil_WorkExp" Then
            Me.BindingContext(tbl_MstEmployeeworkexp).AddNew()
        ElseIf V_Tag = "ftabDataDetil_Relation" Then
            Me.BindingContext(tbl_MstEmployeerelation).AddNew()
        ElseIf V_Tag = "ftabDataDetil_Mutation" Then
            Me.BindingContext(tbl_MstEmployeemutation).AddNew()
        ElseIf V_Tag = "ftabDataDetil_Contract" Then
            Me.BindingContext(tbl_MstEmployeecontract).AddNew()
        ElseIf V_Tag = "ftabDataDetil_rekening" Then
            ' The rekening tab does not add a row here; it calls Load_Bank instead.
            Load_Bank()
        End If

    End Function
    ''' <summary>
    ''' Deletes the current row of the detail grid on the selected tab, using the same test for each
    ''' tab. Indexing SelectedCells(0) throws when nothing is selected, and the Catch then leaves
    ''' the function; the empty If only triggers that test. The new-row placeholder is skipped
    ''' because DataGridView does not allow it to be removed. Removing a row from a bound grid also
    ''' removes it through the bound view, so the row is deleted in the matching tbl_ table.
    ''' </summary>
    Private Function uiMstEmployee_RowDetilDelete() As Boolean
        Dim V_Tag As String = CType(ftabDataDetil, System.Windows.Forms.TabControl).SelectedTab.Name
        ' Education tab: the tab names tested here match those in RowDetilAdd.
        If V_Tag = "ftabDataDetil_Detil" Then
            Try
                If DgvMstEmployeeeducation.SelectedCells(0) Is Nothing Then
                End If
            Catch
                Exit Function
            End Try
            If Not DgvMstEmployeeeducation.CurrentRow Is Nothing Then
                If Not DgvMstEmployeeeducation.CurrentRow.IsNewRow Then
                    DgvMstEmployeeeducation.Rows.Remove(DgvMstEmployeeeducation.CurrentRow)
                End If
            End If
        ElseIf V_Tag = "ftabDataDetil_TrainingExp" Then
            ' Training experience tab: the same selection guard, then removal of the current row.
            Try
                If DgvMstEmployeetrainingexp.SelectedCells(0) Is Nothing Then
                End If
            Catch
                Exit Function
            End Try
            If Not DgvMstEmployeetrainingexp.CurrentRow Is Nothing Then
                If Not DgvMstEmployeetrainingexp.CurrentRow.IsNewRow Then
                    DgvMstEmployeetrainingexp.Rows.Remove(DgvMstEmployeetrainingexp.CurrentRow)
                End If
            End If
        ElseIf V_Tag = "ftabDataDetil_Family" Then
            ' Family tab: the same selection guard and new-row check.
            Try
                If DgvMstEmployeefamily.SelectedCells(0) Is Nothing Then
                End If
            Catch
                Exit Function
            End Try
            If Not DgvMstEmployeefamily.CurrentRow Is Nothing Then
                If Not DgvMstEmployeefamily.CurrentRow.IsNewRow Then
                    DgvMstEmployeefamily.Rows.Remove(DgvMstEmployeefamily.CurrentRow)
                End If
            End If
        ElseIf V_Tag = "ftabDataDetil_WorkExp" Then
            ' Work experience tab: the same selection guard and new-row check.
            Try
                If DgvMstEmployeeworkexp.SelectedCells(0) Is Nothing Then
                End If
            Catch
                Exit Function
            End Try
            If Not DgvMstEmployeeworkexp.CurrentRow Is Nothing Then
                If Not DgvMstEmployeeworkexp.CurrentRow.IsNewRow Then
                    DgvMstEmployeeworkexp.Rows.Remove(DgvMstEmployeeworkexp.CurrentRow)
                End If
            End If
        ElseIf V_Tag = "ftabDataDetil_Relation" Then
            ' Relation tab: the same selection guard and new-row check.
            Try
                If DgvMstEmployeerelation.SelectedCells(0) Is Nothing Then
                End If
            Catch
                Exit Function
            End Try
            If Not DgvMstEmployeerelation.CurrentRow Is Nothing Then
                If Not DgvMstEmployeerelation.CurrentRow.IsNewRow Then
                    DgvMstEmployeerelation.Rows.Remove(DgvMstEmployeerelation.CurrentRow)
                End If
            End If
        ElseIf V_Tag = "ftabDataDetil_Contract" Then
            ' The contract branch comes before the mutation branch here, the reverse of
            ' RowDetilAdd. The order has no effect because the tab names are distinct.
            Try
                If DgvMstEmployeecontract.SelectedCells(0) Is Nothing Then
                End If
            Catch
                Exit Function
            End Try
            If Not DgvMstEmployeecontract.CurrentRow Is Nothing Then
                If Not DgvMstEmployeecontract.CurrentRow.IsNewRow Then
                    DgvMstEmployeecontract.Rows.Remove(DgvMstEmployeecontract.CurrentRow)
                End If
            End If
        ElseIf V_Tag = "ftabDataDetil_Mutation" Then
            Try
                If DgvMstEmployeemutation.SelectedCells(0) Is Nothing Then
                End If
            Catch
                Exit Function
            End Try
            If Not DgvMstEmployeemutation.CurrentRow Is Nothing Then
                If Not DgvMstEmployeemutation.CurrentRow.IsNewRow Then
                    DgvMstEmployeemutation.Rows.Remove(DgvMstEmployeemutation.CurrentRow)
                End If
            End If
        ElseIf V_Tag = "ftabDataDetil_rekening" Then
            ' Rekening rows are deleted from the grid like the others, although adding on this tab
            ' calls Load_Bank instead of AddNew.
            Try
                If DgvMstEmployeeRekening.SelectedCells(0) Is Nothing Then
                End If
            Catch
                Exit Function
            End Try
            If Not DgvMstEmployeeRekening.CurrentRow Is Nothing Then
                If Not DgvMstEmployeeRekening.CurrentRow.IsNewRow Then
                    DgvMstEmployeeRekening.Rows.Remove(DgvMstEmployeeRekening.CurrentRow)
                End If
            End If
        End If
    End Function
    ''' <summary>
    ''' Moves DgvMstEmployee to its first row. When the ftabMain page at index 1 is selected and
    ''' DATA_ISLOCKED is not True, the move goes ahead only if uiMstEmployee_ConfirmSaveBeforeMove
    ''' returns True for V_Message. On any other page, or when the data is locked, the move goes
    ''' ahead without asking.
    ''' </summary>
    Private Function uiMstEmployee_First() As Boolean
        Dim V_Message As String = "Data has been changed. " & vbCrLf & "Save data changes before move to first record ?"
        Dim V_Tabs As Integer = CType(ftabMain, System.Windows.Forms.TabControl).SelectedIndex
        Dim m_Result As Boolean
        ' An empty grid has no row 0, so nothing is done.
        If DgvMstEmployee.Rows.Count <= 0 Then
        Else
            If V_Tabs = 1 Then
                If DATA_ISLOCKED = True Then
                    m_Result = True
                Else
                    m_Result = uiMstEmployee_ConfirmSaveBeforeMove(V_Message)
                End If
            Else
                m_Result = True
            End If
            If m_Result = True Then
                ' Setting CurrentCell to column 1, row 0 moves the grid's current row to the first
                ' record. uiMstEmployee_RefreshPosition is then called to update the form for the
                ' new position.
                DgvMstEmployee.CurrentCell = DgvMstEmployee.Item(1, 0)
                Call uiMstEmployee_RefreshPosition()
            End If
        End If
    End Function
#End Region
End Class
