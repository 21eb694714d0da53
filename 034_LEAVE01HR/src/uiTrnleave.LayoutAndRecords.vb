Imports System.IO
Imports System.Data.OleDb
Imports FlatTabControl
Imports System.Data.SqlClient
Imports C1.C1Zip
Imports Microsoft.Reporting.WinForms

Partial Public Class uiTrnleave
    Inherits uiBase

#Region "Function Layout"

    ''' <summary>
    ''' Sets anchors, docking, grid formats and the extra toolbar buttons. It has no Return, so it
    ''' yields False.
    ''' </summary>
    Private Function InitLayoutUI() As Boolean
        '========================================================================================================
        '---------------------- menata letak layar program
        '========================================================================================================

        '---------------------------------------
        'diawal program semua pakai anchor bottom dulu, 
        'supaya semua tabel transaksi mendorong ke bawah
        ftabMain.Anchor = AnchorStyles.Bottom
        ' Anchor += adds the flags' numeric values. This equals OR only because the = above resets
        ' the value and each flag is added once: Bottom 2 + Top 1 + Right 8 + Left 4 = 15, all
        ' four sides.
        ftabMain.Anchor += AnchorStyles.Top
        ftabMain.Anchor += AnchorStyles.Right
        ftabMain.Anchor += AnchorStyles.Left
        ftabDataDetil.Anchor = AnchorStyles.Bottom
        ftabDataDetil.Anchor += AnchorStyles.Top
        ftabDataDetil.Anchor += AnchorStyles.Right
        ftabDataDetil.Anchor += AnchorStyles.Left

        ' Unlike the two tab controls, these grids add to whatever Anchor they already had, with
        ' no reset first.
        DgvTrnleavedetail.Anchor += AnchorStyles.Bottom
        DgvTrnleavedetail.Anchor += AnchorStyles.Top
        DgvTrnleavedetail.Anchor += AnchorStyles.Right
        DgvTrnleavedetail.Anchor += AnchorStyles.Left

        DgvTrnOvertimeapproval.Anchor += AnchorStyles.Bottom
        DgvTrnOvertimeapproval.Anchor += AnchorStyles.Top
        DgvTrnOvertimeapproval.Anchor += AnchorStyles.Right
        DgvTrnOvertimeapproval.Anchor += AnchorStyles.Left

        ' Indexes the second tab page, so ftabMain needs at least two pages.
        ftabMain.TabPages(1).BackColor = Color.Gainsboro
        '---------------------------------------
        PnlDfSearch.Dock = DockStyle.Top
        ' The search panel starts hidden and is docked to the top for when it is shown.
        PnlDfSearch.Visible = False

        PnlDfMain.Dock = DockStyle.Fill

        '---------------------------------------
        'set tabel header dan tabel detil mengisi area kosong panel utama
        DgvTrnleave.Dock = DockStyle.Fill

        ' Anchor and Dock exclude each other in WinForms, so Dock Fill here takes the place of the
        ' anchors set above.
        DgvTrnleavedetail.Dock = DockStyle.Fill

        DgvTrnOvertimeapproval.Dock = DockStyle.Fill

        '----------------------------------------------------------
        'dataGridView Master
        '----------------------------------------------------------
        FormatDgvLeave(DgvTrnleave)

        ' Each grid gets its own formatter, so the column setup for the detail and approval grids
        ' lives in those helpers.
        FormatDgvLeavedetil(DgvTrnleavedetail)

        FormatDgvTrnOvertimeapproval(DgvTrnOvertimeapproval)

        '---------------------------------------
        'enable controls tambahan
        tbtnRowAdd.Visible = True
        ' The row add and delete buttons are shown here. Adding a row acts only on the detail tab
        ' (see uiTrnleave_RowDetilAdd).
        tbtnRowDel.Visible = True
        ToolStripSeparator4.Visible = True
    End Function

