' Runs a two-tab employee incentive screen. The list tab shows tbl_MstEmployee in DgvMstEmployee.
' A row is opened on the data tab by a double-click, a tab switch or a jump to the last row, and
' that fills in its organisation names and incentive detail rows. Before the position moves,
' pending edits in tbl_MstEmployee_Temp and tbl_Insentif are found by size and modified-row
' checks, and the user is offered a save. The detail grid's current row is checked against a
' payroll lookup on the wsDataset service, organisation ids are turned into display names through
' cached lists, and the list-tab search combos cascade from office to division to department.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Partial Public Class uiMstEmployeeinsentif
    Inherits uiBase

    ''' <summary>
    ''' Jumps the employee grid to its last row and, on the data tab, reopens that row. On the list
    ''' tab, or when DATA_ISLOCKED is set, the move happens without asking; otherwise
    ''' uiMstinsentif_ConfirmSaveBeforeMove decides, and a Cancel there leaves the current row in
    ''' place. An empty grid does nothing at all.
    ''' </summary>
    Private Function uiMstinsentif_Last() As Boolean
        Dim Message As String = "Data has been changed. " & vbNewLine & "Save data changes before move to next record ?"
        Dim MoveOK As Boolean
        Dim selectedTabPage As Integer
        selectedTabPage = ftabMain.SelectedIndex
        If DgvMstEmployee.Rows.Count > 0 Then
            If selectedTabPage = TabPageType.TabPageData Then
                If DATA_ISLOCKED Then
                    MoveOK = True
                Else
                    MoveOK = uiMstinsentif_ConfirmSaveBeforeMove(Message)
                End If
            Else
                MoveOK = True
            End If
            If MoveOK Then
                ' Column 1 of the last row becomes the current cell, so with 5 rows this selects
                ' Item(1, 4). The grid throws when CurrentCell is set to a cell in a hidden
                ' column, so column 1 must stay visible.
                DgvMstEmployee.CurrentCell = DgvMstEmployee.Item(1, DgvMstEmployee.Rows.Count - 1)
                uiMstinsentif_RefreshPosition()
            End If
        End If
    End Function

    ''' <summary>
    ''' Reloads the data tab from the grid's current row so the detail view follows the grid
    ''' position; on the list tab nothing is reloaded. CurrentRow must not be Nothing here, because
    ''' its Index is read directly.
    ''' </summary>
    Private Function uiMstinsentif_RefreshPosition() As Boolean
        Dim selectedTabPage As Integer
        selectedTabPage = ftabMain.SelectedIndex
        If selectedTabPage = TabPageType.TabPageData Then
            uiMstinsentif_OpenRow((DgvMstEmployee.CurrentRow.Index))
        End If
    End Function
    ''' <summary>
    ''' Returns True when the caller may leave the current record and False when it must stay.
    ''' Unchanged data passes without a prompt. Changed data brings up a Yes/No/Cancel question: Yes
    ''' saves, No moves on without saving, and Cancel keeps the record.
    ''' </summary>
    Private Function uiMstinsentif_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean
        Dim MoveOK As Boolean
        Dim DataDetil As DataTable
        Dim DataRelasi As DataTable
        Dim myConnection As New OleDbConnection(DSN)
        Dim trans As OleDbTransaction
        Dim CurrentID As Object
        Dim v As Integer
        Dim result As DialogResult
        Dim RowState As DataRowState
        Dim SaveResult As FormSaveResult
        v = 0
        CurrentID = New Object
        MoveOK = True
        Dim VisibleCtr As Boolean = False
        ' Ending the current edit on both binding managers pushes any half-typed values into the
        ' tables, so the size and GetChanges checks below see them.
        Me.BindingContext(tbl_MstEmployee_Temp).EndCurrentEdit()
        Me.BindingContext(tbl_Insentif).EndCurrentEdit()

        ' A change is detected by comparing each table's current size against the sizes stored in
        ' tbl_MstEmployee_Temp_Size and tbl_Insentif_Size. When both match and no row is modified,
        ' the move is allowed without asking.
        If clsUtil.GetDataTableSize(tbl_MstEmployee_Temp) = tbl_MstEmployee_Temp_Size And tbl_MstEmployee_Temp.GetChanges(DataRowState.Modified) Is Nothing And clsUtil.GetDataTableSize(tbl_Insentif) = tbl_Insentif_Size And tbl_Insentif.GetChanges(DataRowState.Modified) Is Nothing Then
            VisibleCtr = False
            Return True
        Else
            VisibleCtr = True
        End If

        If Not DgvMstEmployee.CurrentCell Is Nothing Or VisibleCtr = True Then
            Me.BindingContext(tbl_MstEmployee_Temp).EndCurrentEdit()
            ' GetChanges returns Nothing when the table has no added, deleted or modified rows,
            ' and the test below relies on that.
            DataDetil = tbl_MstEmployee_Temp.GetChanges()

            ' The detail grid's open cell edit is committed before the binding edit is ended, so a
            ' value still being typed in a cell counts as a change.
            DgvMstabsen.EndEdit()
            Me.BindingContext(tbl_Insentif).EndCurrentEdit()
            DataRelasi = tbl_Insentif.GetChanges()

            ' The prompt appears only when at least one table has real row changes. A size
            ' difference with no changed rows reaches the Else branch, and the move is allowed.
            If Not (DataDetil Is Nothing) Or Not (DataRelasi Is Nothing) Then
                result = MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Select Case result
                    Case Windows.Forms.DialogResult.Yes
                        ' The rows are saved as the Save button saves them, through the service.
                        uiMstinsentif_Save()
                        ' The function returns True as soon as the save call returns, so the
                        ' caller goes ahead with the move after the save.
                        Return True
                        Dim currentRow As Integer
                        RaiseEvent FormBeforeSave(CurrentID)
                        myConnection.Open()
                        trans = myConnection.BeginTransaction()
                        Try
                            RowState = tbl_MstEmployee_Temp.Rows(0).RowState
                            CurrentID = tbl_MstEmployee_Temp.Rows(0).Item("employee_id")
                            If Not (DataRelasi Is Nothing) Then
                                For v = 0 To tbl_Insentif.Rows.Count - 1
                                    If tbl_Insentif.Rows(v).RowState = DataRowState.Added Then
                                        tbl_Insentif.Rows(v).Item("employee_id") = CurrentID
                                    End If
                                Next
                                MoveOK = uiMstAbsen_SaveDetil(myConnection, trans, CurrentID, DataRelasi, RowState)
                                If MoveOK = False Then Throw New Exception("Cannot Save Detil Data")
                                tbl_Insentif.AcceptChanges()
                            End If

                            trans.Commit()
                            If RowState = DataRowState.Added Then
                                tbl_MstEmployee.Merge(tbl_MstEmployee_Temp)
                                Me.BindingContext(tbl_MstEmployee).Position = Me.BindingContext(tbl_MstEmployee).Count
                            ElseIf RowState = DataRowState.Modified Then
                                currentRow = Me.BindingContext(tbl_MstEmployee).Position
                                tbl_MstEmployee.Rows.Remove(CType(Me.BindingContext(tbl_MstEmployee).Current, DataRowView).Row)
                                tbl_MstEmployee.Merge(tbl_MstEmployee_Temp)
                                Me.BindingContext(tbl_MstEmployee).Position = Me.BindingContext(tbl_MstEmployee).Count
                            End If
                            SaveResult = FormSaveResult.SaveSuccess
                            MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            MoveOK = True
                        Catch ex As Exception
                            If Not trans.Connection Is Nothing Then trans.Rollback()
                            SaveResult = FormSaveResult.SaveError
                            MessageBox.Show("Data Cannot Be Saved" & vbCrLf & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            MoveOK = False
                        Finally
                            myConnection.Close()
                        End Try
                        RaiseEvent FormAfterSave(CurrentID, SaveResult)
                        Return MoveOK
                    Case Windows.Forms.DialogResult.No
                        ' No leaves the pending rows in the tables untouched and lets the move go
                        ' ahead.
                        MoveOK = True
                        Return MoveOK
                    Case Windows.Forms.DialogResult.Cancel
                        ' Cancel sets False and falls through to the final Return, so the caller
                        ' keeps the current row.
                        MoveOK = False
                    Case Else
                End Select
            Else
                MoveOK = True

            End If
        End If

        Return MoveOK
    End Function
    ''' <summary>
    ''' Asks the wsDataset service about payroll for a year, month and department. The Integer
    ''' result is narrowed to Boolean, so any nonzero value becomes True and zero becomes False.
    ''' </summary>
    Private Function Getpayroll(ByVal tahun As String, ByVal bulan As String, ByVal department_id As String) As Boolean
        Dim result As Integer = wsDataset.Getpayroll(tahun, bulan, department_id)
        Return result
    End Function
    ''' <summary>
    ''' Uses the same Integer-to-Boolean narrowing as Getpayroll, keyed by year, month and
    ''' employee_personalid.
    ''' </summary>
    Private Function Getblth(ByVal tahun As String, ByVal bulan As String, ByVal employee_personalid As String) As Boolean
        Dim result As Integer = wsDataset.Getblth(tahun, bulan, employee_personalid)
        Return result
    End Function


    ''' <summary>
    ''' Checks the detail grid's current row and returns True when the row must be refused, after
    ''' showing the reason as a warning; False means the row passed. Every failed check throws so
    ''' that it reaches the single Catch, which means the first failing check decides the message.
    ''' </summary>
    Private Function uiMstinsentif_FormError() As Boolean
        Dim Bulan As String
        Dim Tahun As String
        Dim SelectedData As DataGridViewSelectedRowCollection = Nothing
        Dim y As Integer
        Try
            Dim Err_Message As String = ""
            Dim SameData As Boolean = False
            SelectedData = DgvMstabsen.SelectedRows
            ' Month and year come from the current row's "bulan" and "tahun" cells. A missing
            ' current row, or a value that cannot become a String, throws here and is reported
            ' through the same Catch.
            Bulan = DgvMstabsen.Rows(DgvMstabsen.CurrentRow.Index).Cells.Item("bulan").Value
            Tahun = DgvMstabsen.Rows(DgvMstabsen.CurrentRow.Index).Cells.Item("tahun").Value
            ' Getpayroll's Boolean comes back as an Integer, with True turning into -1 and False
            ' into 0. So y <> 0 means the service returned nonzero for this year, month and the
            ' department in obj_Department_id.
            y = Getpayroll(Tahun, Bulan, obj_Department_id.Text)
            ' The payroll check runs before the blank checks, so a row with an empty year or month
            ' is still sent to the service first.
            If y <> 0 Then
                Err_Message = "Data sudah Posting" & vbNewLine
                Throw New Exception(Err_Message)
            End If
            ' SetError attaches the message to the whole detail grid, not to a single cell.
            If DgvMstabsen.Rows(DgvMstabsen.CurrentRow.Index).Cells.Item("tahun").Value = "" Then
                Err_Message = "Tahun harus diisi  !!!"
                objFormError.SetError(DgvMstabsen, Err_Message)
                Throw New Exception(Err_Message)
            End If

            If DgvMstabsen.Rows(DgvMstabsen.CurrentRow.Index).Cells.Item("bulan").Value = "" Then
                Err_Message = "Bulan harus diisi"
                objFormError.SetError(DgvMstabsen, Err_Message)
                Throw New Exception(Err_Message)
            End If

        Catch ex As Exception
            ' The warning is shown, and returning True tells the caller that the row failed.
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return True
        End Try
        Return False
    End Function
    Private Sub uiMstEmployeeinsentif_FormAfterSave(ByRef id As Object, ByVal result As uiBase.FormSaveResult) Handles Me.FormAfterSave
    End Sub

    ''' <summary>
    ''' Prepares the form on load. It reads host parameters, builds the month and year lists for the
    ''' detail grid's combo columns, binds the employee grid, applies program settings and sets the
    ''' list-tab toolbar state. Any exception is shown as an error, and the setup steps after it are
    ''' skipped.
    ''' </summary>
    Private Sub uiMstEmployeeinsentif_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The disabled tab page is removed before anything else, so the tab control shows only the
        ' remaining pages.
        ftabMain.TabPages.Remove(ftabMain_Disabled)
        Dim mstDefaultParam As New Collection
        Dim tblTempBulan As New DataTable
        Dim tblTempTahun As New DataTable
        Dim drBulan As DataRow
        Try
            ' Host parameters are read only when a Browser is present; otherwise _PROGID,
            ' _SESSIONID and the company fields keep their previous values.
            If Not Browser Is Nothing Then
                mstDefaultParam = GetParameterCollection(Parameter)
                _PROGID = GetValueFromParameter(mstDefaultParam, "PROGID")
                _SESSIONID = GetValueFromParameter(mstDefaultParam, "SESSIONID")
                _company = GetValueFromParameter(mstDefaultParam, "company")
                _company_CANBE_CHANGED = GetBolValueFromParameter(mstDefaultParam, "company_CANBE_CHANGED")
                _company_CANBE_BROWSED = GetBolValueFromParameter(mstDefaultParam, "company_CANBE_BROWSED")
            End If

            ' In the month lookup, "bulan" holds the month number as text ("1" to "12") and "name"
            ' holds the name shown in the combo.
            tblTempBulan.Clear()
            tblTempBulan.Columns.Add("bulan")
            tblTempBulan.Columns.Add("name")
            drBulan = tblTempBulan.NewRow : drBulan.Item("bulan") = "1" : drBulan.Item("name") = "Januari" : tblTempBulan.Rows.Add(drBulan)
            drBulan = tblTempBulan.NewRow : drBulan.Item("bulan") = "2" : drBulan.Item("name") = "Februari" : tblTempBulan.Rows.Add(drBulan)
            drBulan = tblTempBulan.NewRow : drBulan.Item("bulan") = "3" : drBulan.Item("name") = "Maret" : tblTempBulan.Rows.Add(drBulan)
            drBulan = tblTempBulan.NewRow : drBulan.Item("bulan") = "4" : drBulan.Item("name") = "April" : tblTempBulan.Rows.Add(drBulan)
            drBulan = tblTempBulan.NewRow : drBulan.Item("bulan") = "5" : drBulan.Item("name") = "Mei" : tblTempBulan.Rows.Add(drBulan)
            drBulan = tblTempBulan.NewRow : drBulan.Item("bulan") = "6" : drBulan.Item("name") = "Juni" : tblTempBulan.Rows.Add(drBulan)
            drBulan = tblTempBulan.NewRow : drBulan.Item("bulan") = "7" : drBulan.Item("name") = "Juli" : tblTempBulan.Rows.Add(drBulan)
            drBulan = tblTempBulan.NewRow : drBulan.Item("bulan") = "8" : drBulan.Item("name") = "Agustus" : tblTempBulan.Rows.Add(drBulan)
            drBulan = tblTempBulan.NewRow : drBulan.Item("bulan") = "9" : drBulan.Item("name") = "September" : tblTempBulan.Rows.Add(drBulan)
            drBulan = tblTempBulan.NewRow : drBulan.Item("bulan") = "10" : drBulan.Item("name") = "Oktober" : tblTempBulan.Rows.Add(drBulan)
            drBulan = tblTempBulan.NewRow : drBulan.Item("bulan") = "11" : drBulan.Item("name") = "Nopember" : tblTempBulan.Rows.Add(drBulan)
            drBulan = tblTempBulan.NewRow : drBulan.Item("bulan") = "12" : drBulan.Item("name") = "Desember" : tblTempBulan.Rows.Add(drBulan)

            tblTempTahun.Clear()
            tblTempTahun.Columns.Add("tahun")
            tblTempTahun.Columns.Add("thn")
            Dim i As Integer
            Dim tahun As Integer = 2012
            ' The year range runs from 2012 through the year after the current one, inclusive, so
            ' one future year is always offered.
            For i = tahun To Date.Now.Year + 1
                drBulan = tblTempTahun.NewRow : drBulan.Item("tahun") = i : drBulan.Item("thn") = i : tblTempTahun.Rows.Add(i)
            Next

            ' The list grid binds tbl_MstEmployee directly, so rows later filled into that table
            ' show up without rebinding.
            DgvMstEmployee.DataSource = tbl_MstEmployee 'Binding table

            '====================================MERGE PROGRAM PARAMETER========================================
            If Not Browser Is Nothing And (Me.Name = "MainControl") Or Browser Is Nothing And Application.ProductName <> "TransBrowser" Then
                MergeProgramSetting(_PROGID)
            End If
            '====================================MERGE PROGRAM PARAMETER========================================

            'General Rule Setup
            wsDataset.Url = ServiceUrl
            FormatToolbarList()

            If Not Browser Is Nothing And (Me.Name = "MainControl") Or Browser Is Nothing And Application.ProductName <> "TransBrowser" Then
                ' Page comes from settings only under that condition; otherwise bnrow shows Page's
                ' existing value.
                Page = GetSetting("page")
            End If
            bnrow.Text = CType(Page, String)

            InitLayoutUI()
            BindingStop()
            BindingStart()

            'General Rule for Master
            tbtnSave.Enabled = False
            ' The starting toolbar matches the list-tab state set in
            ' ftabMain_SelectedIndexChanged: only Load and Query are enabled.
            tbtnDel.Enabled = False
            tbtnLoad.Enabled = True
            tbtnRowAdd.Enabled = False
            tbtnRowDel.Enabled = False
            tbtnQuery.Enabled = True

            If Not Browser Is Nothing And (Me.Name = "MainControl") Or Browser Is Nothing And Application.ProductName <> "TransBrowser" Then
                ' The detail grid's "bulan" and "tahun" columns become combos fed by the two
                ' tables built above. The "bulan" combo shows the month name but stores the
                ' number.
                CreateDataGridViewComboBinding(DgvMstabsen, "bulan", "bulan", "name", tblTempBulan)
                CreateDataGridViewComboBinding(DgvMstabsen, "tahun", "tahun", "tahun", tblTempTahun)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Switches the toolbar to suit the selected tab: the list tab allows Load and Query only,
    ''' while the data tab allows Save and adding or deleting rows. The active page gets WhiteSmoke
    ''' and the other page gets Gainsboro.
    ''' </summary>
    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged
        Select Case ftabMain.SelectedIndex
            Case TabPageType.TabPageList
                tbtnSave.Enabled = False
                tbtnDel.Enabled = False
                tbtnLoad.Enabled = True
                tbtnQuery.Enabled = True
                tbtnRowAdd.Enabled = False
                tbtnRowDel.Enabled = False

                ftabMain.TabPages(0).BackColor = Color.WhiteSmoke
                ftabMain.TabPages(1).BackColor = Color.Gainsboro


            Case TabPageType.TabPageData
                tbtnSave.Enabled = True
                tbtnDel.Enabled = False
                tbtnLoad.Enabled = False
                tbtnQuery.Enabled = False
                tbtnRowAdd.Enabled = True
                tbtnRowDel.Enabled = True

                ftabMain.TabPages(0).BackColor = Color.Gainsboro
                ftabMain.TabPages(1).BackColor = Color.WhiteSmoke

                ' Entering the data tab opens the selected employee row, or starts a new record
                ' when the list has no current row.
                If Not DgvMstEmployee.CurrentRow Is Nothing Then
                    uiMstinsentif_OpenRow((DgvMstEmployee.CurrentRow.Index))
                Else
                    uiMstinsentif_NewData()
                End If

        End Select
    End Sub
    Private Sub ftabMain_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles ftabMain.Selecting
        Select Case ftabMain.SelectedIndex
            Case TabPageType.TabPageList
            Case TabPageType.TabPageData

        End Select


    End Sub
    ''' <summary>
    ''' Header cells report a negative row or column index, so double-clicks on them are ignored.
    ''' </summary>
    Private Sub DgvMstEmployee_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstEmployee.CellDoubleClick
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then
            Exit Sub
        End If
        If Not DgvMstEmployee.CurrentRow Is Nothing Then
            ' Only the tab changes here. The row is opened by ftabMain_SelectedIndexChanged, which
            ' this assignment raises only when the index actually changes, so a double-click while
            ' the data tab is already shown reopens nothing.
            ftabMain.SelectedIndex = TabPageType.TabPageData
        End If
    End Sub

    ''' <summary>
    ''' Lets the user pick an employee through the selection dialog, copies its ids and personal
    ''' fields into the data tab and resolves the names. It then loads the incentive rows for the id
    ''' in obj_Employee_id, and it returns True in every case.
    ''' </summary>
    Public Overridable Function Load_Employee() As Boolean
        Dim _company_ID As String
        Dim _Office_ID As String
        Dim _Division_ID As String
        Dim _Department_ID As String
        Dim _Unit_ID As String
        Dim _Grade_ID As String
        Dim _Position_ID As String

        Dim temp_company_ID As String

        Dim c As Collection
        Dim obj As Object = Nothing


        ' The dialog is seeded with the current id text. A Nothing result means no pick was made,
        ' and the boxes keep their values.
        obj = Open_Employee(obj_Employee_id.Text)
        If Not obj Is Nothing Then
            ' The dialog's result must be a Collection holding the keys read below; any other type
            ' throws on this cast.
            c = CType(obj, Collection)
            temp_company_ID = c.Item("company_id")
            _Office_ID = c.Item("office_id")
            _Division_ID = c.Item("division_id")
            _Department_ID = c.Item("department_id")
            _Unit_ID = c.Item("unit_id")
            _Grade_ID = c.Item("grade_id")
            _Position_ID = c.Item("position_id")

            obj_Employee_id.Text = c.Item("employee_id")
            obj_Employee_name.Text = c.Item("employee_name")
            obj_Employee_personalid.Text = c.Item("employee_personalid")

            obj_Employee_entrydate.Text = c.Item("employee_entrydate")

            ' Ids are written before the name lookups run. A lookup given "" or "0" clears its id
            ' box again, so a "0" id ends up blank on screen.
            obj_Company_id.Text = temp_company_ID
            obj_Office_id.Text = _Office_ID
            obj_Division_id.Text = _Division_ID
            obj_Department_id.Text = _Department_ID
            obj_Unit_id.Text = _Unit_ID
            obj_Grade_id.Text = _Grade_ID
            obj_Position_id.Text = _Position_ID


            ForCompanyName(temp_company_ID)
            ForOfficeName(_Office_ID)
            ForDivisionName(_Division_ID)
            ForDepartmentName(_Department_ID)
            ForUnitName(_Unit_ID)
            ForGradeName(_Grade_ID)
            ForPositionName(_Position_ID)
        End If


        Dim myConnectionDetil As New OleDbConnection(DSN)
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Detail rows load for whatever id is in the box, so a cancelled dialog reloads the
            ' current employee's rows. Errors here are shown in a message box, and the cursor is
            ' reset afterwards in either case.
            uiMstinsentif_OpenRowDetil(obj_Employee_id.Text, myConnectionDetil)


        Catch ex As Exception
            MessageBox.Show(ex.Message, "Master Employee Insentif: uiMstEmployeeTraining_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally

        End Try
        Me.Cursor = Cursors.Arrow
        Return True
    End Function

    ''' <summary>
    ''' Opens dlgSelect_Employee centred over this form and returns whatever OpenDialog returns;
    ''' Load_Employee treats Nothing as no selection.
    ''' </summary>
    Friend Function Open_Employee(ByRef employee_id As String) As Object
        Dim dlgListEmployee As New dlgSelect_Employee
        Dim temp As String

        temp = employee_id
        With dlgListEmployee
            .ShowInTaskbar = False
            .StartPosition = FormStartPosition.CenterParent
            .MinimizeBox = False
            .MaximizeBox = False
            .dlgSetDataRequirementEmployee(employee_id)
            Open_Employee = .OpenDialog(Me, Me, "")
        End With
    End Function
    ''' <summary>
    ''' Before a row opens, the organisation names are filled from the ids in the employee grid's
    ''' current row, using the same lookups as Load_Employee. The grid must have a current row,
    ''' because its Index is read directly.
    ''' </summary>
    Private Sub uiMstEmployeeTraining_FormBeforeOpenRow(ByRef id As Object) Handles Me.FormBeforeOpenRow
        Dim _company_ID As String
        Dim _Office_ID As String
        Dim _Division_ID As String
        Dim _Department_ID As String
        Dim _Unit_ID As String
        Dim _Grade_ID As String
        Dim _Position_ID As String
        Dim i As Integer
        i = DgvMstEmployee.CurrentRow.Index
        _company_ID = DgvMstEmployee.Rows(i).Cells("company_id").Value
        _Office_ID = DgvMstEmployee.Rows(i).Cells("office_id").Value
        _Division_ID = DgvMstEmployee.Rows(i).Cells("division_id").Value
        _Department_ID = DgvMstEmployee.Rows(i).Cells("department_id").Value
        _Unit_ID = DgvMstEmployee.Rows(i).Cells("unit_id").Value
        _Grade_ID = DgvMstEmployee.Rows(i).Cells("grade_id").Value
        _Position_ID = DgvMstEmployee.Rows(i).Cells("position_id").Value

        ForCompanyName(_company_ID)
        ForOfficeName(_Office_ID)
        ForDivisionName(_Division_ID)
        ForDepartmentName(_Department_ID)
        ForUnitName(_Unit_ID)
        ForGradeName(_Grade_ID)
        ForPositionName(_Position_ID)

    End Sub

    ''' <summary>
    ''' "" or "0" means no value: the id and name boxes are emptied.
    ''' Otherwise the cache must return a row, because Rows(0) throws on an empty result. The six
    ''' functions below follow the same rule.
    ''' </summary>
    Private Function ForCompanyName(ByVal company_id As String) As Boolean
        Dim TableName As New DataTable

        If company_id = "" Or company_id = "0" Then
            obj_Company_id.Text = ""
            obj_company_name.Text = ""
        Else
            ' The id is wrapped in single quotes to build the cache filter, so an id of 12 gives
            ' company_id = '12'.
            Dim whereClause As String = "company_id = '" & company_id & "'"
            DataFillFromCache(TableName, "gc_MstCompany_SelectComboDefault", whereClause, "")
            obj_company_name.Text = TableName.Rows(0).Item("company_name")
        End If
        Return True
    End Function
    Private Function ForOfficeName(ByVal office_id As String) As Boolean
        Dim TableName As New DataTable

        If office_id = "" Or office_id = "0" Then
            obj_Office_id.Text = ""
            obj_office_name.Text = ""
        Else
            Dim whereClause As String = "office_id = '" & office_id & "'"
            DataFillFromCache(TableName, "gc_MstOffice_SelectComboDefault", whereClause, "")
            obj_office_name.Text = TableName.Rows(0).Item("office_name")
        End If
        Return True
    End Function
    Private Function ForDivisionName(ByVal division_id As String) As Boolean
        Dim TableName As New DataTable

        If division_id = "" Or division_id = "0" Then
            obj_Division_id.Text = ""
            obj_Division_name.Text = ""
        Else
            Dim whereClause As String = "division_id = '" & division_id & "'"
            DataFillFromCache(TableName, "gc_MstDivision_SelectComboDefault", whereClause, "")
            obj_Division_name.Text = TableName.Rows(0).Item("division_name")
        End If
        Return True
    End Function
    Private Function ForDepartmentName(ByVal department_id As String) As Boolean
        Dim TableName As New DataTable

        If department_id = "" Or department_id = "0" Then
            obj_Department_id.Text = ""
            obj_Department_name.Text = ""
        Else
            Dim whereClause As String = "department_id = '" & department_id & "'"
            DataFillFromCache(TableName, "gc_MstDepartment_SelectComboDefault", whereClause, "")
            obj_Department_name.Text = TableName.Rows(0).Item("department_name")
        End If

        Return True
    End Function
    Private Function ForUnitName(ByVal unit_id As String) As Boolean
        Dim TableName As New DataTable

        If unit_id = "" Or unit_id = "0" Then
            obj_Unit_id.Text = ""
            obj_Unit_name.Text = ""
        Else
            Dim whereClause As String = "unit_id = '" & unit_id & "'"
            DataFillFromCache(TableName, "gc_MstUnit_SelectComboDefault", whereClause, "")
            obj_Unit_name.Text = TableName.Rows(0).Item("unit_name")
        End If
        Return True
    End Function
    Private Function ForGradeName(ByVal grade_id As String) As Boolean
        Dim TableName As New DataTable

        If grade_id = "" Or grade_id = "0" Then
            obj_Grade_id.Text = ""
            obj_Grade_name.Text = ""
        Else
            Dim whereClause As String = "grade_id = '" & grade_id & "'"
            DataFillFromCache(TableName, "gc_MstGrade_SelectComboDefault", whereClause, "")
            obj_Grade_name.Text = TableName.Rows(0).Item("grade_name")
        End If
        Return True
    End Function
    Private Function ForPositionName(ByVal position_id As String) As Boolean
        Dim TableName As New DataTable

        If position_id = "" Or position_id = "0" Then
            obj_Position_id.Text = ""
            obj_Position_name.Text = ""
        Else
            Dim whereClause As String = "position_id = '" & position_id & "'"
            DataFillFromCache(TableName, "gc_MstPosition_SelectComboDefault", whereClause, "")
            obj_Position_name.Text = TableName.Rows(0).Item("position_name")
        End If
        Return True
    End Function

    ''' <summary>
    ''' Enables a text box with a white background when value is True, and disables it with a
    ''' Gainsboro background otherwise.
    ''' </summary>
    Private Function chkSearch(ByVal chk As CheckBox, ByVal value As Boolean, ByVal txt As TextBox) As Boolean
        If value = True Then
            txt.BackColor = Color.White
            txt.Enabled = True
        Else
            txt.BackColor = Color.Gainsboro
            txt.Enabled = False
        End If

    End Function
    ''' <summary>
    ''' Applies the same white/Gainsboro enable rule to a combo, driven by the check box's current
    ''' Checked state.
    ''' </summary>
    Private Sub chkCheckedCmb(ByVal chk As CheckBox, ByVal cmb As ComboBox)
        If chk.Checked Then
            cmb.Enabled = True
            cmb.BackColor = Color.White
        Else
            cmb.Enabled = False
            cmb.BackColor = Color.Gainsboro
        End If
    End Sub
    ''' <summary>
    ''' Applies the same rule to a text box and a combo together, so the pair is always enabled or
    ''' disabled as one.
    ''' </summary>
    Private Sub chkCheckedCmbTxt(ByVal chk As CheckBox, ByVal cmb As ComboBox, ByVal txt As TextBox)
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
    Private Sub chkCategories_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCategories.CheckedChanged
        chkCheckedCmb(chkCategories, cboCategories)
    End Sub
    Private Sub chkOffice_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOffice.CheckedChanged
        ' The combo is enabled first, but chkCheckedCmb then sets its final state from the check
        ' box, so an unticked box leaves it disabled.
        cboOffice.Enabled = True
        chkCheckedCmb(chkOffice, cboOffice)
    End Sub
    Private Sub chkDivision_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDivision.CheckedChanged
        cboDivision.Enabled = True
        chkCheckedCmb(chkDivision, cboDivision)
    End Sub
    Private Sub chkDepartment_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDepartment.CheckedChanged
        cboDepartment.Enabled = True
        chkCheckedCmb(chkDepartment, cboDepartment)
    End Sub

    Private Sub chkUnit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUnit.CheckedChanged
        cboUnit.Enabled = True
        chkCheckedCmb(chkUnit, cboUnit)
    End Sub
    ''' <summary>
    ''' Each time the office list opens, tbl_MstEmployee_office_search is refilled from the cache
    ''' with no filter and the combo is rebound, so the full office list is shown.
    ''' </summary>
    Private Sub cboOffice_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboOffice.DropDown
        cboOffice.Enabled = True
        DataFillFromCache(tbl_MstEmployee_office_search, "gc_MstOffice_SelectComboDefault", "", "")
        ComboLink(cboOffice, "office_id", "office_name", tbl_MstEmployee_office_search, True)
    End Sub
    Private Sub cboDivision_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDivision.DropDown
        ' With chkOffice ticked, divisions are limited to the office selected in cboOffice; for
        ' example, a selected value of 3 gives office_id='3'. Otherwise every division is listed.
        If chkOffice.Checked Then
            cboDivision.Enabled = True
            DataFillFromCache(tbl_MstEmployee_division_search, "gc_Mstdivision_SelectComboDefault", String.Format("office_id='{0}'", cboOffice.SelectedValue), "")
            ComboLink(cboDivision, "division_id", "division_name", tbl_MstEmployee_division_search, True)
        Else
            cboDivision.Enabled = True
            DataFillFromCache(tbl_MstEmployee_division_search, "gc_Mstdivision_SelectComboDefault", "", "")
            ComboLink(cboDivision, "division_id", "division_name", tbl_MstEmployee_division_search, True)
        End If

    End Sub
    ''' <summary>
    ''' Works one level below cboDivision_DropDown: ticking chkDivision limits departments to
    ''' cboDivision's selected value, and otherwise every department is listed.
    ''' </summary>
    Private Sub cboDepartment_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDepartment.DropDown
        If chkDivision.Checked Then
            cboDepartment.Enabled = True
            DataFillFromCache(tbl_MstEmployee_department_search, "gc_Mstdepartment_SelectComboDefault", String.Format("division_id='{0}'", cboDivision.SelectedValue), "")
            ComboLink(cboDepartment, "department_id", "department_name", tbl_MstEmployee_department_search, True)
        Else
            cboDepartment.Enabled = True
            DataFillFromCache(tbl_MstEmployee_department_search, "gc_Mstdepartment_SelectComboDefault", "", "")
            ComboLink(cboDepartment, "department_id", "department_name", tbl_MstEmployee_department_search, True)
        End If
    End Sub

End Class
