' Shows employee contract reminders in a form with a list tab (index 0), holding a read-only grid
' filled into tbl_MstEmployeereminder, and a detail tab (index 1), whose controls are bound to the
' single-record table tbl_MstEmployeereminder_Temp. Each toolbar override calls a private
' uiMstEmployeereminder_ routine and then the uiBase handler. The move routines change the grid's
' current cell, and uiMstEmployeereminder_RefreshPosition reloads the detail record when the
' detail tab is showing. Change detection relies on a size snapshot of the temp table, taken after
' a new or opened record, which uiMstEmployeereminder_ConfirmSaveBeforeMove compares before any
' move, new record or switch back to the list. On load, bindings are attached before the first
' blank record is created.
Option Explicit On
Imports System.Data
Imports System.Data.OleDb
Public Class uiMstEmployeeReminder
    Inherits EMP01HR.uiBase

#Region "Data Control"
    ''' <summary>
    ''' Used as the caption of the delete and save confirmation boxes and of the save result
    ''' messages.
    ''' </summary>
    Const mUiName As String = "Master Employee Contract Reminder" 'TEXT UNTUK MENAMPILKAN NAMA FORM PADA SAAT PROSES SIMPAN/ DELETE DSB

    ''' <summary>
    ''' Because this is True, a successful commit in uiMstEmployeereminder_ConfirmSaveBeforeMove
    ''' ends with a "Data Saved" box.
    ''' </summary>
    Private Const SHOW_SAVE_CONFIRMATION As Boolean = True 'TRUE JIKA KONFIRMASI SIMPAN DIPERLUKAN JIKA TERJADI PERUBAHAN, FALSE TIDAK

#End Region


#Region "Custom Control Events"
    ''' <summary>
    ''' Raised around opening, saving, creating and deleting a record. The id arguments are ByRef,
    ''' so a handler can replace the value the routine continues with. FormAfterSave also receives
    ''' SaveSuccess or SaveError.
    ''' </summary>
    Private Event FormBeforeOpenRow(ByRef id As Object)
    Private Event FormAfterOpenRow(ByRef id As Object)
    Private Event FormBeforeSave(ByRef id As Object)
    Private Event FormAfterSave(ByRef id As Object, ByVal result As EMP01HR.uiBase.FormSaveResult)
    Private Event FormBeforeNew()
    Private Event FormBeforeDelete(ByRef id As Object)
    Private Event FormAfterDelete(ByRef id As Object)
#End Region

#Region "Form Declaration"
    '-----------------------------------------------------------------------------
    ' DECLARE DATA
    '----------------------------------------------------------------------------- 

    'GLOBAL DATA CONTROL
    ' ------------------------------------------------------------------------
    ' MODE FILTER MEMBUAT FILTERING DATA DAN TAMPILAN BERDASARKAN INPUTAN USER 
    Private FILTER_QUERY_MODE As Boolean
    ''' <summary>
    ''' When True, the four move routines skip the save prompt and move straight away, even from the
    ''' detail tab.
    ''' </summary>
    Private DATA_ISLOCKED As Boolean 'JIKA DATA SUDAH LOCKED TIDAK BISA UNLOCK LAGI


    ' ERROR PROVIDER DECLARATION
    ' ------------------------------------------------------------------------
    Private objFormError As New ErrorProvider


    ' ADDITIONAL TABLE DATASIZE
    ' --------------------------------------------------------------------------
    Private tbl_MstEmployeereminder_Temp_Size As Long
    Private tbl_MstEmployeereminderdetail_Size As Long

    ' DATASET
    ' -------------------------------------------------------------------
    Private tbl_MstEmployeereminder As DataTable = clsDataset.CreateTblMstEmployeereminder()
    ''' <summary>
    ''' Same schema as the list table, but holds only the record on the detail tab. The detail
    ''' controls bind to it, and tbl_MstEmployeereminder_Temp_Size stores its size after each new or
    ''' opened record.
    ''' </summary>
    Private tbl_MstEmployeereminder_Temp As DataTable = clsDataset.CreateTblMstEmployeereminder()


    ' WEB SERVICE
    ' ------------------------------------------------------------------------
    Friend wsDataset As New wsHRMS.wsHRMS02 'MEMBUAT OBJEK WEB SERVICE BARU

    'PAGE MODE 1. WINDOW, 0. TAB OLD NAVIGATION
    Public WithEvents fLoadingIndicator As New frmLoading
    ''' <summary>
    ''' Set from the "page" setting on load, only under the same host condition that merges program
    ''' settings.
    ''' </summary>
    Friend Page As Integer

    Dim bolcancelnewdialog As Boolean = True
    Dim bolconfirmsavebeforemove As Boolean = True

    Dim objNewThread As System.Threading.Thread
    Dim mdataset As DataSet
    Dim worker As Boolean = True
    Dim finish As Boolean = False


    ''' <summary>
    ''' Copies the passed dataset and the finish and worker flags into the form fields, replacing
    ''' their earlier values. Until this is called, worker is True and finish is False.
    ''' </summary>
    Public Sub receiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        mdataset = mds
        finish = mfinish
        worker = mworker
    End Sub
    'PARAMETER
    ' -------------------------------------------------------------------
    Private _PROGID As String = "" 'WAJIB DIISI
    Private _SESSIONID As String = "" 'WAJIB DIISI
    ''' <summary>
    ''' Both start as "BR". _Company is replaced by the "Company" parameter on load when a Browser
    ''' exists; _CHANNEL is not changed in this class.
    ''' </summary>
    Private _Company As String = "BR"
    Private _CHANNEL As String = "BR"

    ' PARAMETER COMPANY
    ' -------------------------------------------------------------------
    Private _Company_CANBE_CHANGED As Boolean = False
    ''' <summary>
    ''' Like _Company_CANBE_CHANGED, this is read as a boolean from the host parameters on load, and
    ''' stays False without a Browser.
    ''' </summary>
    Private _Company_CANBE_BROWSED As Boolean = False
