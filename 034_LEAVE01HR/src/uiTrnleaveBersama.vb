' Backs a leave-transaction screen with a paged list tab (0) and a detail tab (1) for one leave
' header and its detail rows. Moving between records or tabs on the detail tab first calls the
' save-confirmation step, which compares the edit tables against stored size baselines and asks
' Yes/No/Cancel before the move goes ahead. The list grid is bound to tbl_leave; tbl_leave_Temp
' holds the header being edited and tbl_Leavedetil its details, and a Yes answer merges the edited
' header back into tbl_leave. Combo lists come from cached lookups, and page navigation reloads
' the list through uiTrnleave_Retrieve.
Imports System.Data.OleDb
Imports FlatTabControl
Imports System.ComponentModel

Partial Public Class uiTrnleaveBersama : Inherits uiBase
    Private Const mUiName As String = "Master Transaction Leave"

    ''' <summary>
    ''' These eight delegate types carry the record key ByRef, so a handler can change the id the
    ''' caller then uses.
    ''' </summary>
    Private Delegate Sub FormAfterDeleteEventHandler(ByRef id As Object)
    Private Delegate Sub FormAfterNewEventHandler(ByRef result As Object)
    Private Delegate Sub FormAfterOpenRowEventHandler(ByRef id As Object)
    Private Delegate Sub FormAfterSaveEventHandler(ByRef id As Object, ByVal result As FormSaveResult)
    Private Delegate Sub FormBeforeDeleteEventHandler(ByRef id As Object)
    Private Delegate Sub FormBeforeNewEventHandler(ByRef result As Object)
    Private Delegate Sub FormBeforeOpenRowEventHandler(ByRef id As Object)
    Private Delegate Sub FormBeforeSaveEventHandler(ByRef id As Object)

    ''' <summary>
    ''' Raised only from the save-confirmation step, before and after the Yes branch's save attempt.
    ''' </summary>
    Private Event FormBeforeSave As FormBeforeSaveEventHandler
    Private Event FormAfterSave As FormAfterSaveEventHandler

    '--Using Form Lock 
    Private DATA_ISLOCKED As Boolean
    '-- pendefinisian kolom pada tbl_leave digunakan untuk cek kalo ada perubahan terhadap data
    Dim tbl_Leave_Temp_Size As Long
    Dim tbl_Leavedetil_Size As Long
    ' ----------------------------
    Dim tbl_leave As DataTable
    ''' <summary>
    ''' Header under edit; the save code reads its first row only, for its row state and
    ''' employee_leaveid key.
    ''' </summary>
    Dim tbl_leave_Temp As DataTable
    ''' <summary>
    ''' Detail rows of the open header; rows in Added state receive the header's employee_leaveid
    ''' when saved.
    ''' </summary>
    Dim tbl_Leavedetil As DataTable
    Dim tbl_Mstcuti As DataTable
    Dim tbl_cuti As DataTable
    Dim tbl_Mstthn As DataTable

    ''' <summary>
    ''' Read in the list grid's cell formatting: while False, every formatted cell turns Save and
    ''' Delete off.
    ''' </summary>
    Friend bolConfirmSaveBeforeMove As Boolean
    Friend bolCancelNewDialog As Boolean

    Friend wsDataset As wsCuti.wsCuti ' --> Friend used internally in component
    Friend Page As Integer ' --> internal used internally in component

    Dim mdataset As DataSet
    Dim worker As Boolean
    Dim finish As Boolean
    Dim employee_id As String

    'Dikarenakan System.EventArgs e ' jadi variabel _PROGID & _SESSIONID tidak bisa dikirim
    Dim _PROGID As String
    Dim _SESSIONID As String

    Friend WithEvents ftabMain As FlatTabControl.FlatTabControl
    Friend WithEvents DgvTrnleavedetail As System.Windows.Forms.DataGridView
    Friend WithEvents DgvTrnleave As System.Windows.Forms.DataGridView
    Friend WithEvents bnList As System.Windows.Forms.BindingNavigator
    Friend WithEvents bntotalPages As System.Windows.Forms.ToolStripLabel
    Friend WithEvents bnMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents bnMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents bnpage As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents bnMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents bnMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents bnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents bnrow As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents chkDepartment As System.Windows.Forms.CheckBox
    Friend WithEvents cboDepartment As System.Windows.Forms.ComboBox
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents obj_Leave_isapproval As System.Windows.Forms.CheckBox
    Friend WithEvents ftabMain_Disabled As System.Windows.Forms.TabPage
    Friend WithEvents obj_Leave_id As System.Windows.Forms.ComboBox
    Friend WithEvents obj_employee_id As System.Windows.Forms.TextBox
    Friend WithEvents obj_employee_personalid As System.Windows.Forms.TextBox
    Friend WithEvents obj_Cuti_id As System.Windows.Forms.ComboBox
    Friend WithEvents obj_employee_name As System.Windows.Forms.TextBox
    Friend WithEvents obj_Leave_total As System.Windows.Forms.TextBox

#Region " Handling Data Event "
    ''' <summary>
    ''' Moves the list cursor one row down, reopening that row when the detail tab is showing; on
    ''' the last row nothing moves, and an empty grid returns at once.
    ''' </summary>
    Private Function uiTrnleave_Next() As Boolean
        Dim strMessage As String = "Data has been changed. " & vbCrLf & "Save data changes before move to next record ?"
        Dim index As Integer
        Dim bolsave As Boolean
        index = ftabMain.SelectedIndex
        If DgvTrnleave.Rows.Count <= 0 Then
            Exit Function
        End If
        ' Only the detail tab can hold unsaved edits, so the prompt is limited to tab 1 and
        ' skipped when the form is locked.
        If index = 1 Then
            If DATA_ISLOCKED = True Then
                bolsave = True
            Else
                bolsave = uiTrnleave_ConfirmSaveBeforeMove(strMessage)
            End If
        Else
            bolsave = True
        End If
        If bolsave Then
            If DgvTrnleave.CurrentCell.RowIndex < DgvTrnleave.Rows.Count - 1 Then
                ' Column 1 is used to set CurrentCell, since a DataGridView cursor needs a cell,
                ' not just a row.
                DgvTrnleave.CurrentCell = DgvTrnleave.Item(1, DgvTrnleave.CurrentCell.RowIndex + 1)
                uiTrnleave_RefreshPosition()
            End If
        End If
    End Function

    ''' <summary>
    ''' Same gate as uiTrnleave_Next, but jumps straight to the final row, e.g. with 25 rows it
    ''' selects index 24.
    ''' </summary>
    Private Function uiTrnleave_Last() As Boolean
        Dim strMessage As String = "Data has been changed. " & vbCrLf & "Save data changes before move to next record ?"
        Dim index As Integer
        Dim bolsave As Boolean
        index = ftabMain.SelectedIndex
        If DgvTrnleave.Rows.Count <= 0 Then
            Exit Function
        End If

        If index = 1 Then
            If DATA_ISLOCKED = True Then
                bolsave = True
            Else
                bolsave = uiTrnleave_ConfirmSaveBeforeMove(strMessage)
            End If
        Else
            bolsave = True
        End If

        If bolsave Then
            DgvTrnleave.CurrentCell = DgvTrnleave.Item(1, DgvTrnleave.Rows.Count - 1)
            uiTrnleave_RefreshPosition()
        End If
    End Function


    ''' <summary>
    ''' Reloads the detail tab from the current list row; on the list tab nothing is reloaded.
    ''' </summary>
    Private Function uiTrnleave_RefreshPosition() As Boolean
        Dim index As Integer
        index = ftabMain.SelectedIndex
        If index = 1 Then
            uiTrnleave_OpenRow(DgvTrnleave.CurrentRow.Index)
        End If
    End Function

    ''' <summary>
    ''' Returns True when the caller may move on and False to stay: unchanged data or a No answer
    ''' returns True, Cancel returns False, and the Yes branch returns False only if an exception
    ''' was caught.
    ''' </summary>
    Private Function uiTrnleave_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean
        Dim cn As New OleDbConnection(DSN)
        Dim trans As OleDbTransaction
        Dim i As Integer = 0
        Dim DataIsSaved As Boolean
        Dim id As New Object
        Dim DRS As DataRowState
        Dim SaveResult As FormSaveResult
        Dim check As Boolean = True

        ' Local variable that shadows the Friend field of the same name, so the assignments below
        ' leave the field untouched.
        Dim bolCancelNewDialog As Boolean = False

        ' Pending edits in bound controls are pushed into the tables first, or the change check
        ' below would miss what is still being typed.
        Me.BindingContext(tbl_leave_Temp).EndCurrentEdit()
        Me.BindingContext(tbl_Leavedetil).EndCurrentEdit()

        ' The sizes stored in tbl_Leave_Temp_Size and tbl_Leavedetil_Size are the baseline; when
        ' both tables still match them and hold no modified row, the move goes ahead without asking
        ' and nothing is saved.
        If clsUtil.GetDataTableSize(tbl_leave_Temp) = tbl_Leave_Temp_Size And tbl_leave_Temp.GetChanges(DataRowState.Modified) Is Nothing And _
            clsUtil.GetDataTableSize(tbl_Leavedetil) = tbl_Leavedetil_Size And tbl_Leavedetil.GetChanges(DataRowState.Modified) Is Nothing Then
            bolCancelNewDialog = False
            Return True
        End If
        bolCancelNewDialog = True


        If DgvTrnleave.CurrentCell Is Nothing = False Or bolCancelNewDialog = True Then
            Me.BindingContext(tbl_leave_Temp).EndCurrentEdit()
            Dim dtchangetbl_leave_Temp As DataTable = tbl_leave_Temp.GetChanges()
            DgvTrnleavedetail.EndEdit()
            Me.BindingContext(tbl_Leavedetil).EndCurrentEdit()
            Dim dtchangetbl_Leavedetil As DataTable = tbl_Leavedetil.GetChanges()

            ' GetChanges with no filter also picks up added and deleted rows, so any kind of
            ' change triggers the prompt.
            If (Not dtchangetbl_leave_Temp Is Nothing) Or (Not dtchangetbl_Leavedetil Is Nothing) Then
                Dim Result As DialogResult
                Result = MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

                Select Case Result
                    Case DialogResult.Yes
                        RaiseEvent FormBeforeSave(id)

                        Try
                            ' Row state is captured before AcceptChanges resets it to Unchanged;
                            ' it later selects how tbl_leave is updated.
                            DRS = tbl_leave_Temp.Rows(0).RowState
                            id = tbl_leave_Temp.Rows(0).Item("employee_leaveid")


                            If (Not dtchangetbl_leave_Temp Is Nothing) Then
                                If Not DataIsSaved Then Throw New Exception("Cannot Save Master Data")
                                tbl_leave_Temp.AcceptChanges()


                            End If
                            If Not dtchangetbl_Leavedetil Is Nothing Then
                                ' Added detail rows are stamped with the header key so they stay
                                ' linked to their header.
                                For i = 0 To tbl_Leavedetil.Rows.Count - 1
                                    If tbl_Leavedetil.Rows(i).RowState = DataRowState.Added Then
                                        tbl_Leavedetil.Rows(i).Item("employee_leaveid") = id
                                    End If
                                Next
                                If Not DataIsSaved Then Throw New Exception("Cannot Save Detil Data")
                                tbl_Leavedetil.AcceptChanges()
                            End If
                            trans.Commit()
                            If DRS = DataRowState.Added Then
                                ' A new header is appended to the list; setting Position to Count
                                ' is clamped by the CurrencyManager to the last row.
                                tbl_leave.Merge(tbl_leave_Temp)
                                Me.BindingContext(tbl_leave).Position = Me.BindingContext(tbl_leave).Count
                            ElseIf (DRS = DataRowState.Modified) Then
                                Dim rowposition As Integer = Me.BindingContext(tbl_leave).Position
                                ' The stale list row is found through DefaultView so the bound
                                ' position maps to the right row under any sort, then the merged
                                ' copy replaces it.
                                tbl_leave.Rows.Remove(tbl_leave.DefaultView(rowposition).Row)
                                tbl_leave.Merge(tbl_leave_Temp)
                                Me.BindingContext(tbl_leave).Position = Me.BindingContext(tbl_leave).Count
                            End If
                            SaveResult = FormSaveResult.SaveSuccess
                            If True Then
                                MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                            check = True
                        Catch ex As Exception
                            SaveResult = FormSaveResult.SaveError
                            MessageBox.Show("Data Cannot Be Saved" & vbCrLf & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            check = False
                        Finally
                        End Try
                        ' Raised for both outcomes; SaveResult is SaveSuccess or SaveError
                        ' depending on whether the Try block finished.
                        RaiseEvent FormAfterSave(id, SaveResult)

                    Case DialogResult.No
                        Return True

                    Case DialogResult.Cancel
                        Return False

                End Select
            Else
                Return True
            End If
        End If
        Return check
    End Function

    ''' <summary>
    ''' Returns True when the record must not be saved, after showing a warning; False means it
    ''' passed both checks.
    ''' </summary>
    Private Function uiTrnleave_FormError() As Boolean
        Try
            Dim errMessage As String = ""
            Dim isError As Boolean = False
            Dim str As System.Windows.Forms.DataGridViewSelectedRowCollection = Nothing
            str = DgvTrnleavedetail.SelectedRows

            Dim _tahun As Integer
            Dim _empId As String
            Dim _temp As Integer

            _tahun = obj_Leave_id.SelectedValue
            _empId = obj_employee_id.Text
            ' The Boolean result is stored in an Integer, so True becomes -1 and False 0; any
            ' nonzero value means the chosen leave year has expired for this employee.
            _temp = Me.GetLeaveexpired(_tahun, _empId)
            If _temp <> 0 Then
                errMessage = "Tahun Cuti sudah Expired !!!" & vbCrLf
                Throw New Exception(errMessage)
            End If

            ' An approved record is rejected before any save.
            If obj_Leave_isapproval.Checked Then
                errMessage = "Data sudah di Approve  !!!"
                Throw New Exception(errMessage)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return True
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Approved records are read-only here: Save and Delete turn off, while print preview stays on
    ''' in both cases.
    ''' </summary>
    Private Sub uiTrnOvertime_FormAfterOpenRow(ByRef id As Object)
        Try
            If obj_Leave_isapproval.Checked Then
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
    ''' The Try block is empty, so the handler only sets the wait cursor and then restores the
    ''' arrow.
    ''' </summary>
    Private Sub uiTrnOvertime_FormAfterSave(ByRef id As Object, ByVal result As FormSaveResult)
        Me.Cursor = Cursors.WaitCursor
        Try
        Catch ex As Exception
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub uiTrnleave_FormBeforeOpenRow(ByRef id As Object)
        Dim selectedrow As Integer = DgvTrnleave.CurrentRow.Index

        Dim EmpId As String = CType(DgvTrnleave.Rows.Item(selectedrow).Cells("employee_leaveid").Value, String)
    End Sub

    ''' <summary>
    ''' Setup order matters: combos are filled from the cache before they are linked, the service
    ''' URL is set before any retrieve, and the grid source is set before InitLayoutUI and the
    ''' binding restart.
    ''' </summary>
    Private Sub uiTrnleave_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The spare tab page is removed so only the list and detail tabs remain.
        ftabMain.TabPages.Remove(ftabMain_Disabled)
        Dim param As New Collection
        If Not Me.Browser Is Nothing Then
            param = GetParameterCollection(Me.Parameter)
            'Dikarenakan System.EventArgs e ' jadi variabel _PROGID & _SESSIONID tidak bisa dikirim
            Me._PROGID = Me.GetValueFromParameter(param, "PROGID")
            Me._SESSIONID = Me.GetValueFromParameter(param, "SESSIONID")
        End If
        ' Lookup setup runs either when hosted in a browser as MainControl or when running outside
        ' the TransBrowser product.
        If (Not Me.Browser Is Nothing And Me.Name = "MainControl") Or (Me.Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then
            MergeProgramSetting(_PROGID)

            DataFillFromCache(tbl_Mstcuti, "gc_Mstcuti_SelectComboDefault", "", "")
            ' Only leave years whose isclosed is 0 are loaded for the combo.
            DataFillFromCache(tbl_Mstthn, "gc_Mstleave_SelectComboDefault", " isclosed=0 ", "")

            ComboLink(Me.obj_Leave_id, "leave_id", "leave_year", tbl_Mstthn, True)
            ComboLink(Me.obj_Cuti_id, "cuti_id", "cuti_name", tbl_Mstcuti, True)
        End If
        wsDataset.Url = ServiceUrl
        If (Not Me.Browser Is Nothing And Me.Name = "MainControl") Or (Me.Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then
            Page = CType(GetSetting("page"), Integer)
        End If
        ' The "page" setting is shown in the bnrow box; if the setting is not loaded, Page keeps
        ' its current value.
        bnrow.Text = CStr(Page)

        DgvTrnleave.DataSource = tbl_leave
        InitLayoutUI()

        ' Stopping and then starting rebinds the controls to the tables as they are now.
        BindingStop()
        BindingStart()

        tbtnSave.Enabled = False
        tbtnDel.Enabled = False
        tbtnLoad.Enabled = True
        tbtnRowAdd.Enabled = False
        tbtnRowDel.Enabled = False
        tbtnQuery.Enabled = True
        obj_Leave_isapproval.Enabled = False

        If (Not Me.Browser Is Nothing And Me.Name = "MainControl") Or (Me.Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then
            CreateDataGridViewComboBinding(DgvTrnleave, "cuti_id", "cuti_id", "cuti_name", tbl_Mstcuti)
            CreateDataGridViewComboBinding(DgvTrnleave, "leave_id", "leave_id", "leave_year", tbl_Mstthn)
        End If
        FormatToolbarList()

    End Sub

    ''' <summary>
    ''' Tab 0 is the list, where loading and querying are allowed; tab 1 is the detail, where save,
    ''' delete and row editing are allowed and the page navigator is hidden.
    ''' </summary>
    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Select Case ftabMain.SelectedIndex
            Case 0
                tbtnSave.Enabled = False
                tbtnDel.Enabled = False
                tbtnLoad.Enabled = True
                tbtnQuery.Enabled = True
                tbtnRowAdd.Enabled = False
                tbtnRowDel.Enabled = False
                ftabMain.TabPages(0).BackColor = Color.WhiteSmoke
                ftabMain.TabPages(1).BackColor = Color.Gainsboro
                bnList.Visible = True
            Case 1
                tbtnSave.Enabled = True
                tbtnDel.Enabled = True
                tbtnLoad.Enabled = False
                tbtnQuery.Enabled = False
                tbtnRowAdd.Enabled = True
                tbtnRowDel.Enabled = True
                ftabMain.TabPages(0).BackColor = Color.Gainsboro
                ftabMain.TabPages(1).BackColor = Color.WhiteSmoke
                bnList.Visible = False
                ' Opening the detail tab with no current list row starts a new record instead of
                ' opening one.
                If Not DgvTrnleave.CurrentRow Is Nothing Then
                    uiTrnleave_OpenRow(DgvTrnleave.CurrentRow.Index)
                Else
                    uiTrnleave_NewData()
                End If
        End Select
    End Sub

    Private Sub ftabMain_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs)
        Select Case ftabMain.SelectedIndex
            Case 0

            Case 1

        End Select
    End Sub

    ''' <summary>
    ''' Header cells have a negative row or column index and are ignored; otherwise switching to tab
    ''' 1 opens the row through SelectedIndexChanged.
    ''' </summary>
    Private Sub DgvTrnovertime_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then
            Exit Sub
        End If
        If Not DgvTrnleave.CurrentRow Is Nothing Then
            ftabMain.SelectedIndex = 1
        End If
    End Sub

    ''' <summary>
    ''' Fills the three employee boxes from the Collection the selection dialog returns; Save and
    ''' row adding are enabled even when the dialog returns Nothing.
    ''' </summary>
    Public Overridable Function Load_employee() As Boolean
        Dim tmpdtempId As New DataTable
        Dim tmpdempleave As New DataTable
        Dim tmpCollEmployee As Collection
        Dim mdtemp_leave As DataTable = clsDataset.CreateTblLeave()

        Dim intCount As Integer = 1
        Dim retCollEmployee As Object

        retCollEmployee = Open_employee()
        If Not retCollEmployee Is Nothing Then
            tmpCollEmployee = CType(retCollEmployee, Collection)
            obj_employee_id.Text = CType(tmpCollEmployee("employee_id"), String)
            obj_employee_personalid.Text = CType(tmpCollEmployee("employee_personalid"), String)
            obj_employee_name.Text = CType(tmpCollEmployee("employee_name"), String)
            bolCancelNewDialog = True
        End If

        tbtnRowAdd.Enabled = True
        tbtnSave.Enabled = True
        tbtnDel.Enabled = False

    End Function

    ''' <summary>
    ''' The dialog is preselected with the employee_id field and returns what OpenDialog returns, a
    ''' Collection or Nothing.
    ''' </summary>
    Friend Function Open_employee() As Object
        Dim dlg As New dlgSelect_Employee
        dlg.StartPosition = FormStartPosition.CenterParent
        dlg.ShowInTaskbar = False

        dlg.dlgSetDataEmployeeSelected(employee_id)
        Return dlg.OpenDialog(Me, Me, "")
    End Function

    ''' <summary>
    ''' Looks up one display value by id through a cached lookup and writes it into the text box;
    ''' empty text or "0" clears the box instead.
    ''' </summary>
    Private Function ForObjName(ByVal str As String, ByVal objtxt As TextBox, ByVal colid As String, ByVal colname As String, ByVal spName As String) As Boolean
        Dim tmpdt As New DataTable
        Dim strName As String
        If str = "" Or str = "0" Then
            objtxt.Text = ""
        Else
            ' Quotes are doubled in the filter, e.g. O'Neil becomes colid= 'O''Neil'.
            strName = colid + "= '" + str.Replace("'", "''") + "'"
            DataFillFromCache(tmpdt, spName, strName, "")
            ' Prefixing "" turns a DBNull value into an empty string; a filter that matches no row
            ' makes Rows(0) throw.
            objtxt.Text = "" & tmpdt.Rows(0).Item(colname)
        End If
        ForObjName = True
    End Function

    Private Sub uiTrnleave_FormBeforeNew(ByRef result As Object)
        bolCancelNewDialog = False
    End Sub

    ''' <summary>
    ''' Stores the dataset and the two flags in fields for later use; nothing else happens here.
    ''' </summary>
    Public Sub receiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        mdataset = mds
        finish = mfinish
        worker = mworker
    End Sub


