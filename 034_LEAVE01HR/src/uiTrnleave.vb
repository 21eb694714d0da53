' Holds the leave-request form: its input controls, handlers for the toolbar buttons inherited
' from uiBase, and the column layouts for its grids. Almost every button override follows one
' pattern: set the wait cursor, call a matching uiTrnleave_* routine, restore the arrow cursor,
' then return the base class handler's result. Those calls are made in sequence, so the base
' handler runs only after the form-level work has finished. The Format* functions build three grid
' layouts: the leave list, the per-day detail lines, and the approval lines.
Partial Public Class uiTrnleave
    Inherits LEAVE01HR.uiBase

    ''' <summary>
    ''' These are the input controls for the leave record. Friend WithEvents lets code in other
    ''' parts of this partial class attach handlers to them with Handles clauses.
    ''' </summary>
    Friend WithEvents obj_employee_name As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents obj_Leave_total As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents obj_nama_2 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents obj_nama_1 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Obj_cuti_pakai As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents obj_sisa_cuti As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents obj_telp As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents obj_leave_date As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_Employee_entrydate As System.Windows.Forms.Label
    ''' <summary>
    ''' The check boxes and combo boxes pair up by level (unit, department, division, office),
    ''' matching one check box to one combo box for each level.
    ''' </summary>
    Friend WithEvents chkUnit As System.Windows.Forms.CheckBox
    Friend WithEvents chkDepartment As System.Windows.Forms.CheckBox
    Friend WithEvents chkDivision As System.Windows.Forms.CheckBox
    Friend WithEvents chkOffice As System.Windows.Forms.CheckBox
    Friend WithEvents cboUnit As System.Windows.Forms.ComboBox
    Friend WithEvents cboDepartment As System.Windows.Forms.ComboBox
    Friend WithEvents cboDivision As System.Windows.Forms.ComboBox
    Friend WithEvents cboOffice As System.Windows.Forms.ComboBox