#End Region



#Region "Standard Menu Toolbar"

#Region "Standard Menu Toolbar with Confirmation"
    ''' <summary>
    ''' Flips the search panel, then makes FILTER_QUERY_MODE and the button's check state follow the
    ''' panel. For example, a hidden panel becomes visible, the mode becomes True and the button is
    ''' checked.
    ''' </summary>
    Public Overrides Function btnQuery_Click() As Boolean
        PnlDfSearch.Visible = Not PnlDfSearch.Visible
        If PnlDfSearch.Visible = True Then
            FILTER_QUERY_MODE = True
            tbtnQuery.CheckState = CheckState.Checked
        Else
            FILTER_QUERY_MODE = False
            tbtnQuery.CheckState = CheckState.Unchecked
        End If

        Return MyBase.btnQuery_Click()
    End Function

    ''' <summary>
    ''' From the list tab, this first switches to the detail tab, which by itself opens the current
    ''' grid row, and then replaces that with a blank record. From the detail tab, it asks about
    ''' unsaved changes first.
    ''' </summary>
    Public Overrides Function btnNew_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        If ftabMain.SelectedIndex = 0 Then
            ftabMain.SelectedIndex = 1
        Else
            Dim message As String = "Data has been changed. " & ControlChars.CrLf & "Save data changes ?"
            ' On Cancel or a failed save, Exit Function returns False without creating a record or
            ' calling the base handler.
            If Not uiMstEmployeereminder_ConfirmSaveBeforeMove(message) Then
                Me.Cursor = Cursors.Arrow
                Exit Function
            End If
        End If

        uiMstEmployeereminder_NewData()

        Me.Cursor = Cursors.Arrow

        Return MyBase.btnNew_Click()
    End Function

    ''' <summary>
    ''' Reloads the whole grid. It doesn't ask about unsaved detail changes, since loading is only
    ''' enabled on the list tab.
    ''' </summary>
    Public Overrides Function btnLoad_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        uiMstEmployeereminder_Retrieve()

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLoad_Click()
    End Function

    Public Overrides Function btnSave_Click() As Boolean
        ' If uiMstEmployeereminder_FormError reports True, this returns True at once and skips the
        ' base handler.
        If uiMstEmployeereminder_FormError() = True Then Return True
        Me.Cursor = Cursors.WaitCursor


        Me.Cursor = Cursors.Arrow
        Return MyBase.btnSave_Click()
    End Function

    ''' <summary>
    ''' Sets the wait cursor around uiMstEmployeereminder_Print, then defers to the base print
    ''' handler.
    ''' </summary>
    Public Overrides Function btnPrint_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        uiMstEmployeereminder_Print()

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrint_Click()
    End Function

    ''' <summary>
    ''' The confirmation and the delete events run inside uiMstEmployeereminder_Delete. This
    ''' override only sets the cursor and calls the base handler.
    ''' </summary>
    Public Overrides Function btnDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        uiMstEmployeereminder_Delete()

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnDel_Click()
    End Function

    Public Overrides Function btnRowAdd_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnRowDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function


#End Region

#Region "Standard Menu Toolbar Move Row"

    ''' <summary>
    ''' Each move button follows the same pattern: wait cursor, matching move routine, arrow cursor,
    ''' then the base handler for the same button.
    ''' </summary>
    Public Overrides Function btnFirst_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        uiMstEmployeereminder_First()

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnPrev_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        uiMstEmployeereminder_Prev()

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrev_Click()
    End Function

    Public Overrides Function btnNext_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        uiMstEmployeereminder_Next()

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNext_Click()
    End Function

    Public Overrides Function btnLast_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        uiMstEmployeereminder_Last()

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLast_Click()
    End Function

