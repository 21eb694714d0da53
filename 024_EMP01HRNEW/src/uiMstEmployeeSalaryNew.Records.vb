Imports System.Data.OleDb

Partial Public Class uiMstEmployeeSalaryNew
    Inherits uiBase

    'event declarations

    Private Function uiMstEmployeeSalary_Retrieve() As Boolean
        ' Receives the total row count from the "rows" column of the first returned row, not a
        ' page count. It stays 0 when the query returns nothing.
        Dim lngTotalPages As Integer = 0
        Dim criteria As String = ""
        Dim strRefParser As String = ""
        ' Never shown on screen. It only carries a combo's selected value in a TextBox, so the
        ' value can go through clsUtil.RefParser, which this method also calls with the txtSearch
        ' box.
        Dim tesdata As New TextBox
        Dim strcriteria As String = ""
        Dim strCategory As String = cboCategories.SelectedItem

        ' Cleared before the Try, so an early exit or a failed query leaves the grid empty instead
        ' of still showing the previous page.
        Me.tbl_MstEmployee.Clear()

        Try

            ' Page is taken from bnrow and passed to DataFillPage next to bnpage.Text. It is also
            ' the divisor when the page count is worked out at the end.
            Page = bnrow.Text
            ' A zero or negative value skips the query entirely, which also keeps the Mod and the
            ' division at the end from running with a zero divisor.
            If Page <= 0 Then
                Exit Try
            End If

            'kriteria
            strcriteria = List_Criteria


            'Search Data Equal
            If chkCategories.Checked = True Then
                ' Only the exact strings "ID", "NIK" and "NAME" pick a column; any other category
                ' adds no text condition even with chkCategories ticked. Every filter below joins
                ' the same way: the first is wrapped in parentheses alone, and later ones are
                ' appended with AND, so List_Criteria "a" plus an ID filter becomes "a AND  (…) ".
                If strCategory = "ID" Then
                    strRefParser = clsUtil.RefParser("employee_id", txtSearch)
                    If strcriteria = "" Then
                        strcriteria = " (" & strRefParser & ") "
                    Else
                        strcriteria = strcriteria & " AND  (" & strRefParser & ") "
                    End If

                End If

                If strCategory = "NIK" Then
                    strRefParser = clsUtil.RefParser("employee_personalid", txtSearch)
                    If strcriteria = "" Then
                        strcriteria = " (" & strRefParser & ") "
                    Else
                        strcriteria = strcriteria & " AND  (" & strRefParser & ") "
                    End If
                End If

                If strCategory = "NAME" Then
                    ' The name filter goes through RefParserLike, where ID and NIK use RefParser.
                    strRefParser = clsUtil.RefParserLike("employee_name", txtSearch)
                    If strcriteria = "" Then
                        strcriteria = " (" & strRefParser & ") "
                    Else
                        strcriteria = strcriteria & " AND  (" & strRefParser & ") "
                    End If
                End If
            End If


            If chkOffice.Checked = True Then
                ' Both branches leave the combo's value in tesdata. The same TextBox is reused by
                ' every combo filter below, and each one overwrites its Text before parsing.
                If cboOffice.SelectedValue = "0" Then
                    tesdata.Text = "0"
                Else
                    tesdata.Text = cboOffice.SelectedValue
                End If
                strRefParser = clsUtil.RefParser("office_id", tesdata)
                If strcriteria = "" Then
                    strcriteria = " (" & strRefParser & ") "
                Else
                    strcriteria = strcriteria & " AND  (" & strRefParser & ") "
                End If
            End If

            If chkDivision.Checked = True Then
                If cboDivision.SelectedValue = "0" Then
                    tesdata.Text = "0"
                Else
                    tesdata.Text = cboDivision.SelectedValue
                End If
                strRefParser = clsUtil.RefParser("division_id", tesdata)
                If strcriteria = "" Then
                    strcriteria = " (" & strRefParser & ") "
                Else
                    strcriteria = strcriteria & " AND  (" & strRefParser & ") "
                End If
            End If

            If chkDepartment.Checked = True Then
                If cboDepartment.SelectedValue = "0" Then
                    tesdata.Text = "0"
                Else
                    tesdata.Text = cboDepartment.SelectedValue
                End If
                strRefParser = clsUtil.RefParser("department_id", tesdata)
                If strcriteria = "" Then
                    strcriteria = " (" & strRefParser & ") "
                Else
                    strcriteria = strcriteria & " AND  (" & strRefParser & ") "
                End If
            End If

            If chkUnit.Checked = True Then
                If cboUnit.SelectedValue = "0" Then
                    tesdata.Text = "0"
                Else
                    tesdata.Text = cboUnit.SelectedValue
                End If
                strRefParser = clsUtil.RefParser("unit_id", tesdata)
                If strcriteria = "" Then
                    strcriteria = " (" & strRefParser & ") "
                Else
                    strcriteria = strcriteria & " AND  (" & strRefParser & ") "
                End If
            End If

            ' This condition is appended verbatim, without RefParser, so txtAdvSearch must already
            ' hold a valid condition expression. Blank or whitespace-only text adds nothing.
            If chkAdvSearch.Checked = True Then
                If Trim(txtAdvSearch.Text) <> "" Then
                    strRefParser = " " & txtAdvSearch.Text & " "
                    If strcriteria = "" Then
                        strcriteria = " (" & strRefParser & ") "
                    Else
                        strcriteria = strcriteria & " AND  (" & strRefParser & ") "
                    End If
                End If
            End If

            criteria = strcriteria

            'retrieve data
            DataFillPage(tbl_MstEmployee, "empMstEmployee_Selectnew", criteria, bnpage.Text, Page, _CHANNEL)
            ' Only the first row's "rows" value is read as the total.
            If tbl_MstEmployee.Rows.Count > 0 Then
                lngTotalPages = CType(tbl_MstEmployee.Rows(0)("rows"), Integer)
            End If
            DgvMstEmployee.DataSource = tbl_MstEmployee
            ' Example: 45 rows with Page 20 gives 45 Mod 20 = 5, so Floor(2.25) + 1 = 3 pages. 40
            ' rows gives 40 / 20 = 2, and no rows gives 0.
            bntotalPages.Text = IIf(lngTotalPages Mod Page > 0, Math.Floor(lngTotalPages / Page) + 1, lngTotalPages / Page)

            FormatToolbarList()

        Catch ex As Exception
            ' Errors are shown and swallowed. No return value is assigned anywhere in this method,
            ' so it yields False.
            MsgBox(ex.Message)
        End Try

    End Function


    ''' <summary>
    ''' Unpaged variant: fills tbl_MstEmployee from a different procedure with an empty criteria
    ''' string, so no search-panel filter is applied.
    ''' </summary>
    Private Function uiMstEmployeeSalary_Retrieve_() As Boolean
        Dim strSQL As String = ""
        Me.tbl_MstEmployee.Clear()

        Try
            Me.DataFill(tbl_MstEmployee, "empMstEmployee_Employeesalary", strSQL, "")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Function

    Private Function uiMstEmployeeSalary_Save() As Boolean
        Dim dsChanges, dsSave As New DataSet
        Dim i As Integer = 0

        'ID will be produced by new insereted record
        Dim data_id As Object = New Object
        Me.Cursor = Cursors.WaitCursor


        RaiseEvent FormBeforeSave(data_id)

        ' Each grid and binding is closed for editing first, so a cell still being typed in is
        ' committed and appears in GetChanges. GetChanges returns Nothing for a table with no
        ' changes.
        BindingContext(Me.tbl_MstEmployee_Temp).EndCurrentEdit()
        Dim tbl_MstEmployee_TempChanges As DataTable = Me.tbl_MstEmployee_Temp.GetChanges

        DgvMstEmployeesalary.EndEdit()
        BindingContext(Me.tbl_MstEmployeesalary).EndCurrentEdit()
        Dim tbl_MstEmployeesalaryChanges As DataTable = Me.tbl_MstEmployeesalary.GetChanges

        DgvMstEmployeeRekening.EndEdit()
        BindingContext(Me.tbl_MstEmployeerekening).EndCurrentEdit()
        Dim tbl_MstEmployeerekeningChanges As DataTable = Me.tbl_MstEmployeerekening.GetChanges

        Dim oSaveResult As FormSaveResult
        ' Uses Or rather than OrElse, so all three tests run. Any single non-Nothing change set
        ' triggers a save, but the header changes are never added to the dataset that is sent.
        If Not (tbl_MstEmployee_TempChanges Is Nothing) _
            Or Not (tbl_MstEmployeesalaryChanges Is Nothing) _
            Or Not (tbl_MstEmployeerekeningChanges Is Nothing) _
        Then

            Dim rst As Boolean
            Try


                ' Assumes OpenRowMaster loaded a header row. With an empty header table this
                ' throws and ends in the SaveError branch.
                Dim rowstate As DataRowState = Me.tbl_MstEmployee_Temp.Rows(0).RowState
                data_id = Me.tbl_MstEmployee_Temp.Rows(0)("employee_id")

                'Detil================
                If Not tbl_MstEmployeesalaryChanges Is Nothing Then

                    ' Walks the bound table, not the change copy taken above, and stamps the
                    ' header's employee_id onto every newly added row.
                    For i = 0 To tbl_MstEmployeesalary.Rows.Count - 1
                        If Me.tbl_MstEmployeesalary.Rows(i).RowState = DataRowState.Added Then
                            Me.tbl_MstEmployeesalary.Rows(i)("employee_id") = data_id
                        End If
                    Next

                    ' A table from GetChanges belongs to no DataSet, so it can be added here. It
                    ' is then renamed to the table name handed to the service.
                    dsSave.Tables.Add(tbl_MstEmployeesalaryChanges)
                    dsSave.Tables(dsSave.Tables.Count - 1).TableName = "tbl_MstEmployeeSalary_Temp"
                End If

                'Detil================
                If Not tbl_MstEmployeerekeningChanges Is Nothing Then

                    For i = 0 To tbl_MstEmployeerekening.Rows.Count - 1
                        If Me.tbl_MstEmployeerekening.Rows(i).RowState = DataRowState.Added Then
                            Me.tbl_MstEmployeerekening.Rows(i)("employee_id") = data_id
                        End If
                    Next

                    dsSave.Tables.Add(tbl_MstEmployeerekeningChanges)
                    dsSave.Tables(dsSave.Tables.Count - 1).TableName = "tbl_MstEmployeerekening_Temp"
                End If

                rst = wsDataset.uiMstEmployeeSalary_Save(dsSave, data_id, UserName)

                If rst = False Then
                    ' A False result is turned into an exception, so it takes the same catch path,
                    ' message and SaveError result as a thrown error.
                    Throw New Exception("Cannot Save Data")
                Else
                    oSaveResult = uiBase.FormSaveResult.SaveSuccess
                End If

                If rst = True Then
                    ' The saved rows are read back, so they are no longer sent again as changes.
                    uiMstEmployeeSalary_OpenRowDetil(data_id, Nothing)
                    ' Each reload swaps in a new table instance from the service. These loaders
                    ' never use their connection argument, so Nothing is accepted.
                    uiMstEmployeeSalary_OpenRowRekening(data_id, Nothing)
                    MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            Catch ex As Exception

                oSaveResult = uiBase.FormSaveResult.SaveError
                MessageBox.Show("Data Cannot Be Saved" + vbNewLine + ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)

            Finally

            End Try

        Else

            ' None of the three tables changed. This still counts as success for the return value
            ' below.
            oSaveResult = uiBase.FormSaveResult.Nochanges

            If True Then

                MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

        End If

        'event FormAfterSave
        RaiseEvent FormAfterSave(data_id, oSaveResult)
        Me.Cursor = Cursors.Arrow
        ' True for SaveSuccess and Nochanges, and False only for SaveError. Every branch above
        ' assigns oSaveResult before this point.
        Return oSaveResult <> uiBase.FormSaveResult.SaveError
    End Function

    Private Function uiMstEmployeeSalary_Print() As Boolean

    End Function

    Private Function uiMstEmployeeSalary_Delete() As Boolean
        Dim strMessage As String = ""
        Dim rowID As Object = New Object
        Me.Cursor = Cursors.WaitCursor
        ' rowID is a fresh Object handed ByRef to both delete events. The delete itself uses the
        ' id read from the grid, not this value.
        RaiseEvent FormBeforeDelete(rowID)
        Me.Cursor = Cursors.WaitCursor

        If DgvMstEmployee.CurrentRow Is Nothing Then
            'no action needed
        Else
            strMessage = MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            ' The answer is a DialogResult stored in a String. DialogResult.Yes and
            ' MsgBoxResult.Yes share the same number, so the comparison holds for a Yes answer.
            If strMessage = MsgBoxResult.Yes Then
                uiMstEmployeeSalary_DeleteRow(DgvMstEmployee.CurrentRow.Index)

            End If
        End If

        RaiseEvent FormAfterDelete(rowID)
        Me.Cursor = Cursors.Arrow

    End Function

    Private Function uiMstEmployeeSalary_DeleteRow(ByVal rowIndex As Integer) As Boolean
        Dim dbConn As New OleDbConnection(DSN)
        Dim employee_id As String
        ' The deleted employee is whichever row of DgvMstEmployee is at rowIndex, read from its
        ' employee_id cell.
        employee_id = DgvMstEmployee.Rows(rowIndex).Cells("employee_id").Value

        Try


            'Master
            wsDataset.uiMstEmployeeSalary_DeleteRow(employee_id)

            ' The service delete runs first; if it throws, the catch blocks leave the local row in
            ' place. Otherwise another employee is opened, so the detail tabs never show the
            ' deleted one. Rows are removed through DefaultView because the grid index follows the
            ' view's order, which can differ from Rows after sorting.
            If DgvMstEmployee.Rows.Count > 1 Then
                ' First row: index 1 is opened, then index 0 is removed, so the next employee ends
                ' up at index 0. Last row: the previous employee is opened before removal.
                If rowIndex = 0 Then
                    Dim i As Integer = rowIndex + 1
                    uiMstEmployeeSalary_OpenRow(i)
                    tbl_MstEmployee.Rows.Remove(tbl_MstEmployee.DefaultView(rowIndex).Row)
                ElseIf rowIndex = DgvMstEmployee.Rows.Count - 1 Then
                    Dim i As Integer = rowIndex - 1
                    uiMstEmployeeSalary_OpenRow(i)
                    tbl_MstEmployee.Rows.Remove(tbl_MstEmployee.DefaultView(rowIndex).Row)
                Else
                    ' Middle row: removal comes first, so the following employee slides into
                    ' rowIndex. Deleting index 2 of 5 opens what was index 3.
                    tbl_MstEmployee.Rows.Remove(tbl_MstEmployee.DefaultView(rowIndex).Row)
                    uiMstEmployeeSalary_OpenRow(rowIndex)
                End If
            Else
                ' This was the only row, so there is nothing to open and the header is emptied
                ' instead.
                tbl_MstEmployee_Temp.Clear()
                tbl_MstEmployee.Rows.Remove(tbl_MstEmployee.DefaultView(rowIndex).Row)
            End If


        Catch oleExcep As OleDb.OleDbException
            MessageBox.Show(oleExcep.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
        End Try

    End Function

    Private Function uiMstEmployeeSalary_OpenRow(ByVal rowIndex As Integer) As Boolean
        Dim dbConn As New OleDbConnection(DSN)
        ' The key is read outside the Try, so an invalid rowIndex throws straight to the caller.
        Dim sPK As String = DgvMstEmployee.Rows(rowIndex).Cells("employee_id").Value

        Me.Cursor = Cursors.WaitCursor

        RaiseEvent FormBeforeOpenRow(sPK)

        Try
            ' Header, salary and bank accounts load in this order, and an exception in one skips
            ' the loaders after it. The before and after events are still raised, and True is
            ' returned even when loading failed.
            uiMstEmployeeSalary_OpenRowMaster(sPK, dbConn)
            uiMstEmployeeSalary_OpenRowDetil(sPK, dbConn)
            uiMstEmployeeSalary_OpenRowRekening(sPK, dbConn)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Master Employee Salary: uiMstEmployeeSalary_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
        End Try

        RaiseEvent FormAfterOpenRow(sPK)
        Me.Cursor = Cursors.Arrow
        Return True
    End Function

    Private Function uiMstEmployeeSalary_OpenRowMaster(ByVal employee_id As String, ByVal dbConn As OleDbConnection) As Boolean
        Dim ds As New DataSet
        ' The header is shown read-only: its row comes in unchanged, so only the grids count as changes.
        Me.tbl_MstEmployee_Temp.Clear()
        wsDataset.uiMstEmployeeSalary_OpenRowHeader(ds, employee_id, UserName, UserNameweb, UserPassword)
        ' Load fills the existing table instance, so controls bound to tbl_MstEmployee_Temp keep
        ' their binding. The grid loaders below replace their table instead.
        tbl_MstEmployee_Temp.Load(ds.Tables(0).CreateDataReader())
        tbl_MstEmployee_Temp.AcceptChanges()
        Return True
    End Function

    Private Function uiMstEmployeeSalary_OpenRowDetil(ByVal employee_id As String, ByVal dbConn As OleDbConnection) As Boolean
        Dim ds As New DataSet
        fLoadingIndicator.SetMessage("Loading Open Data Master")
        fLoadingIndicator.Refresh()

        'clear all rows
        Me.tbl_MstEmployeesalary.Clear()

        Try
            wsDataset.uiMstEmployeeSalary_OpenRowDetil(ds, employee_id)
            ' The field now points to the service's table, so Save's BindingContext and GetChanges
            ' calls work on this instance. The Clear above only emptied the old one.
            tbl_MstEmployeesalary = ds.Tables("tbl_MstEmployeesalary")
            DgvMstEmployeesalary.DataSource = tbl_MstEmployeesalary
        Catch ex As Exception
            ' Re-thrown with the method name prefixed, so OpenRow's message box shows where
            ' loading stopped.
            Throw New Exception("Master Employee Salary: uiMstEmployeeSalary_OpenRowDetil()" & vbNewLine & ex.Message)
        End Try

    End Function

    Private Function uiMstEmployeeSalary_OpenRowRekening(ByVal employee_id As String, ByVal dbConn As OleDbConnection) As Boolean
        Dim ds As New DataSet
        fLoadingIndicator.SetMessage("Loading Open Data Master")
        fLoadingIndicator.Refresh()

        'clear all rows
        Me.tbl_MstEmployeerekening.Clear()

        Try
            wsDataset.uiMstEmployeeSalary_OpenRowRekening(ds, employee_id)
            ' Same swap as the salary loader: both the field and the grid move to the table from
            ' the service's DataSet.
            tbl_MstEmployeerekening = ds.Tables("tbl_MstEmployeerekening")
            DgvMstEmployeeRekening.DataSource = tbl_MstEmployeerekening
        Catch ex As Exception
            Throw New Exception("Master Employee Salary: uiMstEmployeerekening_OpenRowDetil()" & vbNewLine & ex.Message)
        End Try

    End Function

    Private Function uiMstEmployeeSalary_RowDetilAdd() As Boolean
        ' Reset before the picker for the active tab opens. A tab name other than the two below
        ' does nothing.
        bolCancelNewDialog = False

        Select Case ftabDataDetil.SelectedTab.Name

            Case "ftabDataDetil_Detil"
                Call Load_Component()
            Case "ftabDataDetil_Rekening"
                Call Load_Bank()


        End Select
    End Function

    Private Function uiMstEmployeeSalary_RowDetilDelete() As Boolean

        Select Case ftabDataDetil.SelectedTab.Name

            Case "ftabDataDetil_Detil"
                Try
                    ' Reading item 0 of an empty SelectedCells collection throws, and the catch
                    ' turns that into leaving the Select without deleting.
                    If DgvMstEmployeesalary.SelectedCells.Item(0) Is Nothing Then
                        'no action needed
                    End If
                Catch exNoSelectedCellsAtAll As Exception
                    Exit Select
                End Try

                If Not DgvMstEmployeesalary.CurrentRow Is Nothing Then
                    ' The grid's new-row placeholder cannot be removed. Removing a bound row goes
                    ' through its binding to the table, so a row loaded from the service shows up
                    ' as a deletion in GetChanges at the next save.
                    If Not DgvMstEmployeesalary.CurrentRow.IsNewRow Then
                        DgvMstEmployeesalary.Rows.Remove(DgvMstEmployeesalary.CurrentRow)
                    End If
                End If

            Case "ftabDataDetil_Rekening"
                Try
                    If DgvMstEmployeeRekening.SelectedCells.Item(0) Is Nothing Then
                        'no action needed
                    End If
                Catch exNoSelectedCellsAtAll As Exception
                    Exit Select
                End Try

                If Not DgvMstEmployeeRekening.CurrentRow Is Nothing Then
                    If Not DgvMstEmployeeRekening.CurrentRow.IsNewRow Then
                        DgvMstEmployeeRekening.Rows.Remove(DgvMstEmployeeRekening.CurrentRow)
                    End If
                End If

        End Select

    End Function


    Private Function uiMstEmployeeSalary_First() As Boolean
        Dim sPrompt = "Data has been changed. " & vbNewLine & _
                      "Save data changes before move to first record ?"
        Dim isOkToMove As Boolean
        Dim activeMainTab As Integer = ftabMain.SelectedIndex

        If DgvMstEmployee.Rows.Count <= 0 Then

        Else
            ' The user is asked to save first only on main tab 1, and only while DATA_ISLOCKED is
            ' False. ConfirmSaveBeforeMove's result then decides whether the move happens; on
            ' other tabs the move is always allowed.
            If activeMainTab = 1 Then
                If DATA_ISLOCKED Then
                    isOkToMove = True
                Else
                    isOkToMove = uiMstEmployeeSalary_ConfirmSaveBeforeMove(sPrompt)
                End If
            Else
                isOkToMove = True
            End If
            If isOkToMove Then
                ' Setting CurrentCell to column 1 of the target row moves the grid selection, and
                ' RefreshPosition then reloads that row's details.
                Me.DgvMstEmployee.CurrentCell = DgvMstEmployee.Item(1, 0)
                uiMstEmployeeSalary_RefreshPosition()
            End If
        End If
    End Function

    Private Function uiMstEmployeeSalary_Prev() As Boolean
        Dim sPrompt = "Data has been changed. " & vbNewLine & _
                      "Save data changes before move to previous record ?"
        Dim isOkToMove As Boolean
        Dim activeMainTab As Integer = ftabMain.SelectedIndex

        If DgvMstEmployee.Rows.Count <= 0 Then
            'no data
        Else
            If activeMainTab = 1 Then
                If DATA_ISLOCKED Then
                    isOkToMove = True
                Else
                    isOkToMove = uiMstEmployeeSalary_ConfirmSaveBeforeMove(sPrompt)
                End If
            Else
                isOkToMove = True
            End If
            If isOkToMove Then
                ' On the first row nothing moves, even though the save prompt may already have
                ' been shown.
                If DgvMstEmployee.CurrentCell.RowIndex > 0 Then
                    DgvMstEmployee.CurrentCell = DgvMstEmployee.Item(1, _
                            DgvMstEmployee.CurrentCell.RowIndex - 1)
                    uiMstEmployeeSalary_RefreshPosition()
                End If
            End If
        End If
    End Function

    Private Function uiMstEmployeeSalary_Next() As Boolean
        Dim sPrompt = "Data has been changed. " & vbNewLine & _
                      "Save data changes before move to next record ?"
        Dim isOkToMove As Boolean
        Dim activeMainTab As Integer = ftabMain.SelectedIndex

        If DgvMstEmployee.Rows.Count <= 0 Then
            'no data
        Else
            If activeMainTab = 1 Then
                If DATA_ISLOCKED Then
                    isOkToMove = True
                Else
                    isOkToMove = uiMstEmployeeSalary_ConfirmSaveBeforeMove(sPrompt)
                End If
            Else
                isOkToMove = True
            End If
            If isOkToMove Then
                ' On the last row nothing moves, even though the save prompt may already have been
                ' shown.
                If DgvMstEmployee.CurrentCell.RowIndex < DgvMstEmployee.Rows.Count - 1 Then
                    DgvMstEmployee.CurrentCell = DgvMstEmployee.Item(1, _
                        DgvMstEmployee.CurrentCell.RowIndex + 1)
                    uiMstEmployeeSalary_RefreshPosition()
                End If
            End If
        End If
    End Function

    Private Function uiMstEmployeeSalary_Last() As Boolean
        Dim sPrompt = "Data has been changed. " & vbNewLine & _
                      "Save data changes before move to next record ?"
        Dim isOkToMove As Boolean
        Dim activeMainTab As Integer = ftabMain.SelectedIndex

        If DgvMstEmployee.Rows.Count <= 0 Then
            'no data
        Else
            If activeMainTab = 1 Then
                If DATA_ISLOCKED Then
                    isOkToMove = True
                Else

                    isOkToMove = uiMstEmployeeSalary_ConfirmSaveBeforeMove(sPrompt)

                End If
            Else
                isOkToMove = True
            End If
            If isOkToMove Then
                Me.DgvMstEmployee.CurrentCell = DgvMstEmployee.Item(1, _
                    DgvMstEmployee.Rows.Count - 1)
                uiMstEmployeeSalary_RefreshPosition()
            End If
        End If
    End Function

    Private Function uiMstEmployeeSalary_RefreshPosition() As Boolean
        Dim activeMainTab As Integer = ftabMain.SelectedIndex
        If activeMainTab = 1 Then
            ' Details are reloaded only while main tab 1 is active. CurrentRow must be set, which
            ' the navigation methods ensure by setting CurrentCell before calling this.
            uiMstEmployeeSalary_OpenRow(DgvMstEmployee.CurrentRow.Index)
        End If

    End Function

End Class