#End Region
#Region "Function Binding"

    ''' <summary>
    ''' Clears every header binding. It must run before tbl_leave_Temp is cleared or reloaded, and
    ''' be followed by BindingStart; uiTrnLeave_OpenRowMaster keeps that Stop, Clear, Start, Merge
    ''' order.
    ''' </summary>
    Private Function BindingStop() As Boolean

        '---------------------------------------
        'header
        obj_Employee_leaveid.DataBindings.Clear()

        obj_employee_id.DataBindings.Clear()
        obj_employee_personalid.DataBindings.Clear()
        obj_employee_name.DataBindings.Clear()
        obj_leave_date.DataBindings.Clear()
        obj_Leave_total.DataBindings.Clear()
        obj_Leave_id.DataBindings.Clear()
        obj_Cuti_id.DataBindings.Clear()
        obj_nama_1.DataBindings.Clear()
        obj_nama_2.DataBindings.Clear()
        obj_telp.DataBindings.Clear()
        Obj_cuti_pakai.DataBindings.Clear()
        obj_sisa_cuti.DataBindings.Clear()

        obj_Leave_isapproval.DataBindings.Clear()
        obj_Leave_createdate.DataBindings.Clear()
        obj_Leave_modifyby.DataBindings.Clear()
        obj_Leave_modifydate.DataBindings.Clear()
        obj_Leave_createby.DataBindings.Clear()

        Return True
    End Function

    ''' <summary>
    ''' Binds each header control to a column of tbl_leave_Temp. Adding a second binding for the
    ''' same control property throws, so this must follow BindingStop.
    ''' </summary>
    Private Function BindingStart() As Boolean


        '---------------------------------------
        'header
        obj_Employee_leaveid.DataBindings.Add(New Binding("Text", tbl_leave_Temp, "employee_leaveid"))
        obj_employee_id.DataBindings.Add(New Binding("Text", tbl_leave_Temp, "employee_id"))
        obj_employee_personalid.DataBindings.Add(New Binding("Text", tbl_leave_Temp, "employee_personalid"))
        obj_employee_name.DataBindings.Add(New Binding("Text", tbl_leave_Temp, "employee_name"))
        ' Binding matches the property name without regard to case, so "text" binds Text.
        obj_leave_date.DataBindings.Add(New Binding("text", tbl_leave_Temp, "leave_date"))
        ' A SelectedValue binding shows a value only when the combo's list holds a matching item,
        ' so the list must be loaded for the value to appear.
        obj_Leave_id.DataBindings.Add(New Binding("SelectedValue", tbl_leave_Temp, "leave_id"))
        obj_Cuti_id.DataBindings.Add(New Binding("SelectedValue", tbl_leave_Temp, "cuti_id"))
        obj_nama_1.DataBindings.Add(New Binding("Text", tbl_leave_Temp, "name_job1"))
        obj_nama_2.DataBindings.Add(New Binding("Text", tbl_leave_Temp, "name_job2"))
        obj_telp.DataBindings.Add(New Binding("Text", tbl_leave_Temp, "employee_phone"))
        obj_Leave_total.DataBindings.Add(New Binding("text", tbl_leave_Temp, "leave_total"))
        Obj_cuti_pakai.DataBindings.Add(New Binding("Text", tbl_leave_Temp, "cuti_pakai"))
        obj_sisa_cuti.DataBindings.Add(New Binding("Text", tbl_leave_Temp, "sisa_cuti"))

        ' The checkbox binds Checked, so leave_isapproval has to convert to Boolean.
        obj_Leave_isapproval.DataBindings.Add(New Binding("Checked", tbl_leave_Temp, "leave_isapproval"))

        obj_Leave_createdate.DataBindings.Add(New Binding("Text", tbl_leave_Temp, "leave_createdate"))
        obj_Leave_modifyby.DataBindings.Add(New Binding("Text", tbl_leave_Temp, "leave_modifyby"))
        obj_Leave_modifydate.DataBindings.Add(New Binding("Text", tbl_leave_Temp, "leave_modifydate"))
        obj_Leave_createby.DataBindings.Add(New Binding("Text", tbl_leave_Temp, "leave_createby"))

        Return True
    End Function

#End Region
#Region "Function NewData"

    ''' <summary>
    ''' Raises FormBeforeNew, then resets the detail and approval tables and adds one empty header
    ''' row, then raises FormAfterNew. It has no Return, so it yields False.
    ''' </summary>
    Private Function uiTrnleave_NewData() As Boolean
        '=============================================================================
        'Initialize New Data Header with empty record
        '-----------------------------------------------------------------------------
        'OUTPUT : true/false
        '=============================================================================

        Dim objResult As Object = New Object()

        '----------------------------------------------------------
        'before event
        RaiseEvent FormBeforeNew(objResult)

        '----------------------------------------------------------
        'init values
        tbl_leave_Temp.Clear()
        ' The Clear touches only the old table, because the next line replaces tbl_Leavedetil with
        ' a fresh one. The grid is pointed at the new table below.
        tbl_Leavedetil.Clear()
        tbl_Leavedetil = clsDataset.CreateTblLeavedetil

        ' New detail rows hold 0 as the header id until Save copies in the header's
        ' employee_leaveid.
        tbl_Leavedetil.Columns("employee_leaveid").DefaultValue = 0
        ' Line numbers count 10, 20, 30 for new rows: seed 10, step 10. The DBNull default leaves
        ' the numbering to the auto-increment.
        tbl_Leavedetil.Columns("leavedetil_line").DefaultValue = DBNull.Value
        tbl_Leavedetil.Columns("leavedetil_line").AutoIncrement = True
        tbl_Leavedetil.Columns("leavedetil_line").AutoIncrementSeed = 10
        tbl_Leavedetil.Columns("leavedetil_line").AutoIncrementStep = 10
        DgvTrnleavedetail.DataSource = tbl_Leavedetil

        tbl_LeaveApproval.Clear()
        ' Replaced the same way as the detail table. Its employee_leaveid also defaults to 0.
        tbl_LeaveApproval = clsDataset.CreateTblLeaveApproval
        tbl_LeaveApproval.Columns("employee_leaveid").DefaultValue = 0
        DgvTrnOvertimeapproval.DataSource = tbl_LeaveApproval

        ' Commits any pending header edit before AddNew starts a new row.
        Me.BindingContext(tbl_leave_Temp).EndCurrentEdit()

        '----------------------------------------------------------
        'add new empty data
        Try
            ' AddNew through the binding context adds a row to tbl_leave_Temp. EndCurrentEdit
            ' commits it, so Save later sees its RowState as Added.
            Me.BindingContext(tbl_leave_Temp).AddNew()
            Me.BindingContext(tbl_leave_Temp).EndCurrentEdit()
            Me.BindingContext(tbl_Leavedetil).EndCurrentEdit()
            ' Measured right after the empty row is committed, before the user types anything.
            tbl_Leave_Temp_Size = clsUtil.GetDataTableSize(tbl_leave_Temp)
            tbl_Leavedetil_Size = clsUtil.GetDataTableSize(tbl_Leavedetil)

        Catch ex As Exception
            ' Shows ex.Source, the name of the failing object or assembly, not the message.
            MessageBox.Show(ex.Source)
        End Try

        '----------------------------------------------------------
        'after event
        RaiseEvent FormAfterNew(objResult)

    End Function

#End Region
#Region "Function Retrieve, Save, Print"

    ''' <summary>
    ''' Builds one criteria string from List_Criteria plus each checked filter. Every piece is
    ''' wrapped as " (...) " and joined with " AND ", then one page goes into tbl_leave. For
    ''' example, List_Criteria "" with ID search p1 and office p2 gives " (p1)  AND  (p2) ".
    ''' </summary>
    Public Function uiTrnleave_Retrieve() As Boolean
        '=============================================================================
        '         fungsi untuk mencari transaksi 
        '-----------------------------------------------------------------------------
        'INPUT  :   Page -> halaman yang akan ditampilkan
        '           txtsearch -> kriteria pencarian teks, 
        '           chkCategories -> kriteria pencarian berdasarkan categories 
        '                           => ID, NIK, Name
        '           List_Criteria -> kriteria SQL pencarian berdasarkan criteria 
        '                           op AND PROPERTY OP ...
        '=============================================================================

        Dim category As String = ""
        ' This takes criteria while it is still "". The real value is assigned after the filters
        ' are built.
        Dim listCriteria As String = ""
        Dim rowCount As Integer = 0
        Dim search As System.Windows.Forms.TextBox
        Dim par As String = ""
        Dim criteria As String = ""
        ' A scratch TextBox only carries combo values into clsUtil.RefParser, which takes a
        ' TextBox.
        search = New System.Windows.Forms.TextBox
        category = cboCategories.SelectedItem
        listCriteria = criteria
        ' The grid's table is cleared before the Page check, so an early exit leaves it empty.
        tbl_leave.Clear()

        Try
            'Exit function if Page <=0 to avoid retrieving data
            Page = bnrow.Text
            ' Page is the rows per page from bnrow. It is the divisor in the page count below, so
            ' zero or less stops here. Non-numeric text throws on the conversion above, and the
            ' Catch shows it.
            If Page <= 0 Then
                Exit Function
            End If
            criteria = List_Criteria

            ' Only the values "ID", "NIK" and "NAME" add a condition. Any other category adds
            ' nothing.
            If chkCategories.Checked = True Then
                If category = "ID" Then
                    par = clsUtil.RefParser("employee_id", txtSearch)
                    If criteria = "" Then
                        criteria = " (" & par & ") "
                    Else
                        criteria = criteria & " AND  (" & par & ") "
                    End If
                End If
                If category = "NIK" Then
                    par = clsUtil.RefParser("employee_personalid", txtSearch)
                    If criteria = "" Then
                        criteria = " (" & par & ") "
                    Else
                        criteria = criteria & " AND  (" & par & ") "
                    End If
                End If
                If category = "NAME" Then
                    ' Name search goes through RefParserLike. The id and NIK searches use
                    ' RefParser.
                    par = clsUtil.RefParserLike("employee_name", txtSearch)
                    If criteria = "" Then
                        criteria = " (" & par & ") "
                    Else
                        criteria = criteria & " AND  (" & par & ") "
                    End If
                End If
            End If
            If chkOffice.Checked = True Then
                ' The selected id, or "0", is put in the scratch box for RefParser. Office,
                ' division, department and unit all follow this pattern.
                If cboOffice.SelectedValue = "0" Then
                    search.Text = "0"
                Else
                    search.Text = cboOffice.SelectedValue
                End If
                par = clsUtil.RefParser("office_id", search)
                If criteria = "" Then
                    criteria = " (" & par & ") "
                Else
                    criteria = criteria & " AND  (" & par & ") "
                End If
            End If
            If chkDivision.Checked = True Then
                If cboDivision.SelectedValue = "0" Then
                    search.Text = "0"
                Else
                    search.Text = cboDivision.SelectedValue
                End If

                par = clsUtil.RefParser("division_id", search)
                If criteria = "" Then
                    criteria = " (" & par & ") "
                Else
                    criteria = criteria & " AND  (" & par & ") "
                End If
            End If
            If chkDepartment.Checked = True Then
                If cboDepartment.SelectedValue = "0" Then
                    search.Text = "0"
                Else
                    search.Text = cboDepartment.SelectedValue
                End If
                par = clsUtil.RefParser("department_id", search)
                If criteria = "" Then
                    criteria = " (" & par & ") "
                Else
                    criteria = criteria & " AND  (" & par & ") "
                End If
            End If
            If chkUnit.Checked = True Then
                If cboUnit.SelectedValue = "0" Then
                    search.Text = "0"
                Else
                    search.Text = cboUnit.SelectedValue
                End If
                par = clsUtil.RefParser("unit_id", search)
                If criteria = "" Then
                    criteria = " (" & par & ") "
                Else
                    criteria = criteria & " AND  (" & par & ") "
                End If
            End If
            ' The advanced text goes in as typed, with only spaces and parentheses around it, so
            ' it must already be a valid condition.
            If chkAdvSearch.Checked = True Then
                If Trim(txtAdvSearch.Text) <> "" Then
                    par = " " & txtAdvSearch.Text & " "
                    If criteria = "" Then
                        criteria = " (" & par & ") "
                    Else
                        criteria = criteria & " AND  (" & par & ") "
                    End If
                End If
            End If
            listCriteria = criteria


            ' bnpage.Text is the page to fetch, Page its size, and _CHANNEL goes along to the
            ' fill.
            Call DataFillPage(tbl_leave, "leave_SelectWS", listCriteria, bnpage.Text, Page, _CHANNEL)
            If tbl_leave.Rows.Count > 0 Then
                ' The total match count comes back in the "rows" column of the first row. With no
                ' rows it stays 0, giving 0 pages.
                rowCount = tbl_leave.Rows(0).Item("rows")
            End If
            DgvTrnleave.DataSource = tbl_leave
            'set total pages
            bntotalPages.Text = IIf(rowCount Mod Page > 0, Math.Floor(rowCount / Page) + 1, rowCount / Page)

            '---------------------------------------
            'format toolbar and menu
            FormatToolbarList()

        Catch ex As Exception
            ' Any failure in building or filling, including the Page conversion, ends here.
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Commits pending edits and collects the changes of the header, detail and approval tables. It
    ''' sends them in one DataSet to the service, then reloads the header and accepts the local
    ''' changes. FormBeforeSave and FormAfterSave bracket the whole run.
    ''' </summary>
    Private Function uiTrnleave_Save() As Boolean
        '=============================================================================
        '   menyimpan data di layar, ke file dataset dan database.
        '       Bila obyek dataset null, maka file dataset akan dibuat dari data di
        '       layar dengan metoda fill.
        '       Bila file dataset sudah dibentuk dan tidak null, maka data yang berubah
        '       pada file dataset akan didetect dengan metoda getchanges, dan hanya
        '       datachanges yang akan disimpan ke database dengan metoda update
        '-----------------------------------------------------------------------------
        ' INPUT : none
        ' OUTPUT    : true/false
        '=============================================================================

        Dim objResult As System.Object = New Object()
        Dim SQLstring As String
        Dim rowIndex As Integer = 0
        Dim objDs As New DataSet
        Dim dsChanges As DataSet
        Dim currentRowState As DataRowState
        Dim newLeaveLine As String
        Dim saveStatus As FormSaveResult
        Dim result As Boolean
        Dim tblChanges_tbl_leave As DataTable
        Dim tblChanges_tbl_Leavedetil As DataTable
        Dim tblChanges_tbl_LeaveApproval As DataTable
        Dim delIndex As Integer
        Dim top As Integer

        ' The cursor is set back to Arrow at the end on every path, since all failures inside are
        ' caught.
        Me.Cursor = Cursors.WaitCursor
        '----------------------------------------------------------
        'before event
        RaiseEvent FormBeforeSave(objResult)

        '----------------------------------------------------------
        'get changes
        Me.BindingContext(tbl_leave_Temp).EndCurrentEdit()
        ' EndCurrentEdit first, so edits still held in the bound controls count. GetChanges
        ' returns Nothing when a table has none.
        tblChanges_tbl_leave = tbl_leave_Temp.GetChanges
        ' The grid's EndEdit pushes a cell still being edited into its row before the currency
        ' manager commits it.
        DgvTrnleavedetail.EndEdit()
        Me.BindingContext(tbl_Leavedetil).EndCurrentEdit()
        tblChanges_tbl_Leavedetil = tbl_Leavedetil.GetChanges
        DgvTrnOvertimeapproval.EndEdit()
        Me.BindingContext(tbl_LeaveApproval).EndCurrentEdit()
        tblChanges_tbl_LeaveApproval = tbl_LeaveApproval.GetChanges

        '----------------------------------------------------------
        'save if has changes
        If Not tblChanges_tbl_leave Is Nothing _
        Or Not tblChanges_tbl_Leavedetil Is Nothing _
        Or Not tblChanges_tbl_LeaveApproval Is Nothing Then
            ' Only runs when at least one table has changes. Otherwise the Nochanges branch below
            ' runs.
            Try
                'get current state
                currentRowState = tbl_leave_Temp.Rows(0).RowState
                'get textboxapk value
                objResult = tbl_leave_Temp.Rows(0)("employee_leaveid")

                'copy hasil perubahan Caas Table Temp ke Table DataSet
                If Not tblChanges_tbl_leave Is Nothing Then
                    ' The GetChanges result belongs to no DataSet, so it can be added here. It is
                    ' renamed so the read-back after the call can find it by name.
                    objDs.Tables.Add(tblChanges_tbl_leave)
                    objDs.Tables(objDs.Tables.Count - 1).TableName = "tbl_leave_Temp"
                End If
                'copy hasil perubahan Caas Table Temp ke Table DataSet
                If Not tblChanges_tbl_Leavedetil Is Nothing Then
                    ' Added detail rows get the header's current employee_leaveid. For a new
                    ' header that is whatever tbl_leave_Temp holds before saving.
                    For top = 0 To tbl_Leavedetil.Rows.Count - 1
                        If tbl_Leavedetil.Rows(top).RowState = DataRowState.Added Then
                            tbl_Leavedetil.Rows(top).Item("employee_leaveid") = objResult
                        End If
                    Next
                    ' GetChanges is taken again because the first copy was made before the ids
                    ' were written, and it would still hold the old values.
                    tblChanges_tbl_Leavedetil = tbl_Leavedetil.GetChanges
                    objDs.Tables.Add(tblChanges_tbl_Leavedetil)
                    objDs.Tables(objDs.Tables.Count - 1).TableName = "tbl_Leavedetil"
                End If

                If Not tblChanges_tbl_LeaveApproval Is Nothing Then
                    For top = 0 To tbl_LeaveApproval.Rows.Count - 1
                        If tbl_LeaveApproval.Rows(top).RowState = DataRowState.Added Then
                            tbl_LeaveApproval.Rows(top).Item("employee_leaveid") = objResult
                        End If
                    Next

                    ' Same re-take as for the details. Approvals travel as
                    ' "tbl_LeaveApproval_Temp".
                    tblChanges_tbl_LeaveApproval = tbl_LeaveApproval.GetChanges
                    objDs.Tables.Add(tblChanges_tbl_LeaveApproval)
                    objDs.Tables(objDs.Tables.Count - 1).TableName = "tbl_LeaveApproval_Temp"
                End If
                ' A False reply becomes an exception. The Catch then reports it, and no local
                ' table is accepted, so the changes stay pending for another try.
                result = wsDataset.uiTrnleave_Save(objDs, objResult, UserName)
                If Not result Then
                    Throw New Exception("Cannot Save Data")
                End If

                'save to tables
                If Not tblChanges_tbl_leave Is Nothing Then
                    'save to table delivery header
                    tbl_leave_Temp.Clear()
                    ' The header is rebuilt from objDs's "tbl_leave_Temp" after the call, then
                    ' marked unchanged.
                    tbl_leave_Temp.Merge(objDs.Tables("tbl_leave_Temp"))
                    tbl_leave_Temp.AcceptChanges()
                End If
                ' After the call, added detail rows take the saved header's id, before
                ' AcceptChanges turns them Unchanged. The approval table gets no such pass.
                For top = 0 To tbl_Leavedetil.Rows.Count - 1
                    If tbl_Leavedetil.Rows(top).RowState = DataRowState.Added Then
                        ' New day rows take the saved header's id (the employee_id field is never set).
                        tbl_Leavedetil.Rows(top).Item("employee_leaveid") = tbl_leave_Temp.Rows(0).Item("employee_leaveid")
                    End If
                Next
                ' Accepting here makes a second Save with no new edits take the Nochanges branch.
                tbl_Leavedetil.AcceptChanges()
                tbl_LeaveApproval.AcceptChanges()
                '----------------------------------------------------------
                'update DataGrid, changes row state saved
                If currentRowState = DataRowState.Added Then
                    'add new data
                    tbl_leave.Merge(tbl_leave_Temp)
                    ' Position is set to Count, one past the end. The currency manager clamps it
                    ' to the last row, so the grid lands on the saved record.
                    Me.BindingContext(tbl_leave).Position = Me.BindingContext(tbl_leave).Count
                ElseIf currentRowState = DataRowState.Modified Then

                    'update existing record
                    delIndex = Me.BindingContext(tbl_leave).Position
                    ' The old row is removed through the default view at the current position
                    ' before the merge, so tbl_leave does not keep both the old copy and the saved
                    ' one.
                    tbl_leave.Rows.Remove(tbl_leave.DefaultView(delIndex).Row)
                    tbl_leave.Merge(tbl_leave_Temp)
                    Me.BindingContext(tbl_leave).Position = Me.BindingContext(tbl_leave).Count
                Else
                    'do nothing
                End If
                ' Runs only after a successful save, once tbl_leave holds the saved header.
                uiTrnleave_RefreshPosition()

                '----------------------------------------------------------
                'new save event, because update commit db, otherwise no trigger
                saveStatus = FormSaveResult.SaveSuccess
                ' result has just been set to True, so the success message always shows on this
                ' path.
                result = True
                If result = True Then
                    MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            Catch ex As Exception
                'save event
                saveStatus = FormSaveResult.SaveError
                ' saveStatus SaveError is what FormAfterSave receives after any failure in the
                ' block.
                MessageBox.Show("Data Cannot Be Saved" & vbCrLf & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
            End Try
        Else
            ' No table had changes, so nothing is sent and the user is told all is saved.
            saveStatus = FormSaveResult.Nochanges
            result = True
            If result = True Then
                MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If

        'save event
        RaiseEvent FormAfterSave(objResult, saveStatus)

        ' Reached on every path, since the Try catches every exception.
        Me.Cursor = Cursors.Arrow
    End Function

    Public Function uiTrnleave_Print(ByVal preview As Boolean) As Boolean
        '=============================================================================
        '       print data berdasarkan criteria di database
        '-----------------------------------------------------------------------------
        ' INPUT : none
        ' OUTPUT    : true/false
        '=============================================================================
    End Function

#End Region
#Region "Function Delete"

    ''' <summary>
    ''' Asks for confirmation only when the grid has a current row. FormBeforeDelete and
    ''' FormAfterDelete are raised either way.
    ''' </summary>
    Private Function uiTrnleave_Delete() As Boolean
        '=============================================================================
        '   menghapus data header dan detil jika ada
        '-----------------------------------------------------------------------------'
        'INPUT      : none
        'OUTPUT     : true/false
        '=============================================================================

        Dim Msg As String = ""
        Dim objResult As System.Object = New Object()

        Me.Cursor = Cursors.WaitCursor
        '----------------------------------------------------------
        'before event
        RaiseEvent FormBeforeDelete(objResult)

        Me.Cursor = Cursors.WaitCursor

        If Not DgvTrnleave.CurrentRow Is Nothing Then
            ' The DialogResult becomes an Integer and is stored as a string. The comparison works
            ' because DialogResult.Yes and MsgBoxResult.Yes are both 6, and "6" converts back for
            ' the test.
            Msg = CInt(MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question))

            If Msg = MsgBoxResult.Yes Then
                'delete detil dan header
                Call uiTrnleave_DeleteRow(DgvTrnleave.CurrentRow.Index)
            End If
        End If

        '----------------------------------------------------------
        'after event
        RaiseEvent FormAfterDelete(objResult)

        Me.Cursor = Cursors.Arrow
    End Function

    ''' <summary>
    ''' Deletes the record on the service by its grid key, then picks which row to open next and
    ''' removes the deleted one from tbl_leave. If the service call throws, the Catch shows it and
    ''' the local rows stay.
    ''' </summary>
    Private Function uiTrnleave_DeleteRow(ByVal rowIndex As Integer) As Boolean
        '=============================================================================
        '   menghapus data header dan detil row ke file dataset dan database.
        '-----------------------------------------------------------------------------
        ' INPUT     : Id header dan Id detil
        ' OUTPUT    : true/false
        '=============================================================================

        Dim dbConn As New OleDbConnection(DSN)
        Dim pk As String
        Dim openRowIndex As Integer
        Dim saveStatus As FormSaveResult
        Dim result As Boolean
        Dim msg As String

        ' The key is read from the grid cell before any row is removed.
        pk = DgvTrnleave.Rows(rowIndex).Cells("employee_leaveid").Value
        Try
            Call wsDataset.uiTrnleave_DeleteRow(pk)

            ' With one row only, the header is cleared and the row removed, and nothing is opened.
            If DgvTrnleave.Rows.Count > 1 Then
                If rowIndex = 0 Then
                    ' The first row is deleted, so row 1 is opened while row 0 still exists, then
                    ' row 0 is removed.
                    openRowIndex = rowIndex + 1
                    uiTrnleave_OpenRow(openRowIndex)

                    'delete DgvTrnleave row
                    tbl_leave.Rows.Remove(tbl_leave.DefaultView(rowIndex).Row)
                ElseIf rowIndex = DgvTrnleave.Rows.Count - 1 Then
                    ' For the last row, the previous row is opened, then the deleted one is
                    ' removed.
                    openRowIndex = rowIndex - 1
                    uiTrnleave_OpenRow(openRowIndex)

                    'delete DgvTrnleave row
                    tbl_leave.Rows.Remove(tbl_leave.DefaultView(rowIndex).Row)
                Else
                    'delete DgvTrnleave row
                    tbl_leave.Rows.Remove(tbl_leave.DefaultView(rowIndex).Row)
                    ' In the middle, the row is removed first, so the same index now opens the
                    ' following record. For example, with 3 rows, deleting index 1 opens what was
                    ' index 2.
                    uiTrnleave_OpenRow(rowIndex)
                End If
            Else

                'delete Header table
                tbl_leave_Temp.Clear()
                'delete DgvTrnleave row
                tbl_leave.Rows.Remove(tbl_leave.DefaultView(rowIndex).Row)
            End If

        Catch ex As OleDb.OleDbException
            MessageBox.Show(ex.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
        End Try
    End Function

#End Region
#Region "Function OpenDgv, OpenRow, SaveRow"

    ''' <summary>
    ''' Reads the key from the given grid row, then loads the header, detail and approval for it, in
    ''' that order. A failure in one skips the rest and shows the message. The after event still
    ''' fires, and the method returns True every time.
    ''' </summary>
    Private Function uiTrnleave_OpenRow(ByVal rowIndex As Integer) As Boolean
        '=============================================================================
        '   membuka data header dan detil per row berdasarkan primary key index 
        '   tertentu pada tabel dataset header
        '-----------------------------------------------------------------------------

        Dim dbConn As New OleDbConnection(DSN)
        Dim pk As String
        pk = DgvTrnleave.Rows(rowIndex).Cells("employee_leaveid").Value

        Me.Cursor = Cursors.WaitCursor
        '----------------------------------------------------------
        'before event
        RaiseEvent FormBeforeOpenRow(pk)

        Try
            ' The header load clears and rebinds the header controls. The next two calls replace
            ' the detail and approval tables behind their grids.
            Call uiTrnLeave_OpenRowMaster(pk, dbConn)
            Call uiTrnLeave_OpenRowDetil(pk, dbConn)
            Call uiTrnleave_OpenRowapproval(pk, dbConn)

        Catch Exc As Exception
            MessageBox.Show(Exc.Message, "Master Transaction Leave: uiTrnleave_OpenRow()", _
            MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
        End Try

        '----------------------------------------------------------
        'after event
        RaiseEvent FormAfterOpenRow(pk)

        Me.Cursor = Cursors.Arrow
        Return True
    End Function

    ''' <summary>
    ''' Replaces tbl_Leavedetil with the table the service returns, then resumes line numbering
    ''' after the highest existing line.
    ''' </summary>
    Private Function uiTrnLeave_OpenRowDetil(ByVal employee_leaveid As String, _
     ByVal dbConn As OleDbConnection) As Boolean
        '=============================================================================
        '   membuka data header per row berdasarkan nomor ID tertentu 
        '   menggunakan datatable dan dataadapter detil
        '-----------------------------------------------------------------------------

        Dim tempDs As New DataSet

        fLoadingIndicator.SetMessage("Loading Open Data Master")
        fLoadingIndicator.Refresh()

        'create temporary dataset with "ID" formated
        tbl_Leavedetil.Clear()

        Try
            'fill detil by header id
            wsDataset.uiTrnLeavedetail_OpenRowdetail(tempDs, "", employee_leaveid)
            ' If the response has no table of this name, tbl_Leavedetil becomes Nothing and the
            ' next line throws. The Catch rewraps it.
            tbl_Leavedetil = tempDs.Tables("tbl_Leavedetil")
            ' A day added to the opened leave takes the next line after its last one, as uiTrnleave_NewData numbers them.
            tbl_Leavedetil.Columns("leavedetil_line").AutoIncrement = True
            tbl_Leavedetil.Columns("leavedetil_line").AutoIncrementSeed = clsUtil.IsDbNull(tbl_Leavedetil.Compute("max(leavedetil_line)", ""), 0) + 10
            tbl_Leavedetil.Columns("leavedetil_line").AutoIncrementStep = 10
            DgvTrnleavedetail.DataSource = tbl_Leavedetil

        Catch ex As Exception
            ' The rewrapped exception reaches uiTrnleave_OpenRow's Catch, which shows it.
            Throw New Exception("Master Transaction Leave: uiTrnLeavedetail_OpenRowDetil()" & vbCrLf _
          & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Same pattern as the detail load. The response table is "tbl_Trnleaveapproval", and no line
    ''' numbering is set.
    ''' </summary>
    Private Function uiTrnleave_OpenRowapproval(ByVal employee_leaveid As String, _
     ByVal dbConn As OleDbConnection) As Boolean
        '=============================================================================
        '   membuka data header per row berdasarkan nomor ID tertentu 
        '   menggunakan datatable dan dataadapter detil
        '-----------------------------------------------------------------------------

        Dim tempDs As New DataSet

        fLoadingIndicator.SetMessage("Loading Open Data Master")
        fLoadingIndicator.Refresh()

        'create temporary dataset with "ID" formated
        tbl_LeaveApproval.Clear()

        Try
            'fill detil by header id
            wsDataset.uiTrnleave_OpenRowapproval(tempDs, "", employee_leaveid)
            ' The approval grid is rebound to the new table, since the old reference was replaced.
            tbl_LeaveApproval = tempDs.Tables("tbl_Trnleaveapproval")
            DgvTrnOvertimeapproval.DataSource = tbl_LeaveApproval

        Catch ex As Exception
            Throw New Exception("Master Transaction Leave: uiMstEmployeerekening_OpenRowDetil()" & vbCrLf _
          & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Adds a row only when the selected detail tab is named "ftabDataDetil_Detil". Any other tab
    ''' adds nothing.
    ''' </summary>
    Private Function uiTrnleave_RowDetilAdd() As Boolean
        Dim aktf As String = ftabDataDetil.SelectedTab.Name

        Select Case aktf
            ' AddNew through the binding context gives the new detail row its auto-incremented
            ' leavedetil_line.
            Case "ftabDataDetil_Detil" : Me.BindingContext(tbl_Leavedetil).AddNew()
        End Select
    End Function

#End Region


End Class