#End Region

#End Region

#Region "Show Grid and Layout UI"


    ''' <summary>
    ''' Clears and rebuilds the grid columns, so calling this again won't duplicate them. The header
    ''' texts are passed as written and don't always match the bound field. Returns the default
    ''' False.
    ''' </summary>
    Private Function FormatDgvMstEmployeereminder(ByRef objDgv As DataGridView) As Boolean
        Dim Result As Boolean
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Employeereminder_createby", "Employeereminder_createby", "Employeereminder_createby", 100)

        With objDgv
            .Columns.Clear()
            .Columns.AddRange(New DataGridViewColumn() { _
                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Employee_id", "ID", "Employee_id", 100), _
                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Employee_name", "Name", "Employee_name", 100), _
                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Employee_personalid", "Create By", "Employee_personalid", 100), _
                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "department", "Create Date", "department", 100), _
                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "position", "Modify By", "position", 100), _
                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "status_name", "Modify Date", "status_name", 100), _
                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "statusdetail_name", "Modify Date", "statusdetail_name", 100), _
                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Employeecontract_startdate", "Start Date", "Employeecontract_startdate", 100), _
                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Employeecontract_enddate", "End Date", "Employeecontract_enddate", 100)})


            ' Read-only, full-row selection with no user add or delete rows, so the grid is only a
            ' picker. Records change only through the detail tab.
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeRows = False

            ' Without this, assigning a DataTable as DataSource would add a column for every table
            ' column next to the nine defined above.
            .AutoGenerateColumns = False

            .ReadOnly = True
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect

        End With

        ' Refresh and both print buttons stay disabled for the life of the form, because nothing
        ' later in this class enables them.
        tbtnRefresh.Enabled = False
        tbtnPrintPreview.Enabled = False
        tbtnPrint.Enabled = False

        Return Result
    End Function

    ''' <summary>
    ''' Sets toolbar captions, stretches both tab controls with the form, puts the search panel
    ''' above the grid, and formats the grid before any data arrives. Returns the default False.
    ''' </summary>
    Private Function InitLayoutUI() As Boolean
        Dim Result As Boolean

        tbtnNew.Text = "New Data"
        tbtnSave.Text = "Save"
        tbtnPrint.Text = "Print"
        tbtnPrintPreview.Text = "Preview"
        tbtnDel.Text = "Delete"
        tbtnLoad.Text = "Load Data"
        tbtnQuery.Text = "Query"
        tbtnRefresh.Text = "Refresh"
        tbtnRowAdd.Text = "Add Row"
        tbtnRowDel.Text = "Del Row"
        tbtnFirst.Text = "First"
        tbtnLast.Text = "Last"
        tbtnNext.Text = "Next"
        tbtnPrev.Text = "Previous"

        ' AnchorStyles is a flags enum with distinct bits, so adding each value gives Top, Bottom,
        ' Left and Right together, and the control resizes with its container.
        ftabMain.Anchor = AnchorStyles.Bottom
        ftabMain.Anchor += AnchorStyles.Top
        ftabMain.Anchor += AnchorStyles.Right
        ftabMain.Anchor += AnchorStyles.Left

        ftabDataDetil.Anchor = AnchorStyles.Bottom
        ftabDataDetil.Anchor += AnchorStyles.Top
        ftabDataDetil.Anchor += AnchorStyles.Right
        ftabDataDetil.Anchor += AnchorStyles.Left

        ' Starts the detail tab in the inactive colour, matching what
        ' ftabMain_SelectedIndexChanged sets when tab 0 is selected.
        ftabMain.TabPages(1).BackColor = Color.Gainsboro

        'OBJ DATA
        'OBJ HFDATA MASTER
        '-------------------------------------------

        PnlDfSearch.Dock = DockStyle.Top
        ' Hidden at start to match FILTER_QUERY_MODE being False; btnQuery_Click toggles both
        ' together.
        PnlDfSearch.Visible = False

        PnlDfMain.Dock = DockStyle.Fill
        DgvMstEmployeereminder.Dock = DockStyle.Fill

        FormatDgvMstEmployeereminder(DgvMstEmployeereminder)
        tbtnRowAdd.Visible = True
        tbtnRowDel.Visible = True
        ToolStripSeparator4.Visible = True

        Return Result
    End Function


#End Region

#Region "DataBinding And Show Data In Table To Form"


    ''' <summary>
    ''' Detaches the detail controls from the temp table so BindingStart can run again. WinForms
    ''' rejects a second binding to the same Text property of a control.
    ''' </summary>
    Private Function BindingStop() As Boolean
        obj_Employeereminder_id.DataBindings.Clear()
        obj_Employee_id.DataBindings.Clear()
        obj_Employeereminder_startdate.DataBindings.Clear()
        obj_Employeereminder_enddate.DataBindings.Clear()
        obj_Employeetype_id.DataBindings.Clear()
        obj_Employeetypedetail_id.DataBindings.Clear()
        obj_Employeereminder_description.DataBindings.Clear()
        obj_Employeereminder_no.DataBindings.Clear()

        obj_reminder_enddate.Clear()


        Return True
    End Function


    ''' <summary>
    ''' Binds each detail control's Text to one column of the temp table. The column name decides
    ''' what is shown, not the control's name: for example, obj_Employeereminder_startdate shows
    ''' employee_personalid. All bindings share the form's BindingContext entry for the temp table,
    ''' which is what the AddNew and EndCurrentEdit calls elsewhere act on.
    ''' </summary>
    Private Function BindingStart() As Boolean
        'OBJ DATA HFDATA MASTER
        '-------------------------------------------

        obj_Employeereminder_id.DataBindings.Add(New Binding("Text", tbl_MstEmployeereminder_Temp, "employee_id"))
        obj_Employee_id.DataBindings.Add(New Binding("Text", tbl_MstEmployeereminder_Temp, "employee_name"))
        obj_Employeereminder_startdate.DataBindings.Add(New Binding("Text", tbl_MstEmployeereminder_Temp, "employee_personalid"))
        obj_Employeereminder_enddate.DataBindings.Add(New Binding("Text", tbl_MstEmployeereminder_Temp, "department"))
        obj_Employeetype_id.DataBindings.Add(New Binding("Text", tbl_MstEmployeereminder_Temp, "position"))
        obj_Employeetypedetail_id.DataBindings.Add(New Binding("Text", tbl_MstEmployeereminder_Temp, "status_name"))
        obj_Employeereminder_description.DataBindings.Add(New Binding("Text", tbl_MstEmployeereminder_Temp, "statusdetail_name"))
        obj_Employeereminder_no.DataBindings.Add(New Binding("Text", tbl_MstEmployeereminder_Temp, "employeecontract_startdate"))
        obj_reminder_enddate.DataBindings.Add(New Binding("Text", tbl_MstEmployeereminder_Temp, "employeecontract_enddate"))


        Return True
    End Function

#End Region

#Region "Retrieve and Tempate Data to tbl_MstEmployeereminder_Temp"

    ''' <summary>
    ''' Empties the temp table and adds one row through the binding manager, so the bound controls
    ''' show a blank record. That row stays in the Added state, and the size is recorded after it is
    ''' added, so only later user edits change the size.
    ''' </summary>
    Private Function uiMstEmployeereminder_NewData() As Boolean
        Dim Result As Boolean

        RaiseEvent FormBeforeNew()

        tbl_MstEmployeereminder_Temp.Clear()
        objFormError.Clear()


        ' Commits any pending edit from the bound controls before the new row is started.
        BindingContext(tbl_MstEmployeereminder_Temp).EndCurrentEdit()
        Try
            BindingContext(tbl_MstEmployeereminder_Temp).AddNew()
            ' Commits the blank row into the table right away, so the size snapshot on the next
            ' line counts it.
            BindingContext(tbl_MstEmployeereminder_Temp).EndCurrentEdit()
            tbl_MstEmployeereminder_Temp_Size = clsUtil.GetDataTableSize(tbl_MstEmployeereminder_Temp)


        Catch ex As Exception
            MessageBox.Show(ex.Source)
        End Try

        Return Result
    End Function

    ''' <summary>
    ''' Empties the list table and then hands the stored procedure name to DataFill with an empty
    ''' filter text. The grid is pointed at the list table again afterwards. On an exception, only
    ''' the message is shown and the table stays as the fill left it. Returns the default False.
    ''' </summary>
    Private Function uiMstEmployeereminder_Retrieve() As Boolean
        Dim Result As Boolean
        Dim FilterText As String = ""



        ' Clears first so rows from an earlier load are discarded before the new fill.
        tbl_MstEmployeereminder.Clear()

        Try
            DataFill(tbl_MstEmployeereminder, "emp_MstEmployeeContract_SelectReminder", FilterText, "")


            DgvMstEmployeereminder.DataSource = tbl_MstEmployeereminder

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Return Result


    End Function

    Private Function uiMstEmployeereminder_Print() As Boolean
        Dim Result As Boolean


        Return Result
    End Function


    ''' <summary>
    ''' Asks for confirmation only when the grid has a current row. FormBeforeDelete and
    ''' FormAfterDelete are raised in either case with the same placeholder id object.
    ''' </summary>
    Private Function uiMstEmployeereminder_Delete() As Boolean
        Dim Result As Boolean
        Dim SelMessageBox As String = ""
        Dim id As Object = New Object()

        Me.Cursor = Cursors.WaitCursor


        RaiseEvent FormBeforeDelete(id)

        Me.Cursor = Cursors.WaitCursor

        If Not DgvMstEmployeereminder.CurrentRow Is Nothing Then

            SelMessageBox = CType(MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question), String)
            Select Case SelMessageBox
                Case vbYes

            End Select

        End If


        'Lain-Lain ( Clean Up Delete )
        '-----------------------------------------

        RaiseEvent FormAfterDelete(id)

        Me.Cursor = Cursors.Arrow
        Return Result
    End Function

    ''' <summary>
    ''' Takes the Employee_id cell of the given grid row as the key and loads that record into the
    ''' temp table while the loading indicator shows. Errors are reported in a box. Always returns
    ''' True, so callers can't tell a failed load from a successful one.
    ''' </summary>
    Private Function uiMstEmployeereminder_OpenRow(ByVal rowIndex As Integer) As Boolean

        Dim dbConn As New OleDbConnection(DSN)


        ' The cell is looked up by column name, so this depends on a grid column named Employee_id
        ' existing after FormatDgvMstEmployeereminder.
        Dim id As String = CType(DgvMstEmployeereminder.Rows(rowIndex).Cells("Employee_id").Value, String)

        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeOpenRow(id)


        fLoadingIndicator.Show()

        Try
            uiMstEmployeereminder_OpenRowMaster(id, dbConn)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Master Employee Contract Reminder: uiMstEmployeereminder_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Hiding in Finally means the loading indicator also goes away when the load throws.
            fLoadingIndicator.Hide()
        End Try


        RaiseEvent FormAfterOpenRow(id)
        Me.Cursor = Cursors.Arrow

        Return True
    End Function

    ''' <summary>
    ''' Calls the same procedure as the list, with a filter on employee_id. Single quotes in the key
    ''' are doubled, so O'Neil becomes 'O''Neil' inside the filter text.
    ''' </summary>
    Private Function uiMstEmployeereminder_OpenRowMaster(ByVal Employeereminder_id As String, ByVal dbConn As OleDbConnection) As Boolean
        DataFill(tbl_MstEmployeereminder_Temp, "emp_MstEmployeeContract_SelectReminder", "employee_id = '" & Replace(Employeereminder_id, "'", "''") & "'", "")
        ' Marks the loaded rows as Unchanged, so GetChanges returns Nothing until the user edits a
        ' field. Without this, an untouched record would count as changed.
        tbl_MstEmployeereminder_Temp.AcceptChanges()
        ' Taken after AcceptChanges, so an unedited record matches this snapshot in
        ' uiMstEmployeereminder_ConfirmSaveBeforeMove and the move needs no prompt.
        tbl_MstEmployeereminder_Temp_Size = clsUtil.GetDataTableSize(tbl_MstEmployeereminder_Temp)
        Return True
    End Function