#Region " Event in Form "
    ''' <summary>
    ''' The delegates pass id and result ByRef, so a handler can replace the value held by the code
    ''' that raised the event. FormAfterSave also receives the FormSaveResult by value.
    ''' </summary>
    Public Delegate Sub FormAfterDeleteEventHandler(ByRef id As Object)
    Public Delegate Sub FormAfterNewEventHandler(ByRef result As Object)
    Public Delegate Sub FormAfterOpenRowEventHandler(ByRef id As Object)
    Public Delegate Sub FormAfterSaveEventHandler(ByRef id As Object, ByVal result As FormSaveResult)
    Public Delegate Sub FormBeforeDeleteEventHandler(ByRef id As Object)
    Public Delegate Sub FormBeforeNewEventHandler(ByRef result As Object)
    Public Delegate Sub FormBeforeOpenRowEventHandler(ByRef id As Object)
    Public Delegate Sub FormBeforeSaveEventHandler(ByRef id As Object)
    ''' <summary>
    ''' Shadows hides any base member with the same name, so raising these events here does not
    ''' reach handlers attached to the base's member. Being Private, they can only be raised and
    ''' handled from inside this class.
    ''' </summary>
    Private Shadows Event FormBeforeOpenRow As FormBeforeOpenRowEventHandler 'Event untuk di form yang akan meneruskan pada Proc OpenRow() di Class
    Private Shadows Event FormAfterOpenRow As FormAfterOpenRowEventHandler 'Event untuk di form yang akan meneruskan pada Proc OpenRow() di Class
    Private Shadows Event FormBeforeSave As FormBeforeSaveEventHandler 'Event untuk di form yang akan meneruskan pada Proc Save() di Class
    Private Shadows Event FormAfterSave As FormAfterSaveEventHandler 'Event untuk di form yang akan meneruskan pada Proc Save() di Class
    Private Shadows Event FormBeforeNew As FormBeforeNewEventHandler 'Event untuk di form yang akan meneruskan pada Proc New() di Class
    Private Shadows Event FormBeforeDelete As FormBeforeDeleteEventHandler 'Event untuk di form yang akan meneruskan pada Proc Delete() di Class
    Private Shadows Event FormAfterDelete As FormAfterDeleteEventHandler 'Event untuk di form yang akan meneruskan pada Proc Delete() di Class
    Private Shadows Event FormAfterNew As FormAfterNewEventHandler 'Event untuk di form yang akan meneruskan pada Proc New() di Class
#End Region
    Friend WithEvents ObjPrintForm As clsPrintForm
    ''' <summary>
    ''' As New builds the loading form together with this form, so it already exists before any
    ''' handler touches it. ObjPrintForm, by contrast, is only declared here.
    ''' </summary>
    Public WithEvents fLoadingIndicator As New frmLoading
#Region " Action dan button ralated function "
    ''' <summary>
    ''' Toggles the search panel. FILTER_QUERY_MODE and the toolbar button's check state are set
    ''' from the panel's new visibility, so all three stay in step, for example showing the panel
    ''' sets the mode to True and checks the button.
    ''' </summary>
    Public Overrides Function btnQuery_Click() As Boolean
        'Menampilkan panel pencarian '
        PnlDfSearch.Visible = Not (PnlDfSearch.Visible)
        If PnlDfSearch.Visible = True Then
            FILTER_QUERY_MODE = True
            tbtnQuery.CheckState = CheckState.Checked
        Else
            FILTER_QUERY_MODE = False
            tbtnQuery.CheckState = CheckState.Unchecked
        End If
        'Call base class
        Return MyBase.btnQuery_Click()
    End Function
    ''' <summary>
    ''' Starting a new record works in two ways. From the first tab it just switches to tab 1. From
    ''' any other tab it asks whether to save changes first.
    ''' </summary>
    Public Overrides Function btnNew_Click() As Boolean
        '=============================================================================='
        ' Untuk menampung Object yang akan di create 
        '=============================================================================='

        Me.Cursor = Cursors.WaitCursor
        If ftabMain.SelectedIndex = 0 Then
            ftabMain.SelectedIndex = 1
        Else
            Dim strMessage As String = "Data has been changed. " & ControlChars.NewLine & _
                                                "Save data changes ?"
            ' If the confirmation returns False, the function exits early with its default result
            ' False. No new data is prepared and the base handler is not called.
            Dim blnNeedToSave As Boolean = uiTrnleave_ConfirmSaveBeforeMove(strMessage)
            If blnNeedToSave = False Then
                ' The arrow cursor must be restored here because the early exit skips the restore
                ' further down.
                Me.Cursor = Cursors.Arrow
                Exit Function
            End If
        End If

        ' The new record is prepared before Load_employee runs, so the employee loading acts on
        ' the freshly reset form.
        uiTrnleave_NewData()
        Load_employee()

        Me.Cursor = Cursors.Arrow
        'Call base class
        Return MyBase.btnNew_Click()

    End Function
    ''' <summary>
    ''' Passes True so the shared preview routine shows an on-screen preview rather than sending
    ''' straight to the printer.
    ''' </summary>
    Public Overrides Function btnPrintPreview_Click() As Boolean
        '==============================
        'Call base class
        Me.Cursor = Cursors.WaitCursor
        uiTrnLeave_preview(True)
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrintPreview_Click
        '================================ 
    End Function
    ''' <summary>
    ''' Reloads the data through uiTrnleave_Retrieve under a wait cursor before handing over to the
    ''' base handler.
    ''' </summary>
    Public Overrides Function btnLoad_Click() As Boolean
        '=============================================================================='
        ' Meload data dan menampilkan nya
        '=============================================================================='

        Me.Cursor = Cursors.WaitCursor
        ''======================================================================
        'program dimulai dari sini
        uiTrnleave_Retrieve()
        ''======================================================================
        Me.Cursor = Cursors.Arrow
        'Call base class
        Return MyBase.btnLoad_Click()
    End Function
    ''' <summary>
    ''' Validation comes first. When uiTrnleave_FormError returns True, the handler returns True at
    ''' once, without changing the cursor, without calling uiTrnleave_Save, and without calling the
    ''' base handler.
    ''' </summary>
    Public Overrides Function btnSave_Click() As Boolean
        '==============================================================================='
        ' Checking data dahulu apakah terjadi error atau kesalahan
        '==============================================================================='

        If uiTrnleave_FormError() Then
            Return True
        End If
        ' The wait cursor is set only after validation has passed, so a failed check never leaves
        ' the cursor stuck in the wait state.
        Me.Cursor = Cursors.WaitCursor
        uiTrnleave_Save()
        Me.Cursor = Cursors.Arrow
        'Call base class
        Return MyBase.btnSave_Click()

    End Function
    ''' <summary>
    ''' Follows the same cursor pattern as preview and passes True to uiTrnleave_Print.
    ''' </summary>
    Public Overrides Function btnPrint_Click() As Boolean
        '=============================================================================================================='
        'Menampilkan form print out
        '=============================================================================================================='

        Me.Cursor = Cursors.WaitCursor
        uiTrnleave_Print(True)
        Me.Cursor = Cursors.Arrow
        'Call base class
        Return MyBase.btnPrint_Click()
    End Function
    ''' <summary>
    ''' Deletes through uiTrnleave_Delete, wrapped in the usual wait and arrow cursor pair.
    ''' </summary>
    Public Overrides Function btnDel_Click() As Boolean
        '==============================================================================='
        ' Menghapus data dari tampilan masih di temporary 
        '==============================================================================='

        Me.Cursor = Cursors.WaitCursor
        uiTrnleave_Delete()
        Me.Cursor = Cursors.Arrow
        'Call base class
        Return MyBase.btnDel_Click()
    End Function
    ''' <summary>
    ''' Adds a detail row through uiTrnleave_RowDetilAdd. This is the only way rows enter the detail
    ''' grid, since FormatDgvLeavedetil disables user-added rows.
    ''' </summary>
    Public Overrides Function btnRowAdd_Click() As Boolean
        '==============================================================================='
        ' Menambah data object yang berarti menambah row di grid 
        '==============================================================================='

        Me.Cursor = Cursors.WaitCursor
        uiTrnleave_RowDetilAdd()
        Me.Cursor = Cursors.Arrow
        'Call base class
        Return MyBase.btnFirst_Click()
    End Function
    ''' <summary>
    ''' Removes the current detail row through uiTrnleave_RowDetilDelete, under the same cursor
    ''' handling.
    ''' </summary>
    Public Overrides Function btnRowDel_Click() As Boolean
        '==============================================================================='
        ' Menghapus data dari tampalan masih di temporary 
        '==============================================================================='

        Me.Cursor = Cursors.WaitCursor
        uiTrnleave_RowDetilDelete()
        Me.Cursor = Cursors.Arrow
        'Call base class
        Return MyBase.btnFirst_Click()
    End Function
    ''' <summary>
    ''' The four navigation overrides (first, previous, next, last) each call their own uiTrnleave_*
    ''' move routine before the matching base handler.
    ''' </summary>
    Public Overrides Function btnFirst_Click() As Boolean
        '======================================================'
        'untuk move data ke data pertama/yang terakhir/berikut/sebelumnya'
        '======================================================'

        Me.Cursor = Cursors.WaitCursor
        uiTrnleave_First()
        Me.Cursor = Cursors.Arrow
        'Call base class
        Return MyBase.btnFirst_Click()
    End Function
    Public Overrides Function btnPrev_Click() As Boolean
        '======================================================'
        'untuk move data ke data pertama/yang terakhir/berikut/sebelumnya'
        '======================================================'

        Me.Cursor = Cursors.WaitCursor
        uiTrnleave_Prev()
        Me.Cursor = Cursors.Arrow
        'Call base class
        Return MyBase.btnPrev_Click()
    End Function
    Public Overrides Function btnNext_Click() As Boolean
        '======================================================'
        'untuk move data ke data pertama/yang terakhir/berikut/sebelumnya'
        '======================================================'

        Me.Cursor = Cursors.WaitCursor
        uiTrnleave_Next()
        Me.Cursor = Cursors.Arrow
        'Call base class
        Return MyBase.btnNext_Click()
    End Function
    Public Overrides Function btnLast_Click() As Boolean
        '======================================================'
        'untuk move data ke data pertama/yang terakhir/berikut/sebelumnya'
        '======================================================'

        Me.Cursor = Cursors.WaitCursor
        uiTrnleave_Last()
        Me.Cursor = Cursors.Arrow
        'Call base class
        Return MyBase.btnLast_Click()
    End Function
#End Region
#Region "Form Ralated Function"
    ''' <summary>
    ''' Prints or previews the rows selected in DgvTrnleave through PrnMain_Training. The preview
    ''' flag picks which path: True previews, False prints.
    ''' </summary>
    Private Function uiTrnLeave_preview(ByVal preview As Boolean) As Boolean
        '===========================
        Dim objprnmain As New PrnMain_Training
        Dim rowcollection As DataGridViewSelectedRowCollection = Nothing
        '================================
        If DgvTrnleave.SelectedRows.Count <= 0 Then
            Me.WarningMessage = "Belum ada data yang dipilih"
            Exit Function
        End If
        ' Each pass assigns the same SelectedRows collection, so after the loop rowcollection is
        ' simply the grid's current selection. With three rows selected, the loop runs three times
        ' and ends holding all three rows.
        For i As Integer = 0 To Me.DgvTrnleave.SelectedRows.Count - 1
            rowcollection = Me.DgvTrnleave.SelectedRows
        Next i
        ' Prepare receives the form itself together with the selected rows, and it must run before
        ' either PreviewDocuments or PrintDocuments.
        objprnmain.Prepare(Me, rowcollection)
        If preview = True Then
            objprnmain.PreviewDocuments()
        Else
            objprnmain.PrintDocuments()
        End If
    End Function
    ''' <summary>
    ''' Builds the 15-column list of leave records. The second argument of CreateDataGridViewColumn
    ''' is the name later used to look columns up, as in Columns("employee_id").
    ''' </summary>
    Private Function FormatDgvLeave(ByRef objDgv As System.Windows.Forms.DataGridView) As Boolean
        Dim strKosongkan As DataGridViewTextBoxColumn = CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "leave_modifydate", "leave_modifydate", "leave_modifydate", 100)
        ' The existing columns are cleared first, so calling this again replaces the layout
        ' instead of appending a second set of columns.
        objDgv.Columns.Clear()
        With objDgv.Columns
            ' leave_id and cuti_id are combo box columns. Their item lists are not set here, so
            ' cells can only show matching values once those lists are filled.
            .AddRange(New DataGridViewColumn() { _
                      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_leaveid", "ID", "employee_leaveid", 100), _
                      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_id", "employee_id", "employee_id", 100), _
                      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_personalid", "NIK", "employee_personalid", 100), _
                      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_name", "Name", "employee_name", 100), _
                      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "leave_date", "Tgl Pengajuan", "leave_date", 100), _
                      CreateDataGridViewColumn(New DataGridViewComboBoxColumn, "leave_id", "Tahun", "leave_id", 100), _
                      CreateDataGridViewColumn(New DataGridViewComboBoxColumn, "cuti_id", "Jenis Cuti", "cuti_id", 100), _
                      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "leave_total", "Cuti diambil", "leave_total", 100), _
                      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "cuti_pakai", "Total Cuti Pakai", "cuti_pakai", 100), _
                      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "sisa_cuti", "Total Sisa Cuti", "sisa_cuti", 100), _
                      CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "leave_isapproval", "Approval", "leave_isapproval", 100), _
                      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "leave_createby", "leave_createby", "leave_createby", 100), _
                      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "leave_createdate", "leave_createdate", "leave_createdate", 100), _
                      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "leave_modifyby", "leave_modifyby", "leave_modifyby", 100), _
                      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "leave_modifydate", "leave_modifydate", "leave_modifydate", 100) _
                      })
        End With
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False
        ' With AutoGenerateColumns off, binding a data source adds no columns beyond the 15
        ' defined above.
        objDgv.AutoGenerateColumns = False
        ' The whole grid is read-only. It serves as a record list, and editing happens through the
        ' form's controls.
        objDgv.ReadOnly = True

        ' employee_id stays in the grid so its value remains readable from a row, but the user
        ' does not see it.
        objDgv.Columns("employee_id").Visible = False

        ' FullRowSelect makes a click on any cell select the whole row. uiTrnLeave_preview counts
        ' DgvTrnleave.SelectedRows, which stays empty when only single cells are selected.
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
    End Function
    ''' <summary>
    ''' Lays out the per-day detail lines. Unlike the list grid, this grid is not read-only as a
    ''' whole: leavedetil_date (a calendar column) and leavedetil_desc stay editable.
    ''' </summary>
    Private Function FormatDgvLeavedetil(ByRef objDgv As System.Windows.Forms.DataGridView) As Boolean
        Dim strKosongkan As DataGridViewTextBoxColumn = CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "leavedetil_modifydate", "leavedetil_modifydate", "leavedetil_modifydate", 100)
        objDgv.Columns.Clear()
        With objDgv.Columns
            .AddRange(New DataGridViewColumn() { _
                      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_leaveid", "ID", "employee_leaveid", 100), _
                      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "leavedetil_line", "Line", "leavedetil_line", 40), _
                      CreateDataGridViewColumn(New DataGridViewCalendarColumn, "leavedetil_date", "Date", "leavedetil_date", 100), _
                      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "leavedetil_desc", "Desc", "leavedetil_desc", 200), _
                      CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "leave_isapproval", "Approval", "leave_isapproval", 80), _
                      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "leavedetil_createby", "Createby", "leavedetil_createby", 100), _
                      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "leavedetil_createdate", "Createdate", "leavedetil_createdate", 100), _
                      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "leavedetil_modifyby", "Modifyby", "leavedetil_modifyby", 100), _
                      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "leavedetil_modifydate", "Modifydate", "leavedetil_modifydate", 100) _
                      })
        End With
        ' Rows cannot be added or deleted directly in the grid. They enter and leave only through
        ' the row add and row delete buttons.
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        ' employee_leaveid is hidden. It holds the header key for each line rather than data for
        ' the user.
        objDgv.Columns("employee_leaveid").Visible = False
        ' The line number is locked and shaded Gainsboro to show that it is not editable.
        With objDgv.Columns("leavedetil_line")
            .ReadOnly = True
            .DefaultCellStyle.BackColor = Color.Gainsboro
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        End With
        ' The approval flag is locked and shaded the same way, and centred so the check box sits
        ' in the middle of the cell.
        With objDgv.Columns("leave_isapproval")
            .ReadOnly = True
            .DefaultCellStyle.BackColor = Color.Gainsboro
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End With
    End Function
#End Region
    ''' <summary>
    ''' Lays out the leave approval lines: 11 columns, with line, sequence, action, header and name
    ''' read-only, and three columns hidden.
    ''' </summary>
    Private Function FormatDgvTrnOvertimeapproval(ByRef objDgv As System.Windows.Forms.DataGridView) As Boolean
        objDgv.Columns.Clear()
        With objDgv.Columns
            .AddRange(New DataGridViewColumn() { _
                      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_leaveid", "ID", "employee_leaveid", 100), _
                      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Leaveapproval_line", "Line", "Leaveapproval_line", 100), _
                      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Leaveapproval_seq", "Seq", "Leaveapproval_seq", 100), _
                      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Leaveapproval_action", "Action", "Leaveapproval_action", 100), _
                      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Leaveapproval_header", "Header", "Leaveapproval_header", 100), _
                      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Leaveapproval_name", "Name", "Leaveapproval_name", 100), _
                      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Leaveapproval_position", "Position", "Leaveapproval_position", 100), _
                      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Leaveapproval_username", "Username", "Leaveapproval_username", 100), _
                      CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "Leaveapproval_iscommited", "iscommited", "Leaveapproval_iscommited", 100), _
                      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Leaveapproval_date", "Date", "Leaveapproval_date", 100), _
                      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Leaveapproval_value", "Value", "Leaveapproval_value", 100) _
                      })
        End With

        ' Line, sequence and action are right-aligned read-only columns. Only the line column is
        ' also shaded Gainsboro.
        With objDgv.Columns("Leaveapproval_line")
            .ReadOnly = True
            .DefaultCellStyle.BackColor = Color.Gainsboro
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With
        With objDgv.Columns("Leaveapproval_seq")
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With
        With objDgv.Columns("Leaveapproval_action")
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With
        ' Header and name are locked but keep default styling. Position, username, iscommited,
        ' date and value are left editable at column level.
        With objDgv.Columns("Leaveapproval_header")
            .ReadOnly = True
        End With
        With objDgv.Columns("Leaveapproval_name")
            .ReadOnly = True
        End With
        ' Adding and deleting rows is disabled here too, so the approval lines come only from
        ' whatever fills the grid's data.
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        ' employee_leaveid, Leaveapproval_username and Leaveapproval_value stay in the grid but
        ' are hidden from the user.
        objDgv.Columns("employee_leaveid").Visible = False
        objDgv.Columns("Leaveapproval_username").Visible = False
        objDgv.Columns("Leaveapproval_value").Visible = False
    End Function
End Class
