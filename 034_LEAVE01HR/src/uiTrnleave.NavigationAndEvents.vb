' Handles record navigation and screen events for a leave transaction form. The form has a list
' grid (DgvTrnleave) on tab 0 and an edit tab 1 with header fields and detail grids. First, Prev,
' Next and Last ask about saving only when tab 1 is showing and DATA_ISLOCKED is false. They then
' move the list grid's current cell and call RefreshPosition, which reopens that row in the edit
' tab. The save prompt compares tbl_leave_Temp and tbl_Leavedetil against their recorded sizes and
' modified rows, and checks FormError before saving. Load, tab switching and the pager buttons set
' toolbar states and reload pages through uiTrnleave_Retrieve.
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports C1.C1Zip
Imports System.Web.Services.Protocols
Partial Public Class uiTrnleave
    Inherits uiBase

    ''' <summary>
    ''' Removes the current row of the grid that belongs to the selected detail tab, either the
    ''' leave detail grid or the approval grid. Any other tab name removes nothing. No return value
    ''' is assigned, so the Boolean result is False.
    ''' </summary>
    Private Function uiTrnleave_RowDetilDelete() As Boolean

        Select Case ftabDataDetil.SelectedTab.Name
            Case "ftabDataDetil_Detil"

                ' Reading SelectedCells(0) throws when no cell is selected. The catch then leaves
                ' the function, so a row is removed only when a selection exists.
                Try
                    If DgvTrnleavedetail.SelectedCells(0) Is Nothing Then

                    End If
                Catch ex As Exception
                    Exit Function
                End Try


                ' A DataGridView cannot remove its new-row placeholder, so only a committed
                ' current row is removed.
                If Not DgvTrnleavedetail.CurrentRow Is Nothing Then
                    If Not DgvTrnleavedetail.CurrentRow.IsNewRow Then
                        DgvTrnleavedetail.Rows.Remove(DgvTrnleavedetail.CurrentRow)
                    End If
                End If

            Case "ftabDataDetil_approval"

                ' Same selection guard as above, applied to the approval grid.
                Try
                    If DgvTrnOvertimeapproval.SelectedCells(0) Is Nothing Then

                    End If
                Catch ex As Exception
                    Exit Function
                End Try


                If Not DgvTrnOvertimeapproval.CurrentRow Is Nothing Then
                    If Not DgvTrnOvertimeapproval.CurrentRow.IsNewRow Then
                        DgvTrnOvertimeapproval.Rows.Remove(DgvTrnOvertimeapproval.CurrentRow)
                    End If
                End If

        End Select


    End Function

    ''' <summary>
    ''' Moves the list to its first row. When the user cancels the save prompt, the position stays
    ''' where it was.
    ''' </summary>
    Private Function uiTrnleave_First() As Boolean

        Dim StrMessage As String = "Data has been changed. " & vbCrLf _
            & "Save data changes before move to first record ?"
        Dim TabIndex As Integer = ftabMain.SelectedIndex
        Dim SaveStatus As Boolean

        ' With an empty grid there is no row to move to, and DgvTrnleave(1, 0) would fail.
        If DgvTrnleave.Rows.Count <= 0 Then Exit Function

        ' Only the edit tab (index 1) can hold unsaved edits, and locked data is never saved, so
        ' both of those cases skip the prompt.
        If TabIndex = 1 Then
            If DATA_ISLOCKED Then
                SaveStatus = True
            Else
                SaveStatus = uiTrnleave_ConfirmSaveBeforeMove(StrMessage)
            End If
        Else
            SaveStatus = True
        End If

        If SaveStatus = True Then
            ' Setting CurrentCell also moves CurrentRow, which RefreshPosition reads. Column 1
            ' serves as the target cell.
            DgvTrnleave.CurrentCell = DgvTrnleave(1, 0)
            uiTrnleave_RefreshPosition()
        End If
    End Function

    ''' <summary>
    ''' Moves the list up one row, after the same save check as First.
    ''' </summary>
    Private Function uiTrnleave_Prev() As Boolean

        Dim StrMessage As String = "Data has been changed. " & vbCrLf _
            & "Save data changes before move to previous record ?"
        Dim TabIndex As Integer = ftabMain.SelectedIndex
        Dim SaveStatus As Boolean

        If DgvTrnleave.Rows.Count <= 0 Then Exit Function

        If TabIndex = 1 Then
            If DATA_ISLOCKED Then
                SaveStatus = True
            Else
                SaveStatus = uiTrnleave_ConfirmSaveBeforeMove(StrMessage)
            End If
        Else
            SaveStatus = True
        End If

        If SaveStatus = True Then
            ' At row 0 nothing moves and nothing reloads, even though the save prompt has already
            ' run. For example, current row 3 becomes row 2.
            If DgvTrnleave.CurrentCell.RowIndex > 0 Then
                DgvTrnleave.CurrentCell = DgvTrnleave(1, DgvTrnleave.CurrentCell.RowIndex - 1)
                uiTrnleave_RefreshPosition()
            End If
        End If
    End Function

    ''' <summary>
    ''' Moves the list down one row, after the same save check as First.
    ''' </summary>
    Private Function uiTrnleave_Next() As Boolean

        Dim StrMessage As String = "Data has been changed. " & vbCrLf _
            & "Save data changes before move to next record ?"
        Dim TabIndex As Integer = ftabMain.SelectedIndex
        Dim SaveStatus As Boolean

        If DgvTrnleave.Rows.Count <= 0 Then Exit Function

        If TabIndex = 1 Then
            If DATA_ISLOCKED Then
                SaveStatus = True
            Else
                SaveStatus = uiTrnleave_ConfirmSaveBeforeMove(StrMessage)
            End If
        Else
            SaveStatus = True
        End If

        If SaveStatus = True Then
            ' With 5 rows the last index is 4, so at row 4 the test 4 < 4 fails and nothing moves.
            If DgvTrnleave.CurrentCell.RowIndex < DgvTrnleave.Rows.Count - 1 Then
                DgvTrnleave.CurrentCell = DgvTrnleave(1, DgvTrnleave.CurrentCell.RowIndex + 1)
                uiTrnleave_RefreshPosition()
            End If
        End If
    End Function

    ''' <summary>
    ''' Moves the list to its last row, after the same save check as First.
    ''' </summary>
    Private Function uiTrnleave_Last() As Boolean

        Dim StrMessage As String = "Data has been changed. " & vbCrLf _
            & "Save data changes before move to next record ?"
        Dim TabIndex As Integer = ftabMain.SelectedIndex
        Dim SaveStatus As Boolean

        If DgvTrnleave.Rows.Count <= 0 Then Exit Function

        If TabIndex = 1 Then
            If DATA_ISLOCKED Then
                SaveStatus = True
            Else
                SaveStatus = uiTrnleave_ConfirmSaveBeforeMove(StrMessage)
            End If

        Else
            SaveStatus = True
        End If

        If SaveStatus = True Then
            ' Targets index Rows.Count - 1. For example, with 5 rows this is row 4.
            DgvTrnleave.CurrentCell = DgvTrnleave(1, DgvTrnleave.Rows.Count - 1)
            uiTrnleave_RefreshPosition()
        End If
    End Function

    ''' <summary>
    ''' On the edit tab, reloads the list's current row into the edit fields through
    ''' uiTrnleave_OpenRow. On the list tab the grid already shows the row, so nothing is done.
    ''' Callers must leave DgvTrnleave with a current row.
    ''' </summary>
    Private Function uiTrnleave_RefreshPosition() As Boolean
        Dim TabIndex As Integer = ftabMain.SelectedIndex

        Select Case TabIndex
            Case 0

            Case 1
                uiTrnleave_OpenRow(DgvTrnleave.CurrentRow.Index)
        End Select
    End Function

    ''' <summary>
    ''' Returns True when the move may go on: nothing changed, the user chose No, or the user chose
    ''' Yes and the data passed validation and was saved. Returns False on Cancel or when validation
    ''' fails.
    ''' </summary>
    Private Function uiTrnleave_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean
        Dim Trans As OleDbTransaction
        Dim UpdateSuccess As Boolean
        Dim Result As System.Windows.Forms.DialogResult
        Dim Status As Boolean = True
        Dim NewDataSaved As Boolean = False
        Dim DataConn As OleDbConnection = New OleDbConnection(DSN)
        Dim Id As Object = New Object
        Dim JmlTblMasterUpdate, JmlTblDetilUpdate As DataTable

        Dim State As DataRowState

        ' Ending pending edits pushes bound control values into the tables, so the size comparison
        ' and GetChanges see what the user typed.
        BindingContext(tbl_leave_Temp).EndCurrentEdit()
        BindingContext(tbl_Leavedetil).EndCurrentEdit()

        ' If both tables still measure the same as the sizes recorded earlier and hold no modified
        ' row, nothing counts as changed. The move then goes ahead with no prompt and no save.
        If clsUtil.GetDataTableSize(tbl_leave_Temp) = tbl_Leave_Temp_Size And tbl_leave_Temp.GetChanges(DataRowState.Modified) Is Nothing And clsUtil.GetDataTableSize(tbl_Leavedetil) = tbl_Leavedetil_Size And tbl_Leavedetil.GetChanges(DataRowState.Modified) Is Nothing Then
            NewDataSaved = False
            Return True
        End If

        ' Past the early return, a change has been detected, so the block below is always entered.
        NewDataSaved = True


        If Not DgvTrnleave.CurrentCell Is Nothing Or NewDataSaved Then

            BindingContext(tbl_leave_Temp).EndCurrentEdit()
            ' GetChanges returns Nothing when a table has no added, deleted or modified rows.
            JmlTblMasterUpdate = tbl_leave_Temp.GetChanges

            DgvTrnleavedetail.EndEdit()
            BindingContext(tbl_Leavedetil).EndCurrentEdit()

            JmlTblDetilUpdate = tbl_Leavedetil.GetChanges

            ' The prompt appears only if either table reports row changes. If a size differs but
            ' neither table has changes, the move proceeds with True.
            If Not JmlTblMasterUpdate Is Nothing Or Not JmlTblDetilUpdate Is Nothing Then
                Result = MessageBox.Show(Message, _
                            mUiName, _
                            MessageBoxButtons.YesNoCancel, _
                            MessageBoxIcon.Question)

                Dim mTypeResult As FormSaveResult

                ' Yes validates and saves. No lets the move go ahead without saving. Cancel
                ' returns False, so the caller keeps the current record.
                Select Case Result
                    Case DialogResult.Yes
                        ' Yes saves through the screen's own save, as the toolbar's Save does.
                        If uiTrnleave_FormError() Then Return False
                        uiTrnleave_Save()
                        Return True
                        RaiseEvent FormBeforeSave(Id)

                        Try
                            State = tbl_leave_Temp.Rows(0).RowState
                            Id = tbl_leave_Temp.Rows(0).Item("employee_leaveid")

                            '========== SAVE HEADER DATA ==========

                            If Not JmlTblMasterUpdate Is Nothing Then
                                If UpdateSuccess = False Then
                                    Throw New Exception("Cannot Save Master Data")
                                Else
                                    tbl_leave_Temp.AcceptChanges()
                                End If
                            End If

                            '========== SAVE DETIL DATA ==========

                            If Not JmlTblDetilUpdate Is Nothing Then

                                For n As Integer = 0 To tbl_Leavedetil.Rows.Count - 1
                                    If tbl_Leavedetil.Rows(n).RowState = DataRowState.Added Then
                                        tbl_Leavedetil.Rows(n).Item("employee_leaveid") = Id
                                    End If
                                Next

                                If UpdateSuccess = False Then
                                    Throw New Exception("Cannot Save Detil Data")
                                Else
                                    tbl_Leavedetil.AcceptChanges()
                                End If
                            End If

                            '========== IF ALL SUCCESS THEN COMMIT ==========
                            Trans.Commit()

                            If State = DataRowState.Added Then
                                tbl_leave.Merge(tbl_leave_Temp)
                                BindingContext(tbl_leave).Position = BindingContext(tbl_leave).Count
                            ElseIf State = DataRowState.Modified Then
                                Dim CurRow As Integer = BindingContext(tbl_leave).Position
                                tbl_leave.Rows.Remove(tbl_leave.DefaultView(CurRow).Row)
                                tbl_leave.Merge(tbl_leave_Temp)
                                BindingContext(tbl_leave).Position = BindingContext(tbl_leave).Count
                            End If

                            mTypeResult = FormSaveResult.SaveSuccess

                            If True Then
                                MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If

                            Status = True
                        Catch ex As Exception
                            mTypeResult = FormSaveResult.SaveError
                            MessageBox.Show("Data Cannot Be Saved" & vbCrLf & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Status = False
                        Finally

                        End Try


                        RaiseEvent FormAfterSave(Id, mTypeResult)

                    ' The move proceeds, and the edited values stay in the tables unsaved.
                    Case DialogResult.No
                        Status = True

                    Case DialogResult.Cancel
                        Status = False

                End Select
            Else
                Status = True
            End If

        End If

        Return Status
    End Function

    ''' <summary>
    ''' Returns True when the data must not be saved, after showing the reason. Returns False when
    ''' the data is valid. Each rule throws into the single catch block, which displays the message.
    ''' Any other exception raised during the checks is also reported and counts as invalid.
    ''' </summary>
    Private Function uiTrnleave_FormError() As Boolean

        Dim ErrStatus As Boolean
        Dim ErrMessage As String
        Dim rval As Integer
        Dim employee_id As String
        Dim mSelectedRows As DataGridViewSelectedRowCollection = Nothing
        Dim value As Integer
        Dim tgl_total As Integer


        Try

            ' Data Valid

            ErrMessage = ""
            ErrStatus = False


            mSelectedRows = DgvTrnleavedetail.SelectedRows
            value = obj_Leave_id.SelectedValue
            employee_id = obj_employee_id.Text


            ' The Boolean from GetLeaveexpired becomes -1 for True or 0 for False when assigned to
            ' an Integer, so any nonzero value means the selected leave year has expired for this
            ' employee.
            rval = GetLeaveexpired(value, employee_id)
            If rval <> 0 Then


                ErrMessage = "Tahun Cuti sudah Expired !!!" & vbCrLf
                Throw New Exception(ErrMessage)

            End If


            ' Records that are already approved cannot be saved again.
            If obj_Leave_isapproval.Checked = True Then

                ErrMessage = "Data sudah di Approve  !!!"
                Throw New Exception(ErrMessage)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, _
            MessageBoxButtons.OK, _
            MessageBoxIcon.Exclamation)
            Return True
        End Try

        Return False
    End Function

    ''' <summary>
    ''' After a row opens, an approved record disables Save and Delete, while print preview stays
    ''' enabled in both cases.
    ''' </summary>
    Private Sub uiTrnOvertime_FormAfterOpenRow(ByRef id As Object)
        Try
            If obj_Leave_isapproval.Checked = True Then

                tbtnSave.Enabled = False
                tbtnDel.Enabled = False
                tbtnPrintPreview.Enabled = True

            Else
                tbtnSave.Enabled = True
                tbtnDel.Enabled = True
                tbtnPrintPreview.Enabled = True

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the wait cursor and then restores the arrow cursor.
    ''' </summary>
    Private Sub uiTrnOvertime_FormAfterSave(ByRef id As Object, ByVal result As FormSaveResult)

        Me.Cursor = Cursors.WaitCursor

        Try

        Catch ex As Exception

        End Try



        Me.Cursor = Cursors.Arrow


    End Sub


    ''' <summary>
    ''' Reads the leave id of the list's current row. CurrentRow.Index throws if DgvTrnleave has no
    ''' current row.
    ''' </summary>
    Private Sub uiTrnleave_FormBeforeOpenRow(ByRef id As Object)
        Dim strDept As String
        Dim CurRow As Integer = DgvTrnleave.CurrentRow.Index


        strDept = DgvTrnleave.Rows(CurRow).Cells("employee_leaveid").Value

    End Sub


    ''' <summary>
    ''' Sets up the form in order: it removes the hidden tab, reads host parameters, fills the
    ''' lookup combos, points the web service at ServiceUrl, binds the list grid, starts the
    ''' bindings, and sets the toolbar for the list tab.
    ''' </summary>
    Private Sub uiTrnleave_Load(ByVal sender As Object, ByVal e As System.EventArgs)


        ' hide postback temporary tab
        ftabMain.TabPages.Remove(ftabMain_Disabled)

        Dim ParamList As Collection = New Collection

        ' When the form is hosted in a browser, the program id and session id come from the
        ' Parameter string.
        If Not Browser Is Nothing Then
            ParamList = GetParameterCollection(Parameter)
            _PROGID = GetValueFromParameter(ParamList, "PROGID")
            _SESSIONID = GetValueFromParameter(ParamList, "SESSIONID")
        End If

        ' Settings and combos load only for a browser-hosted control named MainControl, or for a
        ' standalone run whose product name is not TransBrowser. The same test is repeated below.
        If (Not Browser Is Nothing And Me.Name = "MainControl") Or _
           (Browser Is Nothing And Application.ProductName <> "TransBrowser") Then

            MergeProgramSetting(_PROGID)

            ' untuk popup, mohon di terminate dengan kode GC_popup_upper

            DataFillFromCache(tbl_Mstcuti, "gc_Mstcuti_SelectComboDefault", "", "") '/popup
            ' The leave-year list holds only rows with isclosed=0, so closed years cannot be
            ' picked.
            DataFillFromCache(tbl_Mstthn, "gc_Mstleave_SelectComboDefault", " isclosed=0 ", "") '/popup

            ComboLink(obj_Leave_id, "leave_id", "leave_year", tbl_Mstthn, True) '/popup
            ComboLink(obj_Cuti_id, "cuti_id", "cuti_name", tbl_Mstcuti, True) '/popup

        End If


        '==== SET URL BASE ====
        wsDataset.Url = ServiceUrl

        If (Not Browser Is Nothing And Me.Name = "MainControl") Or _
           (Browser Is Nothing And Application.ProductName <> "TransBrowser") Then
            ' CInt throws if the "page" setting is not numeric.
            Page = CInt(GetSetting("page"))
        End If

        bnrow.Text = Page
        ' The list grid shows tbl_leave. Editing works on tbl_leave_Temp, which a save merges back
        ' into tbl_leave.
        DgvTrnleave.DataSource = tbl_leave

        Call InitLayoutUI()
        ' BindingStop runs before BindingStart, so binding starts from a cleared state.
        Call BindingStop()
        Call BindingStart()

        ' button status
        tbtnSave.Enabled = False
        ' These toolbar states match the list tab that is showing at startup. The tab-change
        ' handler switches them later.
        tbtnDel.Enabled = False
        tbtnLoad.Enabled = True
        tbtnRowAdd.Enabled = False
        tbtnRowDel.Enabled = False
        tbtnQuery.Enabled = True

        ' The approval flag is display-only on this form. It drives the button locking in
        ' FormAfterOpenRow and the check in FormError.
        obj_Leave_isapproval.Enabled = False

        ' POPUP Case (is that browser not defined) then define NCombo module
        If (Not Browser Is Nothing And Me.Name = "MainControl") Or _
           (Browser Is Nothing And Application.ProductName <> "TransBrowser") Then

            ' The combo columns show names instead of ids in the list, using the lookup tables
            ' filled above.
            CreateDataGridViewComboBinding(DgvTrnleave, "cuti_id", "cuti_id", "cuti_name", tbl_Mstcuti)
            CreateDataGridViewComboBinding(DgvTrnleave, "leave_id", "leave_id", "leave_year", tbl_Mstthn)

        End If

        FormatToolbarList()

    End Sub



#Region "FTAB"
    ''' <summary>
    ''' Tab 0 is list mode, where Load and Query are on and editing is off. Tab 1 is edit mode,
    ''' which opens the list's current row, or starts a new record when the list has no current row.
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

                ftabMain.TabPages(0).BackColor = System.Drawing.Color.WhiteSmoke
                ftabMain.TabPages(1).BackColor = System.Drawing.Color.Gainsboro

                bnList.Visible = True

            Case 1
                tbtnSave.Enabled = True
                tbtnDel.Enabled = True

                tbtnLoad.Enabled = False
                tbtnQuery.Enabled = False
                tbtnRowAdd.Enabled = True
                tbtnRowDel.Enabled = True

                ftabMain.TabPages(0).BackColor = System.Drawing.Color.Gainsboro
                ftabMain.TabPages(1).BackColor = System.Drawing.Color.WhiteSmoke

                bnList.Visible = False

                If Not DgvTrnleave.CurrentRow Is Nothing Then
                    uiTrnleave_OpenRow(DgvTrnleave.CurrentRow.Index)


                Else
                    uiTrnleave_NewData()
                End If

        End Select
    End Sub

    Private Sub ftabMain_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles ftabMain.Selecting

        Select Case ftabMain.SelectedIndex
            Case 0

            Case 1

        End Select
    End Sub
#End Region

    ''' <summary>
    ''' A double-click on a data cell switches to the edit tab, and the SelectedIndexChanged handler
    ''' then opens the row. Header cells have a negative index and are ignored.
    ''' </summary>
    Private Sub DgvTrnovertime_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvTrnleave.CellDoubleClick


        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then Exit Sub

        If Not DgvTrnleave.CurrentRow Is Nothing Then
            ftabMain.SelectedIndex = 1
        End If
    End Sub

    ''' <summary>
    ''' Shows the employee picker and copies the id, personal id and name from the returned
    ''' Collection. A pick sets bolCancelNewDialog to True. Row add and Save are enabled whether or
    ''' not a pick was made.
    ''' </summary>
    Public Overridable Function Load_employee() As Boolean

        Dim dt_employee, dtanak As New DataTable
        Dim dtcopy As DataTable = clsDataset.CreateTblLeave
        Dim row As Integer = 1
        Dim result As Object
        Dim objColl As Collection
        result = Open_employee()

        If Not result Is Nothing Then

            objColl = result
            obj_employee_id.Text = objColl.Item("employee_id")
            obj_employee_personalid.Text = objColl.Item("employee_personalid")

            obj_employee_name.Text = objColl.Item("employee_name")
            bolCancelNewDialog = True

        End If

        tbtnRowAdd.Enabled = True
        tbtnSave.Enabled = True
        tbtnDel.Enabled = False


    End Function

    ''' <summary>
    ''' Opens the employee selection dialog as a modal child, preselected with employee_id. Returns
    ''' whatever OpenDialog returns. Load_employee treats Nothing as no selection.
    ''' </summary>
    Friend Function Open_employee()
        Dim dlg As dlgSelect_Employee
        dlg = New dlgSelect_Employee
        dlg.StartPosition = FormStartPosition.CenterParent
        dlg.ShowInTaskbar = False

        dlg.dlgSetDataEmployeeSelected(employee_id)
        Open_employee = dlg.OpenDialog(Me, Me, "")
    End Function

    ''' <summary>
    ''' Fills a textbox with the name found for an id through a cached stored-procedure lookup. An
    ''' empty string or "0" clears the box. Single quotes are doubled for the filter, so "A'1"
    ''' becomes colid = 'A''1'. Rows(0) throws when no row matches.
    ''' </summary>
    Private Function ForObjName(ByVal str As String, _
                        ByVal objtxt As TextBox, _
                        ByVal colid As String, _
                        ByVal colname As String, _
                        ByVal spName As String) As Boolean
        Dim tbls As DataTable = New DataTable
        Dim strKey As String

        If str = "" Or str = "0" Then
            objtxt.Text = ""
        Else
            strKey = colid & "= '" & str.Replace("'", "''") & "'"
            DataFillFromCache(tbls, spName, strKey, "")
            objtxt.Text = "" & tbls.Rows(0)(colname)
        End If


        Return True
    End Function

    ''' <summary>
    ''' Resets the flag before a new record, so that only a later employee pick sets it again.
    ''' </summary>
    Private Sub uiTrnleave_FormBeforeNew(ByRef result As Object)
        bolCancelNewDialog = False

    End Sub


    ''' <summary>
    ''' Stores a dataset and the finish and worker flags received from a background run into form
    ''' fields.
    ''' </summary>
    Sub receiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)

        mdataset = mds
        finish = mfinish
        worker = mworker
    End Sub

    ''' <summary>
    ''' Sets the pager buttons from the current page and the total page count. Page 0 is shown as 1.
    ''' For example, on page 3 of 3, Next and Last are off while Previous and First are on. On page
    ''' 1 of 3 it is the other way round.
    ''' </summary>
    Private Function FormatToolbarList() As Boolean
        bnList.Visible = True
        bnpage.Enabled = True
        bntotalPages.Enabled = True
        bnRefresh.Enabled = True


        If bnList.Items("bnpage").Text = 0 Then
            bnList.Items("bnpage").Text = 1
        End If

        If CInt(bntotalPages.Text) = CInt(bnpage.Text) Then
            bnMoveLastItem.Enabled = False
            bnMoveNextItem.Enabled = False
            bnMoveLastItem.Enabled = False
        Else
            bnMoveLastItem.Enabled = True
            bnMoveNextItem.Enabled = True
            bnMoveLastItem.Enabled = True
        End If

        If CInt(bnpage.Text) > 1 Then
            bnMovePreviousItem.Enabled = True
            bnMoveFirstItem.Enabled = True
        Else
            bnMovePreviousItem.Enabled = False
            bnMoveFirstItem.Enabled = False
        End If

    End Function

    ''' <summary>
    ''' The button stays disabled while the page loads, so repeated clicks cannot start overlapping
    ''' retrieves. Errors are swallowed, and Finally always re-enables the button. For example, page
    ''' 2 of 5 becomes 3.
    ''' </summary>
    Private Sub bnMoveNextItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveNextItem.Click
        bnMoveNextItem.Enabled = False
        Try
            If CInt(bnpage.Text) < CInt(bntotalPages.Text) Then
                bnpage.Text = CInt(bnpage.Text) + 1

                Call uiTrnleave_Retrieve()
            End If
        Catch ex As Exception

        Finally
            bnMoveNextItem.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Goes back one page, but never below page 1, and re-enables the button whatever happens.
    ''' </summary>
    Private Sub bnMovePreviousItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMovePreviousItem.Click

        bnMovePreviousItem.Enabled = False
        Try
            If CInt(bnpage.Text) > 1 Then
                bnpage.Text = CInt(bnpage.Text) - 1
                Call uiTrnleave_Retrieve()
            End If

        Catch ex As Exception

        Finally
            bnMovePreviousItem.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Jumps to the total page count and reloads.
    ''' </summary>
    Private Sub bnMoveLastItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveLastItem.Click

        bnMoveLastItem.Enabled = False
        Try
            bnpage.Text = CInt(bntotalPages.Text)
            Call uiTrnleave_Retrieve()
        Catch ex As Exception

        Finally
            bnMoveLastItem.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Jumps to page 1 and reloads.
    ''' </summary>
    Private Sub bnMoveFirstItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveFirstItem.Click
        bnMoveFirstItem.Enabled = False
        Try
            bnpage.Text = 1
            Call uiTrnleave_Retrieve()
        Catch ex As Exception

        Finally
            bnMoveFirstItem.Enabled = True
        End Try
    End Sub
    ''' <summary>
    ''' Reloads the current page with the current filters.
    ''' </summary>
    Private Sub bnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnRefresh.Click
        Call uiTrnleave_Retrieve()
    End Sub

    ''' <summary>
    ''' Ties a combo's enabled state and colour to its checkbox: white and enabled when checked,
    ''' grey and disabled when unchecked.
    ''' </summary>
    Private Sub chkCheckedCmb(ByVal chk As CheckBox, ByVal cmb As ComboBox)
        If chk.Checked = True Then
            cmb.Enabled = True
            cmb.BackColor = Color.White
        Else
            cmb.Enabled = False
            cmb.BackColor = Color.Gainsboro
        End If

    End Sub

    ''' <summary>
    ''' Choosing a search category unlocks the search text box.
    ''' </summary>
    Private Sub cboCategories_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCategories.SelectedValueChanged
        txtSearch.Enabled = True
        txtSearch.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' The combo ends up in the state that chkCheckedCmb sets from the checkbox.
    ''' </summary>
    Private Sub chkDepartment_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        cboDepartment.Enabled = True
        chkCheckedCmb(chkDepartment, cboDepartment)

    End Sub


    ''' <summary>
    ''' Runs for each cell painted in the list and colours the whole row by approval state. While
    ''' bolConfirmSaveBeforeMove is False, it also turns Save and Delete off again on every repaint.
    ''' </summary>
    Private Sub DgvTrnovertime_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DgvTrnleave.CellFormatting
        Dim GridViewDetail As DataGridView = CType(sender, DataGridView)


        Dim aRow As DataGridViewRow
        ' The row comes from the event's RowIndex, so every cell of a row applies the same colour.
        aRow = GridViewDetail.Rows(e.RowIndex)


        Try

            ' A null approval value is shown white. Approved
            ' rows are green and the others pink.
            If IsDBNull(aRow.Cells("leave_isapproval").Value) OrElse aRow.Cells("leave_isapproval").Value Is Nothing Then
                aRow.DefaultCellStyle.BackColor = Color.White
            ElseIf CBool(aRow.Cells("leave_isapproval").Value) = True Then
                aRow.DefaultCellStyle.BackColor = Color.PaleGreen
            ElseIf CBool(aRow.Cells("leave_isapproval").Value) = False Then
                aRow.DefaultCellStyle.BackColor = Color.MistyRose
            Else
                aRow.DefaultCellStyle.BackColor = Color.White
            End If

            If Not bolConfirmSaveBeforeMove Then

                tbtnSave.Enabled = False
                tbtnDel.Enabled = False
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub DgvTrnleave_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DgvTrnleavedetail.CellFormatting

    End Sub

    ''' <summary>
    ''' Asks the web service whether the leave year has expired for the employee. The Integer it
    ''' returns converts to Boolean, so any nonzero value becomes True.
    ''' </summary>
    Private Function GetLeaveexpired(ByVal tahun As Integer, ByVal id As String) As Boolean


        Dim rval As Integer

        rval = wsDataset.Getleaveexpired(tahun, id)

        Return rval
    End Function

    ''' <summary>
    ''' Refills tbl_cuti from the cache each time the list drops down, so the combo shows the
    ''' current entries. The load step used tbl_Mstcuti instead.
    ''' </summary>
    Private Sub obj_Cuti_id_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Cuti_id.DropDown

        DataFillFromCache(tbl_cuti, "gc_Mstcutiemp_SelectComboDefault", "", "")
        ComboLink(obj_Cuti_id, "cuti_id", "cuti_name", tbl_cuti, True)
    End Sub

    ''' <summary>
    ''' Sets the leave day count from the selected leave type id. Ids 10000, 10008 and 10009 allow
    ''' free entry starting at 0. Id 10001 fixes the count at 3. Ids 10002 to 10006 fix it at 2. Any
    ''' other id leaves the field as it is.
    ''' </summary>
    Private Sub obj_Cuti_id_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Cuti_id.SelectedIndexChanged
        Dim Now As Object
        Now = obj_Cuti_id.Text

        ' An empty combo text skips the update, so the field is not reset while the combo has no
        ' entry.
        If Not Now = Nothing Then

            If obj_Cuti_id.SelectedValue.ToString() = "10000" Or obj_Cuti_id.SelectedValue.ToString() = "10008" Or obj_Cuti_id.SelectedValue.ToString() = "10009" Then
                obj_Leave_total.Enabled = True
                obj_Leave_total.Text = 0

            ElseIf obj_Cuti_id.SelectedValue.ToString() = "10001" Then

                obj_Leave_total.Enabled = False
                obj_Leave_total.Text = 3

            ElseIf obj_Cuti_id.SelectedValue.ToString() = "10002" Or obj_Cuti_id.SelectedValue.ToString() = "10003" _
            Or obj_Cuti_id.SelectedValue.ToString() = "10004" Or obj_Cuti_id.SelectedValue.ToString() = "10005" _
            Or obj_Cuti_id.SelectedValue.ToString() = "10006" Then

                obj_Leave_total.Enabled = False
                obj_Leave_total.Text = 2

            End If


        End If
    End Sub

    Private Sub obj_employee_id_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_employee_id.TextChanged

    End Sub

End Class