#End Region

#Region "Move Row"

    ''' <summary>
    ''' Returns at once on an empty grid. On the detail tab, unless DATA_ISLOCKED is set, the user
    ''' must get past the save prompt before moving; Cancel keeps the current row. Returns the
    ''' default False in every path.
    ''' </summary>
    Private Function uiMstEmployeereminder_First() As Boolean
        Dim ConfirmSaveMessage As String = "Data has been changed. " & ControlChars.CrLf & "Save data changes before move to first record ?"
        Dim SelectedTab As Integer = ftabMain.SelectedIndex
        Dim MoveRowResult As Boolean
        Dim Result As Boolean

        If DgvMstEmployeereminder.Rows.Count <= 0 Then Exit Function

        If SelectedTab = 1 Then
            If DATA_ISLOCKED Then
                MoveRowResult = True
            Else
                MoveRowResult = uiMstEmployeereminder_ConfirmSaveBeforeMove(ConfirmSaveMessage)
            End If
        Else
            MoveRowResult = True
        End If

        If MoveRowResult Then
            ' Column 1 is used as the target cell. Setting CurrentCell also selects the whole row,
            ' because of full-row selection.
            DgvMstEmployeereminder.CurrentCell = DgvMstEmployeereminder.Item(1, 0)
            uiMstEmployeereminder_RefreshPosition()
        End If

        Return Result
    End Function

    ''' <summary>
    ''' The save prompt comes before the bounds check, so on the first row the user may be asked to
    ''' save even though nothing moves. For example, from row 3 this moves to row 2.
    ''' </summary>
    Private Function uiMstEmployeereminder_Prev() As Boolean
        Dim ConfirmSaveMessage As String = "Data has been changed. " & ControlChars.CrLf & "Save data changes before move to previous record ?"
        Dim SelectedTab As Integer = ftabMain.SelectedIndex
        Dim MoveRowResult As Boolean
        Dim Result As Boolean

        If DgvMstEmployeereminder.Rows.Count <= 0 Then Exit Function

        If SelectedTab = 1 Then
            If DATA_ISLOCKED Then
                MoveRowResult = True
            Else
                MoveRowResult = uiMstEmployeereminder_ConfirmSaveBeforeMove(ConfirmSaveMessage)
            End If
        Else
            MoveRowResult = True
        End If

        If MoveRowResult Then
            ' Guards row 0, where RowIndex - 1 would be -1 and Item would throw.
            If DgvMstEmployeereminder.CurrentCell.RowIndex > 0 Then
                DgvMstEmployeereminder.CurrentCell = DgvMstEmployeereminder.Item(1, DgvMstEmployeereminder.CurrentCell.RowIndex - 1)
                uiMstEmployeereminder_RefreshPosition()
            End If
        End If

        Return Result
    End Function


    ''' <summary>
    ''' Mirrors uiMstEmployeereminder_Prev at the other end. With 10 rows, row 9 is the last index,
    ''' so the cursor stays there.
    ''' </summary>
    Private Function uiMstEmployeereminder_Next() As Boolean
        Dim ConfirmSaveMessage As String = "Data has been changed. " & ControlChars.CrLf & "Save data changes before move to next record ?"
        Dim SelectedTab As Integer = ftabMain.SelectedIndex
        Dim MoveRowResult As Boolean
        Dim Result As Boolean

        If DgvMstEmployeereminder.Rows.Count <= 0 Then Exit Function

        If SelectedTab = 1 Then
            If DATA_ISLOCKED Then
                MoveRowResult = True
            Else
                MoveRowResult = uiMstEmployeereminder_ConfirmSaveBeforeMove(ConfirmSaveMessage)
            End If
        Else
            MoveRowResult = True
        End If

        If MoveRowResult Then
            If DgvMstEmployeereminder.CurrentCell.RowIndex < DgvMstEmployeereminder.Rows.Count - 1 Then
                DgvMstEmployeereminder.CurrentCell = DgvMstEmployeereminder.Item(1, DgvMstEmployeereminder.CurrentCell.RowIndex + 1)
                uiMstEmployeereminder_RefreshPosition()
            End If
        End If

        Return Result
    End Function


    ''' <summary>
    ''' Goes to index Rows.Count - 1, for example row 9 of 10, after the same prompt rules as the
    ''' other moves.
    ''' </summary>
    Private Function uiMstEmployeereminder_Last() As Boolean
        Dim ConfirmSaveMessage As String = "Data has been changed. " & ControlChars.CrLf & "Save data changes before move to next record ?"
        Dim SelectedTab As Integer = ftabMain.SelectedIndex
        Dim MoveRowResult As Boolean
        Dim Result As Boolean

        If DgvMstEmployeereminder.Rows.Count <= 0 Then Exit Function

        If SelectedTab = 1 Then
            If DATA_ISLOCKED Then
                MoveRowResult = True
            Else
                MoveRowResult = uiMstEmployeereminder_ConfirmSaveBeforeMove(ConfirmSaveMessage)
            End If
        Else
            MoveRowResult = True
        End If

        If MoveRowResult Then
            DgvMstEmployeereminder.CurrentCell = DgvMstEmployeereminder.Item(1, DgvMstEmployeereminder.Rows.Count - 1)
            uiMstEmployeereminder_RefreshPosition()
        End If

        Return Result
    End Function


    ''' <summary>
    ''' Reloads the temp table for the new current row only when the detail tab is selected. On the
    ''' list tab, moving the current cell is enough.
    ''' </summary>
    Private Function uiMstEmployeereminder_RefreshPosition() As Boolean
        Dim Result As Boolean
        Dim SelectedTab As Integer = ftabMain.SelectedIndex

        If SelectedTab = 1 Then
            uiMstEmployeereminder_OpenRow(DgvMstEmployeereminder.CurrentRow.Index)
        End If

        Return Result
    End Function

#End Region

#Region "Function Saving Data"


    ''' <summary>
    ''' Returns True when the caller may leave the current record and False to stay. If there are
    ''' changes, a Yes/No/Cancel box is shown: Yes tries to save inside a transaction, No continues
    ''' without saving and leaves the edits in the temp table until the next load replaces them, and
    ''' Cancel returns False.
    ''' </summary>
    Private Function uiMstEmployeereminder_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean
        Dim WSResult As Boolean
        Dim mChangesDetil As DataTable = Nothing

        Dim dbConn As New OleDbConnection(DSN)

        Dim dbTrans As OleDbTransaction

        Dim id As Object

        Dim rowsaffected As Integer = 0
        id = New Object()
        Dim Result As Boolean = True
        Dim DataIsLocked As Boolean = False

        ' Pushes any value still being typed into a bound control into the temp row, so both the
        ' size check and GetChanges see it.
        BindingContext(tbl_MstEmployeereminder_Temp).EndCurrentEdit()

        Dim DialogResult As System.Windows.Forms.DialogResult
        Dim SaveResult As EMP01HR.uiBase.FormSaveResult
        Dim mChanges As DataTable


        ' Change detection compares the current size of the temp table with the size recorded by
        ' uiMstEmployeereminder_NewData. When they match and no row was edited, the move goes
        ' ahead without any prompt and nothing is saved.
        If clsUtil.GetDataTableSize(tbl_MstEmployeereminder_Temp) = tbl_MstEmployeereminder_Temp_Size And tbl_MstEmployeereminder_Temp.GetChanges(DataRowState.Modified) Is Nothing Then
            DataIsLocked = False
            Return True
        Else
            DataIsLocked = True
        End If

        ' Reaching this point means the sizes differed or a row was edited, so DataIsLocked is
        ' True. Because of that, this block runs even when the grid has no current cell.
        If Not (DgvMstEmployeereminder.CurrentCell Is Nothing) Or DataIsLocked = True Then


            '-----------------------------------------------------------------------
            'CEK ADA PERUBAHAN YANG PERLU DISIMPAN
            ' -------------------------------------------------------------------
            BindingContext(tbl_MstEmployeereminder_Temp).EndCurrentEdit()

            ' GetChanges also returns Added rows. A blank new record that was edited therefore
            ' reaches the prompt, while an untouched one already returned True above because its
            ' size matched.
            mChanges = tbl_MstEmployeereminder_Temp.GetChanges()

            ' mChangesDetil is never assigned here, so only mChanges decides whether the prompt
            ' appears.
            If mChanges IsNot Nothing Or mChangesDetil IsNot Nothing Then

                'SHOW CONFIRMATION
                '-----------------------------------------------------------------------
                DialogResult = MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

                Select Case DialogResult
                    Case System.Windows.Forms.DialogResult.Yes

                        RaiseEvent FormBeforeSave(id)

                        'Start Saving Data
                        '-----------------------------------------------------------------------
                        dbConn.Open()
                        ' Open and BeginTransaction run before the Try, so an exception from
                        ' either one is not caught by this method.
                        dbTrans = dbConn.BeginTransaction()

                        Try
                            ' The row state is read before AcceptChanges resets it to Unchanged,
                            ' because the merge below needs to know whether the record was new or
                            ' edited. With an empty temp table, Rows(0) throws and the Catch rolls
                            ' back.
                            Dim firstRow As DataRowState = tbl_MstEmployeereminder_Temp.Rows(0).RowState
                            id = tbl_MstEmployeereminder_Temp.Rows(0)("Employeereminder_id")

                            If Not mChanges Is Nothing Then
                                If WSResult = False Then
                                    Throw New Exception("Cannot Save Master Data")
                                Else
                                    tbl_MstEmployeereminder_Temp.AcceptChanges()
                                End If
                            End If

                            dbTrans.Commit()


                            'MERGE HASIL SAVE DENGAN DATA UTAMA
                            ' ----------------------------------------------------------------------------------------
                            If firstRow = DataRowState.Added Then
                                tbl_MstEmployeereminder.Merge(tbl_MstEmployeereminder_Temp)
                                ' Setting Position to Count puts the list manager on its last row,
                                ' because a CurrencyManager limits Position to the range of the
                                ' list.
                                BindingContext(tbl_MstEmployeereminder).Position = BindingContext(tbl_MstEmployeereminder).Count
                            ElseIf firstRow = DataRowState.Modified Then
                                ' The row to replace is found by the list manager's current
                                ' position, so that position must still point at the record being
                                ' edited.
                                Dim indexOfOldRow As Integer = BindingContext(tbl_MstEmployeereminder).Position
                                tbl_MstEmployeereminder.Rows.RemoveAt(indexOfOldRow)
                                tbl_MstEmployeereminder.Merge(tbl_MstEmployeereminder_Temp)
                                BindingContext(tbl_MstEmployeereminder).Position = BindingContext(tbl_MstEmployeereminder).Count
                            End If

                            SaveResult = FormSaveResult.SaveSuccess
                            If SHOW_SAVE_CONFIRMATION Then
                                MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If

                            Result = True

                        Catch ex As Exception
                            ' Undoes the transaction, reports the error, and returns False so the
                            ' caller stays on the record. FormAfterSave is still raised
                            ' afterwards, with SaveError.
                            dbTrans.Rollback()
                            SaveResult = FormSaveResult.SaveError
                            MessageBox.Show("Data Cannot Be Saved" & ControlChars.CrLf & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Result = False
                        Finally
                            ' Closing in Finally releases the connection after both commit and
                            ' rollback.
                            dbConn.Close()
                        End Try
                        RaiseEvent FormAfterSave(id, SaveResult)

                    Case System.Windows.Forms.DialogResult.No
                        Result = True
                    Case System.Windows.Forms.DialogResult.Cancel
                        Result = False
                End Select

            Else
                Result = True
            End If
        End If

        Return Result
    End Function

    ''' <summary>
    ''' Returns the default False, which btnSave_Click treats as no form errors.
    ''' </summary>
    Private Function uiMstEmployeereminder_FormError() As Boolean
        Dim Result As Boolean

        Return Result
    End Function