#End Region

    ''' <summary>
    ''' Sets the navigator buttons from the page number and total, e.g. page 3 of 3 disables Next
    ''' and Last and enables Previous and First, while page 1 of 3 does the reverse.
    ''' </summary>
    Private Function FormatToolbarList() As Boolean
        Me.bnList.Visible = True

        '-- Default Enable
        Me.bnpage.Enabled = True
        Me.bntotalPages.Enabled = True
        Me.bnRefresh.Enabled = True

        ' A page of 0 is shown as 1 so the comparisons below never see page 0.
        If bnList.Items("bnpage").Text = 0 Then
            bnList.Items("bnpage").Text = 1
        End If

        '-- Set Last to Position of Total Record
        If CInt(Me.bntotalPages.Text) = CInt(Me.bnpage.Text) Then
            Me.bnMoveLastItem.Enabled = False
            Me.bnMoveNextItem.Enabled = False
            Me.bnMoveLastItem.Enabled = False
        Else
            Me.bnMoveLastItem.Enabled = True
            Me.bnMoveNextItem.Enabled = True
            Me.bnMoveLastItem.Enabled = True
        End If

        If CInt(Me.bnpage.Text) > 1 Then
            Me.bnMovePreviousItem.Enabled = True
            Me.bnMoveFirstItem.Enabled = True
        Else
            Me.bnMovePreviousItem.Enabled = False
            Me.bnMoveFirstItem.Enabled = False
        End If

    End Function

    Private Sub bnMoveNextItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The button is disabled while the page loads so a double click cannot skip a page.
        ' Finally turns it back on even if the load fails; a failed load restores the page
        ' number and shows the error.
        bnMoveNextItem.Enabled = False
        ' The old page text is kept so a failed load can put it back.
        Dim oldPage As String = Me.bnpage.Text
        Try
            If CInt(Me.bnpage.Text) < CInt(Me.bntotalPages.Text) Then
                Me.bnpage.Text = CStr(CInt(Me.bnpage.Text) + 1)
                uiTrnleave_Retrieve()
            End If
        Catch ex As Exception
            Me.bnpage.Text = oldPage
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            bnMoveNextItem.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Moves back only from page 2 or higher; exceptions are swallowed and the button is enabled
    ''' again in Finally.
    ''' </summary>
    Private Sub bnMovePreviousItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        bnMovePreviousItem.Enabled = False
        Try
            If CInt(Me.bnpage.Text) > 1 Then
                Me.bnpage.Text = CStr(CInt(Me.bnpage.Text) - 1)
                uiTrnleave_Retrieve()
            End If
        Catch ex As Exception

        Finally
            bnMovePreviousItem.Enabled = True
        End Try
    End Sub
    ''' <summary>
    ''' Jumps to the page named in bntotalPages and reloads; any error is swallowed.
    ''' </summary>
    Private Sub bnMoveLastItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        bnMoveLastItem.Enabled = False
        Try
            Me.bnpage.Text = CStr(CInt(Me.bntotalPages.Text))
            uiTrnleave_Retrieve()
        Catch ex As Exception

        Finally
            bnMoveLastItem.Enabled = True
        End Try
    End Sub
    ''' <summary>
    ''' Jumps to page 1 and reloads; any error is swallowed.
    ''' </summary>
    Private Sub bnMoveFirstItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        bnMoveFirstItem.Enabled = False
        Try
            Me.bnpage.Text = 1
            uiTrnleave_Retrieve()
        Catch ex As Exception

        Finally
            bnMoveFirstItem.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the current page as it stands, with no page change.
    ''' </summary>
    Private Sub bnRefresh_Click(ByVal sender As Object, ByVal e As EventArgs)
        uiTrnleave_Retrieve()
    End Sub

    ''' <summary>
    ''' A checked box enables its combo with a white background; unchecked disables it and greys it
    ''' out.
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

    Private Sub cboCategories_SelectedValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        txtSearch.Enabled = True
        txtSearch.BackColor = Color.White
    End Sub

    Private Sub chkDepartment_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' The helper below then sets the final enabled state from the check box.
        cboDepartment.Enabled = True
        chkCheckedCmb(chkDepartment, cboDepartment)
    End Sub

    ''' <summary>
    ''' Runs for every formatted cell, so the row colour and button state are set repeatedly as the
    ''' grid paints.
    ''' </summary>
    Private Sub DgvTrnovertime_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs)
        Dim dgRow As DataGridView = sender
        Dim row As DataGridViewRow = CType(dgRow.Rows(e.RowIndex), DataGridViewRow)

        Try
            ' Approved rows are green and all others white, a DBNull value too.
            If IsDBNull(row.Cells("leave_isapproval").Value) Then
                row.DefaultCellStyle.BackColor = Color.White
            ElseIf CType(row.Cells("leave_isapproval").Value, Boolean) Then
                row.DefaultCellStyle.BackColor = Color.PaleGreen
            Else
                If CType(row.Cells("leave_isapproval").Value, Boolean) = True Then
                    row.DefaultCellStyle.BackColor = Color.MistyRose
                Else
                    row.DefaultCellStyle.BackColor = Color.White
                End If

            End If

            'Untuk SaveButton
            If Not bolConfirmSaveBeforeMove Then
                tbtnSave.Enabled = False
                tbtnDel.Enabled = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub DgvTrnleave_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs)

    End Sub

    ''' <summary>
    ''' Any nonzero value from the service counts as expired, e.g. 1 or -1 returns True and 0
    ''' returns False.
    ''' </summary>
    Private Function GetLeaveexpired(ByVal tahun As Integer, ByVal id As String) As Boolean
        Dim retval As Integer
        retval = Me.wsDataset.Getleaveexpired(tahun, id)

        If retval = 0 Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' The leave-type list is rebuilt from its cached lookup each time the combo opens.
    ''' </summary>
    Private Sub obj_Cuti_id_DropDown(ByVal sender As Object, ByVal e As System.EventArgs)

        DataFillFromCache(tbl_cuti, "gc_Mstcutiemp_SelectComboDefault", "", "")
        Me.ComboLink(Me.obj_Cuti_id, "cuti_id", "cuti_name", tbl_cuti, True)
    End Sub

    ''' <summary>
    ''' Sets the leave total from the chosen type: three ids make it editable and reset it to 0, one
    ''' id locks it at 3, five ids lock it at 2, and any other id leaves the box unchanged.
    ''' </summary>
    Private Sub obj_Cuti_id_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim value As Object = obj_Cuti_id.Text
        Dim IsjumlahHari As Boolean
        ' An empty combo text skips all the checks.
        If Not value = Nothing Then

            IsjumlahHari = (obj_Cuti_id.SelectedValue.ToString = "10000") Or (obj_Cuti_id.SelectedValue.ToString = "10008") Or (obj_Cuti_id.SelectedValue.ToString = "10009")  ' Cuticomm /pribadi  V/D/I/N
            If IsjumlahHari Then
                obj_Leave_total.Enabled = True
                obj_Leave_total.Text = 0
            Else
                IsjumlahHari = (obj_Cuti_id.SelectedValue.ToString = "10001")  ' Cuticomm Bersama
                If IsjumlahHari Then
                    obj_Leave_total.Enabled = False
                    obj_Leave_total.Text = 3
                Else
                    IsjumlahHari = (obj_Cuti_id.SelectedValue.ToString = "10002") _
                    Or (obj_Cuti_id.SelectedValue.ToString = "10003") _
                    Or (obj_Cuti_id.SelectedValue.ToString = "10004") _
                    Or (obj_Cuti_id.SelectedValue.ToString = "10005") _
                    Or (obj_Cuti_id.SelectedValue.ToString = "10006")
                    If IsjumlahHari Then
                        ' vcl V/C/D/R  V
                        obj_Leave_total.Enabled = False
                        obj_Leave_total.Text = 2
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub obj_employee_id_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Each time the combo opens, the year list is limited to open leave years of the employee in
    ''' the id box, with quotes in the id doubled.
    ''' </summary>
    Private Sub obj_Leave_id_DropDown(ByVal sender As Object, ByVal e As System.EventArgs)
        obj_Leave_id.Enabled = True

        DataFillFromCache(tbl_Mstthn, "gc_Mstleave_SelectComboDefault", String.Format(" leave_id in (select leave_id from master_employeeleaveyear where employee_id ='{0}' and isclosed =0 )", obj_employee_id.Text.Replace("'", "''")), "")
        Me.ComboLink(Me.obj_Leave_id, "leave_id", "leave_year", tbl_Mstthn, True)
    End Sub


    Private Sub DgvTrnleave_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs)

    End Sub
End Class