#End Region


    ''' <summary>
    ''' Reads the host parameters only when a Browser exists, binds the grid, and applies program
    ''' settings and the page mode only under the host condition. It then sets up the layout and
    ''' bindings and ends on a blank record with the list-tab toolbar state. BindingStart runs
    ''' before uiMstEmployeereminder_NewData so the blank row added there is shown through the bound
    ''' controls.
    ''' </summary>
    Private Sub uiMstEmployeereminder_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ParameterValueCollection As New Collection

        objFormError.Clear()

        If Not Browser Is Nothing Then
            ParameterValueCollection = GetParameterCollection(Parameter)

            _PROGID = GetValueFromParameter(ParameterValueCollection, "PROGID")
            _SESSIONID = GetValueFromParameter(ParameterValueCollection, "SESSIONID")

            _Company = GetValueFromParameter(ParameterValueCollection, "Company")

            _Company_CANBE_CHANGED = GetBolValueFromParameter(ParameterValueCollection, "COMPANY_CANBE_CHANGED")
            _Company_CANBE_BROWSED = GetBolValueFromParameter(ParameterValueCollection, "Company_CANBE_BROWSED")

        End If

        'TAMBAHKAN SET DATASOURCE UNTUK DATA OBJ HFDATA HEADER DATA DAN OBJ HFDATA DETILNYA JIKA ADA 
        DgvMstEmployeereminder.DataSource = tbl_MstEmployeereminder

        ' True when hosted in a Browser as the control named MainControl, or when running without
        ' a Browser and outside an application whose ProductName is TransBrowser. VB's And/Or
        ' evaluate every operand here.
        If (Not Browser Is Nothing And Me.Name = "MainControl") Or (Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then
            MergeProgramSetting(_PROGID)
        End If


        wsDataset.Url = ServiceUrl

        FormatToolbarList()


        If (Not Browser Is Nothing And Me.Name = "MainControl") Or (Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then

            Page = GetSetting("page")

        End If

        InitLayoutUI()
        BindingStart()

        uiMstEmployeereminder_NewData()

        ' Matches the state that ftabMain_SelectedIndexChanged sets for tab 0, because the form
        ' opens on the list tab.
        tbtnSave.Enabled = False
        tbtnDel.Enabled = False
        tbtnLoad.Enabled = True
        tbtnRowAdd.Enabled = False
        tbtnRowDel.Enabled = False
        tbtnQuery.Enabled = True

        If (Not Browser Is Nothing And Me.Name = "MainControl") Or (Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then

        End If

    End Sub

    ''' <summary>
    ''' Switches which toolbar actions are available and swaps the tab colours, so the active tab is
    ''' WhiteSmoke and the other is Gainsboro. Entering the detail tab opens the grid's current row,
    ''' or a blank record when the grid has no current row.
    ''' </summary>
    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged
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


            Case 1
                tbtnSave.Enabled = True
                tbtnDel.Enabled = True
                tbtnLoad.Enabled = False
                tbtnQuery.Enabled = False
                tbtnRowAdd.Enabled = False
                tbtnRowDel.Enabled = False

                ftabMain.TabPages(0).BackColor = Color.Gainsboro
                ftabMain.TabPages(1).BackColor = Color.WhiteSmoke

                If Not DgvMstEmployeereminder.CurrentRow Is Nothing Then
                    uiMstEmployeereminder_OpenRow(DgvMstEmployeereminder.CurrentRow.Index)
                Else
                    uiMstEmployeereminder_NewData()
                End If

        End Select
    End Sub

    ''' <summary>
    ''' When SelectedIndex reads 0 during Selecting, the save prompt runs. A False result, from
    ''' Cancel or a failed save, sets e.Cancel and the tab switch is abandoned.
    ''' </summary>
    Private Sub ftabMain_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles ftabMain.Selecting
        Select Case ftabMain.SelectedIndex
            Case 0
                Dim message As String = "Data has been changed. " & ControlChars.CrLf & "Save data changes ?"

                If Not uiMstEmployeereminder_ConfirmSaveBeforeMove(message) Then
                    e.Cancel = True
                End If

            Case 1

        End Select
    End Sub



    ' WORKFLOW INIT LAYOUT, NEW, LOAD,SAVE,DELETE, MOVE TO ANOTHER ROW

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Called once on load and returns the default False.
    ''' </summary>
    Private Function FormatToolbarList() As Boolean
        Dim Result As Boolean

        Return Result
    End Function

End Class
