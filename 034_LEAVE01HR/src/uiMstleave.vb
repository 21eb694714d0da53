' Runs a two-tab WinForms maintenance screen for yearly leave entitlements, built on uiBase and
' talking to a web service through wsDataset. Tab 0 lists header rows one page at a time in
' tbl_MstEmployeeleave. Tab 1 binds the current header to the single-row tbl_MstEmployeeleave_Temp
' and shows its per-employee rows from tbl_MstEmployeeleaveyear in an editable grid. The toolbar
' overrides route to the uiMstleave_* methods. Record moves and New first pass through
' uiMstleave_ConfirmSaveBeforeMove, which compares current table sizes with the baseline that
' uiMstleave_NewData records. Saving packs the changed rows into a DataSet for the service and
' then reloads the open row, so NewData, Save and OpenRow share the two working tables and must
' keep them bound to the same controls.
Imports System.Windows.Forms.Form
Imports System.Math
Imports System.Data.SqlClient
Imports Microsoft.Win32
Imports System.Threading
Partial Public Class uiMstleave
    Inherits uiBase

    ' #Region "Delegates"
    '================================================
    ' Form event signatures
    '================================================
    '1. Form Level
    Private Event FormBeforeOpenRow(ByRef id As Object)
    ''' <summary>
    ''' Raised at the end of both uiMstleave_OpenRow and GenerateDetail, after any load error has
    ''' already been shown, so handlers run whether or not the load succeeded.
    ''' </summary>
    Private Event FormAfterOpenRow(ByRef id As Object)
    ''' <summary>
    ''' uiMstleave_Save raises this with a freshly created Object, before it reads leave_id from the
    ''' header row, so handlers cannot see the id being saved yet.
    ''' </summary>
    Private Event FormBeforeSave(ByRef id As Object) 'Occured before SaveMaster
    ''' <summary>
    ''' The result is SaveSuccess, SaveError or Nochanges, and the id is the one read from the
    ''' header row, or still the fresh placeholder Object when there was nothing to save.
    ''' </summary>
    Private Event FormAfterSave(ByRef id As Object, ByVal result As FormSaveResult) 'Occured after Save : Return Result
    Private Event FormBeforeNew() 'Occured in beginning of NewData
    Private Event FormBeforeDelete(ByRef id As Object)
    ''' <summary>
    ''' Raised even when the user declines the confirmation or no list row is current, so handlers
    ''' cannot tell whether a row was actually removed.
    ''' </summary>
    Private Event FormAfterDelete(ByRef id As Object) 'Occured after DeleteRow
    ' #End Region
    ' #Region "Declarations"
    '================================================
    Private Const mUiName As String = "Master Work Schema"
    Private Const SHOW_SAVE_CONFIRMATION As Boolean = True
    ''' <summary>
    ''' Mirrors the visibility of the search panel and is flipped only by btnQuery_Click.
    ''' </summary>
    Private FILTER_QUERY_MODE As Boolean
    ''' <summary>
    ''' When True, the First/Prev/Next/Last moves on the detail tab skip the save prompt and move
    ''' straight away.
    ''' </summary>
    Private DATA_ISLOCKED As Boolean

    'Form error handling (no validation)
    Dim objFormError As New ErrorProvider

    'Form data handling
    Private tbl_MstEmployeeleave_Temp_Size, tbl_MstEmployeeleaveyear_Size As Long
    ''' <summary>
    ''' The current page of header rows shown on the list tab; uiMstleave_Retrieve refills it, and
    ''' Save and DeleteRow patch it in place so the list stays in step without a reload.
    ''' </summary>
    Private tbl_MstEmployeeleave As DataTable = CreateTblMstEmployeeleave()
    ''' <summary>
    ''' Holds the one header row being edited on tab 1; the bound text boxes from BindingStart point
    ''' at this instance, so code only clears and merges it and never replaces it.
    ''' </summary>
    Private tbl_MstEmployeeleave_Temp As DataTable = CreateTblMstEmployeeleave()
    ''' <summary>
    ''' Per-employee rows of the open header; several methods replace this field with a new
    ''' DataTable, so each of them must reassign DgvMstEmployeeleaveyear.DataSource and later
    ''' BindingContext lookups follow the new instance.
    ''' </summary>
    Private tbl_MstEmployeeleaveyear As DataTable = CreateTblMstEmployeeleaveyear()
    Private tbl_MstDivision As DataTable
    Private tbl_MstEmployee_division As New DataTable
    Private tbl_Division As DataTable
    Private tbl_MstCode As DataTable
    Friend List_Criteria As String
    ''' <summary>
    ''' Web service proxy used for paging, saving, deleting and generating rows; uiMstleave_Load
    ''' sets its Url before the first service call.
    ''' </summary>
    Friend wsDataset As New wsreport.wsCuti
    ''' <summary>
    ''' Shown for the duration of uiMstleave_OpenRow and hidden in its Finally block; the loader
    ''' methods update its message while it is visible.
    ''' </summary>
    Public WithEvents fLoadingIndicator As New frmLoading

    'Misc variables
    Friend Page As Integer
    ''' <summary>
    ''' Set to True when the employee selection dialog in Load_employee returns Nothing.
    ''' </summary>
    Private bolcancelnewdialog As Boolean = True
    Private bolconfirmsavebeforemove As Boolean = True
    Private objThreadClass As clsThread_OpenRowleave
    Private objNewThread As Thread

    ''' <summary>
    ''' These three fields are written only by receiveThread, which stores the values it is passed.
    ''' </summary>
    Dim mdataset As DataSet
    Dim worker As Boolean = True
    Dim finish As Boolean = False

    Private employee_id As String
    Private employee_personalid As String
    Private employee_name As String

    ''' <summary>
    ''' Filled from the host's parameter collection in uiMstleave_Load when a Browser is present;
    ''' _PROGID selects which program settings MergeProgramSetting merges.
    ''' </summary>
    Private _PROGID As String = ""
    Private _SESSIONID As String = ""
    Private _Company As String = "BR"
    ''' <summary>
    ''' Passed as the last argument of DataFillPage when the list page is fetched.
    ''' </summary>
    Private _CHANNEL As String = "BR"
    ' #Region "Control Event"
    '================================================
    Public Overrides Function btnQuery_Click() As Boolean
        ' Toggles the search panel and keeps FILTER_QUERY_MODE and the toolbar button's check
        ' state matching its new visibility.
        PnlDfSearch.Visible = Not PnlDfSearch.Visible
        If PnlDfSearch.Visible Then
            FILTER_QUERY_MODE = True ' filter mode
            tbtnQuery.CheckState = CheckState.Checked
        Else
            FILTER_QUERY_MODE = False ' normal mode
            tbtnQuery.CheckState = CheckState.Unchecked
        End If
        Return MyBase.btnQuery_Click()
    End Function
    ''' <summary>
    ''' Always ends in a blank header, either from the list tab or after the user has dealt with
    ''' unsaved edits on the detail tab.
    ''' </summary>
    Public Overrides Function btnNew_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        ' From the list tab, switching to tab 1 fires ftabMain_SelectedIndexChanged, which may
        ' open the selected list row first; uiMstleave_NewData below then discards it for a blank
        ' header.
        If ftabMain.SelectedIndex = 0 Then
            ftabMain.SelectedIndex = 1
        Else
            Dim msg As String = "Data has been changed. " & vbNewLine & "Save data changes ?"
            ' Cancel in the save prompt returns False here and keeps the current record and its
            ' edits untouched.
            If Not Me.uiMstleave_ConfirmSaveBeforeMove(msg) Then
                Me.Cursor = Cursors.Arrow
                Exit Function
            End If
        End If
        Me.uiMstleave_NewData()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNew_Click
    End Function
    Public Overrides Function btnLoad_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Me.uiMstleave_Retrieve()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLoad_Click
    End Function
    Public Overrides Function btnSave_Click() As Boolean
        ' uiMstleave_FormError returns True only when validation fails, and then this returns
        ' without saving; a valid form falls through to the save.
        If Me.uiMstleave_FormError Then Return True
        Me.Cursor = Cursors.WaitCursor
        Me.uiMstleave_Save()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnSave_Click
    End Function
    Public Overrides Function btnPrint_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Me.uiMstleave_Print()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrint_Click
    End Function
    Public Overrides Function btnDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Me.uiMstleave_Delete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnDel_Click
    End Function
    ''' <summary>
    ''' Adds one employee row to the detail grid through the employee selection dialog.
    ''' </summary>
    Public Overrides Function btnRowAdd_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Me.uiMstleave_RowDetilAdd()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click
    End Function
    ''' <summary>
    ''' Removes the current detail grid row; the removal reaches the server only on the next save.
    ''' </summary>
    Public Overrides Function btnRowDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Me.uiMstleave_RowDetilDelete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click
    End Function
    ''' <summary>
    ''' The four record-move buttons share one pattern: wait cursor, move with a save check, and
    ''' reload the row when the detail tab is showing.
    ''' </summary>
    Public Overrides Function btnFirst_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Me.uiMstleave_First()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click
    End Function
    Public Overrides Function btnPrev_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Me.uiMstleave_Prev()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrev_Click
    End Function
    Public Overrides Function btnNext_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Me.uiMstleave_Next()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNext_Click
    End Function
    Public Overrides Function btnLast_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Me.uiMstleave_Last()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLast_Click
    End Function
    ' #End Region
    ' #Region "ActiveX control event"
    '================================================
    Private Function FormatDgvMstleave(ByRef objDgv As DataGridView) As Boolean
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "leave_modifydate", "leave_modifydate", "leave_modifydate", 100)
        'Table columns
        objDgv.Columns.Clear()
        ' The column set is fixed here; the list grid is never edited, and the "rows" column that
        ' the paging procedure returns is read from the table in uiMstleave_Retrieve rather than
        ' shown.
        objDgv.Columns.AddRange( _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "leave_id", "ID", "leave_id", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "leave_year", "Year", "leave_year", 100), _
            CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "isclosed", "Closed", "isclosed", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "leave_createby", "leave_createby", "leave_createby", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "leave_createdate", "leave_createdate", "leave_createdate", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "leave_modifyby", "leave_modifyby", "leave_modifyby", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "leave_modifydate", "leave_modifydate", "leave_modifydate", 100) _
        )
        ' The list is a read-only, full-row picker, and editing happens only on tab 1 after a row
        ' is opened from here.
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False
        objDgv.AutoGenerateColumns = False
        objDgv.ReadOnly = True
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect

    End Function
    Private Function FormatDgvMstleavedetail(ByRef objDgv As DataGridView) As Boolean
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "leave_id", "leave_id", "leave_id", 100)
        'Table columns
        objDgv.Columns.Clear()
        ' Both key columns are kept in the grid but hidden, so rows read back from the grid still
        ' carry leave_id and employee_id.
        objDgv.Columns.AddRange( _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "leave_id", "leave_id", "leave_id", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_id", "ID", "employee_id", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_personalid", "Nik", "employee_personalid", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_name", "Nama", "employee_name", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "total_leave", "Total Cuti", "total_leave", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "cuti_pakai", "Pakai", "cuti_pakai", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "sisa_cuti", "Sisa Cuti", "sisa_cuti", 100), _
            CreateDataGridViewColumn(New DataGridViewCalendarColumn, "expired_date", "Expired", "expired_date", 100), _
            CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "isclosed", "IsClosed", "isclosed", 100) _
        )
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.Columns("leave_id").Visible = False
        objDgv.Columns("employee_id").Visible = False
        ' Every visible column except expired_date is locked, so the calendar column is the one
        ' value a user can edit directly in the detail grid.
        objDgv.Columns("employee_personalid").ReadOnly = True
        objDgv.Columns("employee_name").ReadOnly = True
        objDgv.Columns("total_leave").ReadOnly = True
        objDgv.Columns("cuti_pakai").ReadOnly = True
        objDgv.Columns("sisa_cuti").ReadOnly = True
        objDgv.Columns("isclosed").ReadOnly = True

    End Function

    ' #End Region
    ' #Region "Function member"
    '================================================
    Private Function InitLayoutUI() As Boolean
        'Set layout's UI
        ftabMain.Anchor = AnchorStyles.Bottom
        ' Adding the Anchor flags works as a bitwise Or because each AnchorStyles value is a
        ' distinct bit and each flag is added only once, which anchors the control to all four
        ' edges so it stretches with the form.
        ftabMain.Anchor += AnchorStyles.Top
        ftabMain.Anchor += AnchorStyles.Right
        ftabMain.Anchor += AnchorStyles.Left

        ftabDataDetil.Anchor = AnchorStyles.Bottom
        ftabDataDetil.Anchor += AnchorStyles.Top
        ftabDataDetil.Anchor += AnchorStyles.Right
        ftabDataDetil.Anchor += AnchorStyles.Left

        DgvMstEmployeeleave.Anchor = AnchorStyles.Bottom
        DgvMstEmployeeleave.Anchor += AnchorStyles.Top
        DgvMstEmployeeleave.Anchor += AnchorStyles.Right
        DgvMstEmployeeleave.Anchor += AnchorStyles.Left

        ' Starts with the detail tab greyed; ftabMain_SelectedIndexChanged swaps the two tab
        ' colours as the user moves between tabs.
        Me.ftabMain.TabPages(1).BackColor = Color.Gainsboro
        PnlDfSearch.Dock = DockStyle.Top
        PnlDfSearch.Visible = False
        PnlDfMain.Dock = DockStyle.Fill
        DgvMstEmployeeleave.Dock = DockStyle.Fill
        ' Both grids are formatted before any data source is assigned, so their columns exist when
        ' the tables are bound.
        Me.FormatDgvMstleave(Me.DgvMstEmployeeleave)
        Me.FormatDgvMstleavedetail(Me.DgvMstEmployeeleaveyear)
        ToolStripSeparator4.Visible = True
    End Function
    Private Function BindingStop() As Boolean
        ' Clearing first lets BindingStart add its bindings again without binding the same control
        ' property twice, which the binding collection rejects.
        obj_leave_id.DataBindings.Clear()
        obj_leave_year.DataBindings.Clear()
        isclosed.DataBindings.Clear()
        obj_Leave_createby.DataBindings.Clear()
        obj_Leave_createdate.DataBindings.Clear()
        obj_Leave_modifyby.DataBindings.Clear()
        obj_Leave_modifydate.DataBindings.Clear()
        Return True
    End Function
    Private Function BindingStart() As Boolean
        ' Every header control binds to tbl_MstEmployeeleave_Temp, so any row added, cleared or
        ' merged into that table appears in these controls through the form's BindingContext.
        obj_leave_id.DataBindings.Add(New Binding("Text", tbl_MstEmployeeleave_Temp, "leave_id"))
        obj_leave_year.DataBindings.Add(New Binding("Text", tbl_MstEmployeeleave_Temp, "leave_year"))
        isclosed.DataBindings.Add(New Binding("Checked", tbl_MstEmployeeleave_Temp, "isclosed"))
        obj_Leave_createby.DataBindings.Add(New Binding("Text", tbl_MstEmployeeleave_Temp, "leave_createby"))
        obj_Leave_createdate.DataBindings.Add(New Binding("Text", tbl_MstEmployeeleave_Temp, "leave_createdate"))
        obj_Leave_modifyby.DataBindings.Add(New Binding("Text", tbl_MstEmployeeleave_Temp, "leave_modifyby"))
        obj_Leave_modifydate.DataBindings.Add(New Binding("Text", tbl_MstEmployeeleave_Temp, "leave_modifydate"))
        Return True
    End Function
    Private Function uiMstleave_NewData() As Boolean
        ' Raised before anything is cleared, so handlers still see the previous record.
        RaiseEvent FormBeforeNew()

        ' Generate stays available only for new headers; opening an existing row from the list
        ' disables it again.
        btnGenerate.Enabled = True
        'Clear temporary data
        tbl_MstEmployeeleave_Temp.Clear()
        tbl_MstEmployeeleaveyear.Clear()

        ' The cleared detail table is replaced by a fresh empty one, and the grid must be rebound
        ' because it still points at the old instance.
        tbl_MstEmployeeleaveyear = CreateTblMstEmployeeleaveyear()
        DgvMstEmployeeleaveyear.DataSource = tbl_MstEmployeeleaveyear

        'Add new row
        Me.BindingContext(tbl_MstEmployeeleave_Temp).EndCurrentEdit()

        Try
            ' Adding the blank row through the binding manager makes the bound header controls
            ' show the new, empty record at once.
            Me.BindingContext(tbl_MstEmployeeleave_Temp).AddNew()

            ' Committing the pending row adds it to the table as an Added row, so GetChanges and
            ' the size baseline below both count it.
            Me.BindingContext(tbl_MstEmployeeleave_Temp).EndCurrentEdit()
            Me.BindingContext(tbl_MstEmployeeleaveyear).EndCurrentEdit()

            'Get DataTable Size when datatable is created
            tbl_MstEmployeeleave_Temp_Size = GetDataTableSize(tbl_MstEmployeeleave_Temp)

            ' These two sizes are the baseline that uiMstleave_ConfirmSaveBeforeMove compares
            ' against to decide whether the user has edited anything since this blank record was
            ' made.
            tbl_MstEmployeeleaveyear_Size = GetDataTableSize(tbl_MstEmployeeleaveyear)
        Catch ex As Exception
            ' Only the exception source is shown, and the method carries on with whatever state
            ' the tables reached.
            MessageBox.Show(ex.Source)
        End Try
    End Function
    Private Function uiMstleave_Retrieve() As Boolean
        Dim SQL As String = ""
        Dim rows As Integer
        Dim txtbox1, txtbox As New TextBox
        Dim criteria As String = ""
        Dim craccount As String = ""
        Dim craddress As String = ""

        SQL = craddress

        SQL = craddress

        ' The list is emptied before the page guard, so an invalid page size leaves an empty list
        ' rather than the old page.
        tbl_MstEmployeeleave.Clear()
        Try
            ' bnrow holds the page size; non-numeric text makes this conversion throw, and the
            ' Catch below shows the message.
            Page = bnrow.Text
            If Page <= 0 Then
                Exit Try
            Else

                ' Fetches one page through the paging procedure, using bnpage as the page number
                ' and Page as the row count per page.
                DataFillPage(tbl_MstEmployeeleave, "gcMstleave_SelectWS", SQL, bnpage.Text, Page, _CHANNEL)

                If tbl_MstEmployeeleave.Rows.Count > 0 Then
                    ' Every returned row carries the total match count in its "rows" column, so
                    ' the first row is enough; an empty page leaves rows at 0.
                    rows = tbl_MstEmployeeleave.Rows(0)("rows")
                End If
                DgvMstEmployeeleave.DataSource = tbl_MstEmployeeleave
                ' Total pages is rows divided by the page size, rounded up: 45 rows at 20 per page
                ' gives 45 Mod 20 = 5, so Floor(2.25) + 1 = 3, while 40 rows gives exactly 2, and
                ' an empty result gives 0.
                bntotalPages.Text = IIf(rows Mod Page > 0, Math.Floor(rows / Page) + 1, rows / Page)
                FormatToolbarList()
            End If


        Catch ex As Exception
            MsgBox(ex.Message)

        End Try

    End Function
    Private Function uiMstleave_Save() As Boolean
        ' Saves the open header and its employee rows in one service call and then reloads the
        ' record that is now current.
        Dim dbConn As New OleDb.OleDbConnection(DSN)

        Dim leave_id, workschemamonth_id As Object
        Dim dtsRet As DataSet
        Dim ret As Boolean
        Dim i As Integer = 0
        leave_id = New Object
        workschemamonth_id = New Object
        dtsRet = New DataSet
        Me.Cursor = Cursors.WaitCursor

        Dim objTblEmployee_Changes As DataTable
        Dim objTblEmployee_Retrieve As DataTable
        Dim objDataTableState As DataRowState
        Dim FormSaveResult As FormSaveResult

        RaiseEvent FormBeforeSave(leave_id)

        ' Pending edits in the bound controls and the grid are committed first; without that, a
        ' value still being typed would be missing from GetChanges.
        Me.BindingContext(tbl_MstEmployeeleave_Temp).EndCurrentEdit()
        objTblEmployee_Changes = tbl_MstEmployeeleave_Temp.GetChanges
        ' ----end
        Me.DgvMstEmployeeleaveyear.EndEdit()
        Me.BindingContext(tbl_MstEmployeeleaveyear).EndCurrentEdit()
        objTblEmployee_Retrieve = tbl_MstEmployeeleaveyear.GetChanges

        ' ----end
        '#Region "Save detail"
        If Not objTblEmployee_Changes Is Nothing Or Not objTblEmployee_Retrieve Is Nothing Then
            Try

                ' The header's row state is captured before the call, because the Clear, Merge and
                ' AcceptChanges below reset it, and it decides how the list table is patched
                ' afterwards.
                objDataTableState = tbl_MstEmployeeleave_Temp.Rows(0).RowState
                leave_id = tbl_MstEmployeeleave_Temp.Rows(0)("leave_id")

                If Not objTblEmployee_Changes Is Nothing Then
                    dtsRet.Tables.Add(objTblEmployee_Changes)
                    ' The service tells the two tables apart by these names, so the names must
                    ' stay as they are.
                    dtsRet.Tables(dtsRet.Tables.Count - 1).TableName = "tbl_MstEmployeeleave_Temp"
                End If

                If Not objTblEmployee_Retrieve Is Nothing Then

                    For i = 0 To tbl_MstEmployeeleaveyear.Rows.Count - 1

                        ' Only new employee rows get the header's id stamped on them, because
                        ' existing rows already carry it.
                        If tbl_MstEmployeeleaveyear.Rows(i).RowState = DataRowState.Added Then
                            tbl_MstEmployeeleaveyear.Rows(i)("leave_id") = leave_id
                        End If
                    Next
                    ' GetChanges returns a copy, so the earlier copy lacks the stamped ids and is
                    ' taken again here before it is sent.
                    objTblEmployee_Retrieve = tbl_MstEmployeeleaveyear.GetChanges
                    dtsRet.Tables.Add(objTblEmployee_Retrieve)
                    dtsRet.Tables(dtsRet.Tables.Count - 1).TableName = "tbl_MstEmployeeleaveyear_Temp"
                End If
                ret = wsDataset.uiMstleave_Save(dtsRet, leave_id, UserName)
                ' The service result is a Boolean, so a False result counts as 0 here and ends up
                ' in the SaveError path.
                If ret = 0 Then
                    Throw New Exception("Cannot Save Data")
                End If

                If Not objTblEmployee_Changes Is Nothing Then

                    ' The header table is rebuilt from the header table held in dtsRet after the
                    ' call, and accepting it marks the header clean for the next change check.
                    tbl_MstEmployeeleave_Temp.Clear()
                    tbl_MstEmployeeleave_Temp.Merge(dtsRet.Tables("tbl_MstEmployeeleave_Temp"))
                    tbl_MstEmployeeleave_Temp.AcceptChanges()
                End If



                If objDataTableState = DataRowState.Added Then
                    ' For a new header, the saved row is merged into the list page and the binding
                    ' is pointed at the end of the list.
                    tbl_MstEmployeeleave.Merge(tbl_MstEmployeeleave_Temp)
                    Me.BindingContext(tbl_MstEmployeeleave).Position = Me.BindingContext(tbl_MstEmployeeleave).Count
                ElseIf objDataTableState = DataRowState.Modified Then
                    Dim rowIndex As Integer = Me.BindingContext(tbl_MstEmployeeleave).Position
                    ' For an edited header, the list row at the binding position is taken through
                    ' DefaultView so the index follows the view's order, then it is removed and
                    ' replaced by the saved copy.
                    tbl_MstEmployeeleave.Rows.Remove(tbl_MstEmployeeleave.DefaultView(rowIndex).Row)
                    tbl_MstEmployeeleave.Merge(tbl_MstEmployeeleave_Temp)
                    Me.BindingContext(tbl_MstEmployeeleave).Position = Me.BindingContext(tbl_MstEmployeeleave).Count
                End If

                FormSaveResult = FormSaveResult.SaveSuccess

                If True Then MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Catch ex As Exception
                ' Any failure, including a header table with no row when Rows(0) is read, lands
                ' here, and the tables keep their unsaved state.
                FormSaveResult = FormSaveResult.SaveError
                MessageBox.Show("Data Cannot Be Saved" & vbNewLine & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally

            End Try
        Else
            FormSaveResult = FormSaveResult.Nochanges
            If True Then MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        RaiseEvent FormAfterSave(leave_id, FormSaveResult)
        ' ----end
        uiMstleave_RefreshPosition()
        Me.Cursor = Cursors.Arrow

    End Function
    ''' <summary>
    ''' Writes header changes through an OleDb data adapter inside the caller's transaction and
    ''' hands the resulting id back through the ByRef leave_id.
    ''' </summary>
    Private Function uiMstleave_SaveMaster(ByRef dbConn As OleDb.OleDbConnection, ByRef dbTrans As OleDb.OleDbTransaction, ByRef leave_id As Object, ByVal objTbl As DataTable, ByVal MasterDataState As DataRowState) As Boolean
        Dim insCommand As New OleDb.OleDbCommand("gcMstWorkschemamonth_Insert", dbConn)
        insCommand.CommandType = CommandType.StoredProcedure
        ' Each parameter maps to a source column of objTbl by name, so the adapter reads every
        ' value from the row it is applying.
        insCommand.Parameters.Add(New OleDb.OleDbParameter("@leave_id", OleDb.OleDbType.VarWChar, 100, "leave_id"))
        insCommand.Parameters.Add(New OleDb.OleDbParameter("@workschemamonth_month", OleDb.OleDbType.Integer, 4, "workschemamonth_month"))
        insCommand.Parameters.Add(New OleDb.OleDbParameter("@workschemamonth_year", OleDb.OleDbType.Integer, 4, "workschemamonth_year"))
        insCommand.Parameters.Add(New OleDb.OleDbParameter("@workschemamonth_createdate", OleDb.OleDbType.DBTimeStamp, 8, "workschemamonth_createdate"))
        insCommand.Parameters.Add(New OleDb.OleDbParameter("@workschemamonth_createby", OleDb.OleDbType.VarWChar, 100, "workschemamonth_createby"))
        insCommand.Parameters.Add(New OleDb.OleDbParameter("@workschemamonth_modifydate", OleDb.OleDbType.DBTimeStamp, 8, "workschemamonth_modifydate"))
        insCommand.Parameters.Add(New OleDb.OleDbParameter("@workschemamonth_modifyby", OleDb.OleDbType.VarWChar, 100, "workschemamonth_modifyby"))


        Dim updCommand As New OleDb.OleDbCommand("gcMstWorkschemamonth_Update", dbConn)
        updCommand.CommandType = CommandType.StoredProcedure
        updCommand.Parameters.Add(New OleDb.OleDbParameter("@leave_id", OleDb.OleDbType.VarWChar, 100, "leave_id"))
        updCommand.Parameters.Add(New OleDb.OleDbParameter("@workschemamonth_month", OleDb.OleDbType.Integer, 4, "workschemamonth_month"))
        updCommand.Parameters.Add(New OleDb.OleDbParameter("@workschemamonth_year", OleDb.OleDbType.Integer, 4, "workschemamonth_year"))
        updCommand.Parameters.Add(New OleDb.OleDbParameter("@workschemamonth_createdate", OleDb.OleDbType.DBTimeStamp, 8, "workschemamonth_createdate"))
        updCommand.Parameters.Add(New OleDb.OleDbParameter("@workschemamonth_createby", OleDb.OleDbType.VarWChar, 100, "workschemamonth_createby"))
        updCommand.Parameters.Add(New OleDb.OleDbParameter("@workschemamonth_modifydate", OleDb.OleDbType.DBTimeStamp, 8, "workschemamonth_modifydate"))
        updCommand.Parameters.Add(New OleDb.OleDbParameter("@workschemamonth_modifyby", OleDb.OleDbType.VarWChar, 100, "workschemamonth_modifyby"))

        ' Both commands must share the caller's transaction so the header write commits or rolls
        ' back with whatever else that transaction covers.
        insCommand.Transaction = dbTrans
        updCommand.Transaction = dbTrans

        Dim dbAdapter As New OleDb.OleDbDataAdapter
        dbAdapter.UpdateCommand = updCommand
        dbAdapter.InsertCommand = insCommand

        Try
            ' The adapter runs InsertCommand for Added rows and UpdateCommand for Modified rows;
            ' it has no DeleteCommand, so the table passed in must hold no deleted rows.
            dbAdapter.Update(objTbl)
            'Get Last Stamp Data
            leave_id = objTbl.Rows(0)("leave_id")
            tbl_MstEmployeeleave_Temp.Clear()
            tbl_MstEmployeeleave_Temp.Merge(objTbl)
        Catch oleEx As OleDb.OleDbException
            ' Both failure kinds are rethrown with a location prefix so the caller's message box
            ' shows where the save failed.
            Throw New Exception("Error Saving Data at Me.uiMstWorkSchemaMonth_SaveMaster(tbl_MstEmployeeleave_Temp_Changes)" & vbNewLine & "OLE DB Error: " & oleEx.Message)
        Catch ex As Exception
            Throw New Exception("Error Saving Data at Me.uiMstWorkSchemaMonth_SaveMaster(tbl_MstEmployeeleave_Temp_Changes)" & vbNewLine & ex.Message)
        End Try

        Return True
    End Function
    Private Function uiMstleave_Print() As Boolean

    End Function
    Private Function uiMstleave_Delete() As Boolean
        Dim msg As String = ""
        Dim _out As New Object
        Me.Cursor = Cursors.WaitCursor
        ' Raised before the confirmation, with a placeholder object rather than the id of the row.
        RaiseEvent FormBeforeDelete(_out)
        Me.Cursor = Cursors.WaitCursor
        If Not DgvMstEmployeeleave.CurrentRow Is Nothing Then
            ' The DialogResult is stored in a String and compared with MsgBoxResult.Yes; both
            ' enums use the same value for Yes, so the test holds exactly when the user picks Yes.
            msg = MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If msg = MsgBoxResult.Yes Then
                uiMstleave_DeleteRow(DgvMstEmployeeleave.CurrentRow.Index)
            End If
        End If
        RaiseEvent FormAfterDelete(_out)
        Me.Cursor = Cursors.Arrow
    End Function
    Private Function uiMstleave_DeleteRow(ByVal rowIndex As Integer) As Boolean
        Dim dbConn As New OleDb.OleDbConnection(DSN)
        ' The id comes from the grid cell, so the row index must be a grid index that is valid
        ' before any local row is removed.
        Dim leave_id As String = DgvMstEmployeeleave.Rows(rowIndex).Cells("leave_id").Value
        Try
            Try
                ' The server delete runs first, so if it throws, the local list keeps the row and
                ' the error is shown below.
                wsDataset.uiMstleave_DeleteRow(leave_id)


                If DgvMstEmployeeleave.Rows.Count > 1 Then
                    ' For the first row, row 1 is opened before row 0 is removed, so both indexes
                    ' are still valid when they are used.
                    If rowIndex = 0 Then
                        Dim rowIdx As Integer = rowIndex + 1
                        uiMstleave_OpenRow(rowIdx)
                        tbl_MstEmployeeleave.Rows.Remove(tbl_MstEmployeeleave.DefaultView(rowIndex).Row)
                    ElseIf rowIndex = DgvMstEmployeeleave.Rows.Count - 1 Then
                        Dim rowIdx As Integer = rowIndex - 1
                        uiMstleave_OpenRow(rowIdx)
                        tbl_MstEmployeeleave.Rows.Remove(tbl_MstEmployeeleave.DefaultView(rowIndex).Row)
                    Else
                        ' For a middle row, removing it shifts the next row into the same index,
                        ' so that index is then opened: deleting index 2 of 5 opens the row that
                        ' was at index 3.
                        tbl_MstEmployeeleave.Rows.Remove(tbl_MstEmployeeleave.DefaultView(rowIndex).Row)
                        uiMstleave_OpenRow(rowIndex)
                    End If
                Else
                    ' Deleting the only row leaves nothing to open, so the header is simply
                    ' emptied.
                    tbl_MstEmployeeleave_Temp.Clear()
                    tbl_MstEmployeeleave.Rows.Remove(tbl_MstEmployeeleave.DefaultView(rowIndex).Row)

                End If

            Catch oleEx As OleDb.OleDbException
                MessageBox.Show(oleEx.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Finally
        End Try
    End Function
    Private Function uiMstleave_OpenRow(ByVal rowIndex As Integer) As Boolean
        Dim dbConn As New OleDb.OleDbConnection(DSN) 'DSN Value Obtained from API
        Dim leave_id, leave_year, leave_createby As String

        ' The id and year are read from the list grid's cells, so this works by grid row index and
        ' not by table position.
        leave_id = DgvMstEmployeeleave.Rows(rowIndex).Cells("leave_id").Value
        leave_year = DgvMstEmployeeleave.Rows(rowIndex).Cells("leave_year").Value
        Me.Cursor = Cursors.WaitCursor

        'Raise event to check whether user is allowed to open other row
        'If false then cancel opening other row
        RaiseEvent FormBeforeOpenRow(leave_id)

        fLoadingIndicator.Show()
        Try

            ' The header is loaded before the detail rows, and any exception from either is shown
            ' below while the loading form is hidden in Finally.
            uiMstleave_OpenRowMaster(leave_year, leave_id, dbConn)

            uiMstleave_OpenRowDetil(leave_id, dbConn)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Master Work Schema: uiMstleave_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            fLoadingIndicator.Hide()
        End Try
        'Raise event after done opening the row and transfer data to UI forms        
        RaiseEvent FormAfterOpenRow(leave_createby)

        Me.Cursor = Cursors.Arrow
        Return True
    End Function
    ''' <summary>
    ''' Asks the service to build detail rows for the given year and leave id, then shows them in
    ''' the detail grid.
    ''' </summary>
    Private Function uiMscuti_GetcutiyearNew(ByVal year As String, ByVal leave_id As String, ByVal dbConn As OleDb.OleDbConnection) As Boolean
        Dim DataSet As New DataSet
        fLoadingIndicator.SetMessage("Loading Open Data Master")
        fLoadingIndicator.Refresh()
        'Get header
        tbl_MstEmployeeleaveyear.Clear()
        Try
            wsDataset.uiMstcuti_GetcutiNew(DataSet, year, leave_id)
            ' The detail table is replaced by the returned DataSet's table of that name; if the
            ' DataSet has no such table the field becomes Nothing.
            tbl_MstEmployeeleaveyear = DataSet.Tables("tbl_MstEmployeeleaveyear")
            DgvMstEmployeeleaveyear.DataSource = tbl_MstEmployeeleaveyear
        Catch ex As Exception
            ' The failure is rethrown with a location prefix for the caller's message box.
            Throw New Exception("Master Work Schema: uiMstleave_GetleaveNew()" & vbNewLine & ex.Message)
        Finally

        End Try
    End Function
    ''' <summary>
    ''' Loads the stored employee rows for one header through the service and rebinds the detail
    ''' grid to the returned table.
    ''' </summary>
    Private Function uiMstleave_OpenRowDetil(ByVal leave_id As String, ByVal dbConn As OleDb.OleDbConnection) As Boolean
        tbl_MstEmployeeleaveyear.Clear()
        Dim DataSet As New DataSet
        fLoadingIndicator.SetMessage("Loading Open Data Master")
        fLoadingIndicator.Refresh()
        'Get header
        tbl_MstEmployeeleaveyear.Clear()
        Try
            ' The service fills the local DataSet, and only its "tbl_MstEmployeeleaveyear" table
            ' is kept.
            wsDataset.uiMstleave_OpenRowDetil(DataSet, leave_id)
            tbl_MstEmployeeleaveyear = DataSet.Tables("tbl_MstEmployeeleaveyear")
            DgvMstEmployeeleaveyear.DataSource = tbl_MstEmployeeleaveyear
        Catch ex As Exception
            Throw New Exception("Master Work Schema: uiMstcuti_OpenRowDetil()" & vbNewLine & ex.Message)
        Finally

        End Try
    End Function
    Private Function GenerateDetail() As Boolean
        Dim dbConn As New OleDb.OleDbConnection(DSN) 'DSN Value Obtained from API
        ' The id and year come from the bound header controls, so the header must be filled in,
        ' and is normally saved first, before generating.
        Dim leave_id As String = obj_leave_id.Text
        Dim leave_year As String = obj_leave_year.Text
        Me.Cursor = Cursors.WaitCursor

        'Raise event to check whether user is allowed to open other row
        'If false then cancel opening other row
        RaiseEvent FormBeforeOpenRow(leave_id)

        Try

            ' Generation runs first and the stored rows are then loaded, so the grid ends up
            ' showing what uiMstleave_OpenRowDetil returned.
            uiMscuti_GetcutiyearNew(leave_year, leave_id, dbConn)

            uiMstleave_OpenRowDetil(leave_id, dbConn)
        Catch ex As Exception
            ' Errors from either call are shown here and are not passed on to btnGenerate_Click.
            MessageBox.Show(ex.Message, "Master Work Schema: uiMstleave_GenerateDetail()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally

        End Try
        'Raise event after done opening the row and transfer data to UI forms        
        RaiseEvent FormAfterOpenRow(leave_id)

        Me.Cursor = Cursors.Arrow
        Return True
    End Function
    ''' <summary>
    ''' Fills a fresh detail table straight from a stored procedure over OleDb; the data adapter
    ''' opens and closes the connection itself around Fill.
    ''' </summary>
    Private Function GetleaveNew(ByVal leave_id As String, ByVal dbConn As OleDb.OleDbConnection) As Boolean
        'Get Detail Data
        Dim cmd As OleDb.OleDbCommand = New OleDb.OleDbCommand("gcMstWorkSchemaMonth_Date", dbConn)
        cmd.Parameters.Add("@leave_id", OleDb.OleDbType.VarChar)
        cmd.Parameters("@leave_id").Value = leave_id


        cmd.CommandType = CommandType.StoredProcedure
        Dim dbAdapter As New OleDb.OleDbDataAdapter(cmd)

        tbl_MstEmployeeleaveyear.Clear()
        ' A new table instance replaces the old one, so the grid is rebound after the fill.
        tbl_MstEmployeeleaveyear = CreateTblMstEmployeeleaveyear()

        Try
            dbAdapter.Fill(tbl_MstEmployeeleaveyear)
            DgvMstEmployeeleaveyear.DataSource = tbl_MstEmployeeleaveyear
        Catch ex As Exception
            Throw New Exception("Master Work Schema: GetleaveNew()" & vbNewLine & ex.Message)
        End Try
    End Function
    Private Function uiMstleave_RowDetilAdd() As Boolean

        Load_employee()

    End Function
    Private Function uiMstleave_RowDetilDelete() As Boolean

        Try
            ' SelectedCells(0) throws when no cell is selected, and the Catch then leaves without
            ' removing anything.
            If DgvMstEmployeeleaveyear.SelectedCells(0) Is Nothing Then Exit Try

        Catch ex As Exception
            Exit Function
        End Try

        If Not DgvMstEmployeeleaveyear.CurrentRow Is Nothing Then
            ' The grid's placeholder row is skipped; removing a real grid row passes the removal
            ' through to the bound detail table, so the next save sends it as a change.
            If DgvMstEmployeeleaveyear.CurrentRow.IsNewRow = False Then
                DgvMstEmployeeleaveyear.Rows.Remove(DgvMstEmployeeleaveyear.CurrentRow)
            End If
        End If
    End Function
    Private Function uiMstleave_First() As Boolean
        Dim tabidx As Integer                   'Stores active tabpage index
        Dim SaveBeforeMove As Boolean           'Temporary confirm before record move variable
        Dim msg As String = "Data has been changed. " & vbNewLine & "Save data changes before move to first record ?"

        ' The first four lines are shared by all four move methods: with no rows they do nothing,
        ' on the detail tab they ask about unsaved edits unless DATA_ISLOCKED is set, and on the
        ' list tab they move at once.
        tabidx = ftabMain.SelectedIndex

        If DgvMstEmployeeleave.Rows.Count <= 0 Then
            Exit Function
        ElseIf tabidx = 1 Then
            If DATA_ISLOCKED Then SaveBeforeMove = True Else SaveBeforeMove = Me.uiMstleave_ConfirmSaveBeforeMove(msg)
        Else
            SaveBeforeMove = True
        End If

        If SaveBeforeMove Then
            ' The current cell is set in column 1 of the target row, and moving the grid's current
            ' cell is what changes the selected record.
            DgvMstEmployeeleave.CurrentCell = DgvMstEmployeeleave(1, 0)
            Me.uiMstleave_RefreshPosition()
        End If

    End Function
    Private Function uiMstleave_Prev() As Boolean
        Dim tabidx As Integer                   'Stores active tabpage index
        Dim SaveBeforeMove As Boolean           'Temporary confirm before record move variable
        Dim msg As String = "Data has been changed. " & vbNewLine & "Save data changes before move to previous record ?"

        tabidx = ftabMain.SelectedIndex

        If DgvMstEmployeeleave.Rows.Count <= 0 Then
            Exit Function
        ElseIf tabidx = 1 Then
            If DATA_ISLOCKED Then SaveBeforeMove = True Else SaveBeforeMove = Me.uiMstleave_ConfirmSaveBeforeMove(msg)
        Else
            SaveBeforeMove = True
        End If

        If SaveBeforeMove Then
            ' Moving back is allowed only from row 1 onward, so the first row stays put.
            If DgvMstEmployeeleave.CurrentCell.RowIndex > 0 Then
                DgvMstEmployeeleave.CurrentCell = DgvMstEmployeeleave(1, DgvMstEmployeeleave.CurrentCell.RowIndex - 1)
                Me.uiMstleave_RefreshPosition()
            End If
        End If

    End Function
    Private Function uiMstleave_Next() As Boolean

        Dim tabidx As Integer
        Dim SaveBeforeMove As Boolean
        Dim msg As String = "Data has been changed. " & vbNewLine & "Save data changes before move to next record ?"

        tabidx = ftabMain.SelectedIndex

        If DgvMstEmployeeleave.Rows.Count <= 0 Then
            Exit Function
        ElseIf tabidx = 1 Then
            If DATA_ISLOCKED Then SaveBeforeMove = True Else SaveBeforeMove = Me.uiMstleave_ConfirmSaveBeforeMove(msg)
        Else
            SaveBeforeMove = True
        End If

        If SaveBeforeMove Then
            ' Moving forward stops at the last row, Rows.Count - 1.
            If DgvMstEmployeeleave.CurrentCell.RowIndex < DgvMstEmployeeleave.Rows.Count - 1 Then
                DgvMstEmployeeleave.CurrentCell = DgvMstEmployeeleave(1, DgvMstEmployeeleave.CurrentCell.RowIndex + 1)
                Me.uiMstleave_RefreshPosition()
            End If
        End If

    End Function
    Private Function uiMstleave_Last() As Boolean
        Dim tabidx As Integer
        Dim SaveBeforeMove As Boolean
        Dim msg As String = "Data has been changed. " & vbNewLine & "Save data changes before move to next record ?"

        tabidx = ftabMain.SelectedIndex

        If DgvMstEmployeeleave.Rows.Count <= 0 Then
            Exit Function
        ElseIf tabidx = 1 Then
            If DATA_ISLOCKED Then SaveBeforeMove = True Else SaveBeforeMove = Me.uiMstleave_ConfirmSaveBeforeMove(msg)
        Else
            SaveBeforeMove = True
        End If

        If SaveBeforeMove Then
            ' Jumps to the last grid row, Rows.Count - 1, after the same save check.
            DgvMstEmployeeleave.CurrentCell = DgvMstEmployeeleave(1, DgvMstEmployeeleave.Rows.Count - 1)
            Me.uiMstleave_RefreshPosition()
        End If

    End Function
    Private Function uiMstleave_RefreshPosition() As Boolean
        Dim tabidx As Integer = ftabMain.SelectedIndex
        ' Reloads only when the detail tab is showing and a list row is current; on the list tab
        ' the row is loaded later, when the tab is selected.
        If tabidx = 1 AndAlso Not DgvMstEmployeeleave.CurrentRow Is Nothing Then uiMstleave_OpenRow(DgvMstEmployeeleave.CurrentRow.Index)

    End Function
    Private Function uiMstleave_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean
        Dim dbConn As New OleDb.OleDbConnection(DSN)
        Dim dbTrans As OleDb.OleDbTransaction
        Dim i As Integer = 0
        Dim leave_id As Object = New Object
        Dim objDataTableState As DataRowState

        Dim ret As Boolean
        Dim confirmMoveRecord = True
        Dim IsPerfomSave As Boolean = False

        ' Pending edits are committed so the size and change checks below see them.
        Me.BindingContext(tbl_MstEmployeeleave_Temp).EndCurrentEdit()
        Me.BindingContext(tbl_MstEmployeeleaveyear).EndCurrentEdit()

        ' Edits are found by comparing GetDataTableSize with the sizes recorded when NewData last
        ' ran. When both sizes match and no row is modified, the move is allowed at once without
        ' asking.
        If GetDataTableSize(tbl_MstEmployeeleave_Temp) = tbl_MstEmployeeleave_Temp_Size And tbl_MstEmployeeleave_Temp.GetChanges(DataRowState.Modified) Is Nothing And GetDataTableSize(tbl_MstEmployeeleaveyear) = tbl_MstEmployeeleaveyear_Size And tbl_MstEmployeeleaveyear.GetChanges(DataRowState.Modified) Is Nothing Then

            IsPerfomSave = False
            ' Returning True lets the caller move at once, with no prompt.
            Return True
        Else
            IsPerfomSave = True
        End If

        ' IsPerfomSave is always True when this point is reached, so this block always runs after
        ' the early return above.
        If Not DgvMstEmployeeleave.CurrentCell Is Nothing Or IsPerfomSave Then

            Dim FormSaveResult As FormSaveResult

            Dim objTblEmployee_Changes As DataTable
            Dim objTblEmployee_Retrieve As DataTable

            Dim dbResult As DialogResult
            Me.BindingContext(tbl_MstEmployeeleave_Temp).EndCurrentEdit()
            objTblEmployee_Changes = tbl_MstEmployeeleave_Temp.GetChanges

            Me.DgvMstEmployeeleaveyear.EndEdit()
            Me.BindingContext(tbl_MstEmployeeleaveyear).EndCurrentEdit()
            ' The change sets are taken again because a size difference alone does not mean there
            ' are pending changes.
            objTblEmployee_Retrieve = tbl_MstEmployeeleaveyear.GetChanges

            If Not objTblEmployee_Changes Is Nothing Or Not objTblEmployee_Retrieve Is Nothing Then
                ' The buttons map directly to the result: Cancel keeps the user on the record, No
                ' moves on without saving, and Yes saves and then moves.
                dbResult = MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

                Select Case dbResult
                    ' The DialogResult is matched against MsgBoxResult cases; both enums use the
                    ' same values for Cancel, No and Yes.
                    Case MsgBoxResult.Cancel
                        confirmMoveRecord = False
                    Case MsgBoxResult.No
                        confirmMoveRecord = True
                    Case MsgBoxResult.Yes
                        ' Yes saves through the screen's own save, as the toolbar's Save does.
                        If Me.uiMstleave_FormError Then Return False
                        ' uiMstleave_Save reports its outcome only through message boxes, so True
                        ' is returned after it whatever the save's result.
                        uiMstleave_Save()
                        Return True
                        RaiseEvent FormBeforeSave(leave_id)
                        '#Region "Save Master"
                        Try

                            objDataTableState = tbl_MstEmployeeleave_Temp.Rows(0).RowState
                            leave_id = tbl_MstEmployeeleave_Temp.Rows(0)("leave_id")

                            If Not objTblEmployee_Changes Is Nothing Then
                                ret = uiMstleave_SaveMaster(dbConn, dbTrans, leave_id, objTblEmployee_Changes, objDataTableState)
                                If Not ret Then Throw New Exception("Cannot Save Master Data")
                                tbl_MstEmployeeleave_Temp.AcceptChanges()
                            End If

                            If Not objTblEmployee_Retrieve Is Nothing Then

                                For i = 0 To tbl_MstEmployeeleaveyear.Rows.Count - 1

                                    If tbl_MstEmployeeleaveyear.Rows(i).RowState = DataRowState.Added Then
                                        tbl_MstEmployeeleaveyear.Rows(i)("leave_id") = leave_id
                                    End If
                                Next


                                If Not ret Then Throw New Exception("Cannot Save Detil Data")
                                tbl_MstEmployeeleaveyear.AcceptChanges()
                            End If




                            If objDataTableState = DataRowState.Added Then
                                tbl_MstEmployeeleave.Merge(tbl_MstEmployeeleave_Temp)
                                Me.BindingContext(tbl_MstEmployeeleave).Position = Me.BindingContext(tbl_MstEmployeeleave).Count
                            ElseIf objDataTableState = DataRowState.Modified Then
                                Dim rowIndex As Integer = Me.BindingContext(tbl_MstEmployeeleave).Position
                                tbl_MstEmployeeleave.Rows.Remove(tbl_MstEmployeeleave.DefaultView(rowIndex).Row)
                                tbl_MstEmployeeleave.Merge(tbl_MstEmployeeleave_Temp)
                                Me.BindingContext(tbl_MstEmployeeleave).Position = Me.BindingContext(tbl_MstEmployeeleave).Count
                            End If

                            FormSaveResult = FormSaveResult.SaveSuccess
                            If True Then MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            confirmMoveRecord = True
                        Catch ex As Exception
                            FormSaveResult = FormSaveResult.SaveError
                            MessageBox.Show("Data Cannot Be Saved" & vbNewLine & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            confirmMoveRecord = False
                        Finally

                        End Try
                        RaiseEvent FormAfterSave(leave_id, FormSaveResult)
                End Select
            Else
                ' The sizes differed but nothing is pending, so the move goes ahead without a
                ' prompt.
                confirmMoveRecord = True
            End If
        End If ' check no changes at all
        Return confirmMoveRecord
    End Function
    ''' <summary>
    ''' Returns True and shows a message when the header is invalid; a valid header falls off the
    ''' end and returns False.
    ''' </summary>
    Private Function uiMstleave_FormError() As Boolean
        Dim msg As String

        Dim DgvMstEmployeeleavedetil_rowsLabel As String = Nothing
        Dim DgvMstEmployeeleave_selectedrows As DataGridViewSelectedRowCollection = Nothing
        Dim _leave_year As String
        Try
            'set default values
            Dim errMsg As String = ""
            Dim isErr As Boolean = False

            DgvMstEmployeeleave_selectedrows = DgvMstEmployeeleave.SelectedRows

            _leave_year = obj_leave_year.Text

            ' OrElse stops at an empty year before the numeric test, and non-numeric text makes
            ' the comparison with 0 throw, which the Catch reports; so "", "0" and "abc" all fail
            ' while "2" passes.
            If _leave_year = "" OrElse _leave_year = 0 Then
                errMsg = "Tahun harus diisi  !!!"
                ' The error icon is attached to the year control, and the exception jumps to the
                ' Catch so a single handler shows the message.
                objFormError.SetError(obj_leave_year, errMsg)
                Throw New Exception(errMsg)
            End If

        Catch ex As Exception

            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return True
        End Try
    End Function
    ' #End Region
    ' #Region "Component Event"
    '================================================
    Private Sub uiMstleave_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The disabled tab page is removed, which leaves only the list tab at index 0 and the
        ' detail tab at index 1, as the rest of the screen expects.
        ftabMain.TabPages.Remove(ftabMain_Disabled)
        ' Each year list gets five items in descending order, so for current year Y index 2 is Y
        ' itself, the middle item between Y + 2 and Y - 2.
        LoadYears(2, cmbYear)
        LoadYears(2, obj_leave_year)
        cmbYear.SelectedIndex = 2
        Dim surveyCollection As New Collection
        If Not Browser Is Nothing Then


            ' The host's parameter string supplies the program and session ids only when a Browser
            ' is present.
            surveyCollection = GetParameterCollection(Parameter)
            _PROGID = GetValueFromParameter(surveyCollection, "PROGID")
            _SESSIONID = GetValueFromParameter(surveyCollection, "SESSIONID")
        End If
        DgvMstEmployeeleave.DataSource = tbl_MstEmployeeleave

        ' Program settings and the division cache are loaded only when the form runs as the
        ' browser's MainControl, or runs standalone and not under the host named in the check.
        If (Not Browser Is Nothing And Me.Name = "MainControl") Or (Browser Is Nothing And Application.ProductName <> "TransBrowser") Then

            Me.MergeProgramSetting(_PROGID)
            Me.DataFillFromCache(Me.tbl_MstEmployee_division, "gc_Mstdivision_SelectComboDefault", "", "")
        End If

        Me.FormatToolbarList()

        If (Not Browser Is Nothing And Me.Name = "MainControl") Or (Browser Is Nothing And Application.ProductName <> "TransBrowser") Then

            ' Page stays at its default 0 when the setting is not read, and uiMstleave_Retrieve
            ' then refuses to load any page.
            Page = Me.GetSetting("page")

        End If
        bnrow.Text = Page

        ' The service address must be set before any service call, and this is the first point
        ' where one can happen.
        wsDataset.Url = ServiceUrl
        ' The order matters: the grids are formatted and the header bindings attached before
        ' uiMstleave_NewData adds the blank row those bindings should show.
        InitLayoutUI()
        BindingStop()
        BindingStart()
        uiMstleave_NewData()
        ' The initial toolbar state matches the list tab's state in ftabMain_SelectedIndexChanged.
        tbtnSave.Enabled = False
        tbtnDel.Enabled = False
        tbtnLoad.Enabled = True
        tbtnRowAdd.Enabled = False
        tbtnRowDel.Enabled = False
        tbtnQuery.Enabled = True
        If (Not Browser Is Nothing And Me.Name = "MainControl") Or (Browser Is Nothing And Application.ProductName <> "TransBrowser") Then
        End If
    End Sub
    ''' <summary>
    ''' Updates the pager's enabled states from the current page number and the total page count.
    ''' </summary>
    Private Function FormatToolbarList() As Boolean
        bnList.Visible = True
        bnpage.Enabled = True
        bntotalPages.Enabled = True
        bnRefresh.Enabled = True
        ' A page of 0 is reset to 1 before the comparisons below.
        If bnList.Items("bnpage").Text = 0 Then
            bnList.Items("bnpage").Text = 1
        End If

        ' totalrecord

        If (CInt(bntotalPages.Text) = CInt(bnpage.Text)) Then
            bnMoveLastItem.Enabled = False
            bnMoveNextItem.Enabled = False
            bnMoveLastItem.Enabled = False
        Else
            bnMoveLastItem.Enabled = True
            bnMoveNextItem.Enabled = True
            bnMoveLastItem.Enabled = True
        End If

        ' Previous and First are enabled only past page 1.
        If CInt(bnpage.Text) > 1 Then
            bnMovePreviousItem.Enabled = True
            bnMoveFirstItem.Enabled = True
        Else
            bnMovePreviousItem.Enabled = False
            bnMoveFirstItem.Enabled = False
        End If
    End Function
    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged
        ' The selected tab decides which toolbar actions are allowed: tab 0 is browse and search,
        ' and tab 1 is edit, save, delete and add detail rows.
        Select Case ftabMain.SelectedIndex
            Case 0
                'Disabled
                tbtnSave.Enabled = False
                tbtnDel.Enabled = False
                tbtnLoad.Enabled = True
                tbtnQuery.Enabled = True
                tbtnRowAdd.Enabled = False
                tbtnRowDel.Enabled = False
                ftabMain.TabPages(0).BackColor = Color.WhiteSmoke
                ftabMain.TabPages(1).BackColor = Color.Gainsboro
            Case 1
                'Enabled this tabpage
                tbtnSave.Enabled = True
                tbtnDel.Enabled = True
                tbtnLoad.Enabled = False
                tbtnQuery.Enabled = False
                tbtnRowAdd.Enabled = True
                ftabMain.TabPages(0).BackColor = Color.Gainsboro
                ftabMain.TabPages(1).BackColor = Color.WhiteSmoke
                ' #Region "Retrieve data"                
                If Not Me.DgvMstEmployeeleave.CurrentRow Is Nothing Then
                    uiMstleave_OpenRow(Me.DgvMstEmployeeleave.CurrentRow.Index)
                    btnGenerate.Enabled = False
                Else
                    uiMstleave_NewData()
                End If



        End Select
    End Sub
    Private Sub ftabMain_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles ftabMain.Selecting
        Select Case ftabMain.SelectedIndex
            Case 0
            Case 1
        End Select
    End Sub
    Private Sub DgvMstWorkschemamonth_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstEmployeeleave.CellDoubleClick
        ' Header cells report negative row or column indexes and are ignored, so only a real data
        ' cell opens the detail tab.
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then Exit Sub
        ' Switching the tab is enough, because ftabMain_SelectedIndexChanged then opens the row.
        If Not Me.DgvMstEmployeeleave.CurrentRow Is Nothing Then ftabMain.SelectedIndex = 1
    End Sub
    Private Sub LoadYears(ByVal years As Integer, ByVal cmb As ComboBox)
        'variable for days also we will find the current year
        Dim d As DateTime = DateTime.Now
        'variable used to generate years
        Dim upperYear As Integer = Year(Date.Now) + years
        Dim lowerYear As Integer = Year(Date.Now) - years
        Dim q As Integer
        For q = upperYear To lowerYear Step -1
            cmb.Items.Add(q)
        Next
    End Sub
    Private Sub btnGenerate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGenerate.Click
        ' The header is saved before generating, so the service works with a stored id;
        ' GenerateDetail still runs when the save stops at validation.
        btnSave_Click()
        GenerateDetail()
    End Sub
    Private Sub obj_leave_year_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_leave_year.SelectedIndexChanged
        ' Any year change shows the Generate button again so rows can be built for the new year.
        btnGenerate.Visible = True
    End Sub
    Public Sub receiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        ' The three values are stored as passed into the form fields, and no control is touched
        ' here.
        mdataset = mds

        finish = mfinish
        worker = mworker

    End Sub

#Region "navigation"
    Private Sub bnMoveNextItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveNextItem.Click

        ' The button is disabled while the page loads so repeated clicks cannot start overlapping
        ' retrieves, and Finally turns it back on.
        bnMoveNextItem.Enabled = False
        Try
            ' Moves forward only while the current page is below the total; conversion errors are
            ' swallowed by the empty Catch.
            If CInt(bnpage.Text) < CInt(bntotalPages.Text) Then
                bnpage.Text = CInt(bnpage.Text) + 1
                uiMstleave_Retrieve()
            End If

        Catch err As Exception

        Finally

            bnMoveNextItem.Enabled = True

        End Try

    End Sub
    Private Sub bnMovePreviousItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMovePreviousItem.Click

        bnMovePreviousItem.Enabled = False
        Try
            ' Moves back only from page 2 onward.
            If CInt(bnpage.Text) > 1 Then
                bnpage.Text = CInt(bnpage.Text) - 1
                uiMstleave_Retrieve()
            End If


        Catch err As Exception

        Finally

            bnMovePreviousItem.Enabled = True

        End Try
    End Sub
    Private Sub bnMoveLastItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveLastItem.Click
        bnMoveLastItem.Enabled = False
        Try
            ' Jumps to the total page count.
            bnpage.Text = CInt(bntotalPages.Text)
            uiMstleave_Retrieve()
        Catch err As Exception

        Finally

            bnMoveLastItem.Enabled = True

        End Try
    End Sub
    Private Sub bnMoveFirstItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveFirstItem.Click
        bnMoveFirstItem.Enabled = False
        Try
            ' Always reloads page 1.
            bnpage.Text = 1
            uiMstleave_Retrieve()
        Catch err As Exception

        Finally

            bnMoveFirstItem.Enabled = True

        End Try
    End Sub
    Private Sub bnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnRefresh.Click
        ' Reloads the current page with the current page size.
        Me.uiMstleave_Retrieve()

    End Sub

    Private Function Getcuti(ByVal tahun As String, ByVal division_id As String) As Boolean
        Dim result As Integer
        ' The service result is converted to Integer and returned as a Boolean, so 0 gives False
        ' and any other number, such as 3, gives True.
        result = CInt(wsDataset.Getcuti(tahun, division_id))
        Return result
    End Function
#End Region

    Private Sub PnlDataMaster_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PnlDataMaster.Paint

    End Sub

    Private Sub cbo_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_search.Click
        Dim dbConn As New OleDb.OleDbConnection(DSN)
        Me.Cursor = Cursors.WaitCursor

        ' Runs the detail search built from the search panel's check boxes and text boxes.
        uiMstleave_Retrievedetail()

        Me.Cursor = Cursors.Arrow
    End Sub

    Private Function uiMstleave_Retrievedetail() As Boolean
        Dim SQL As String = ""
        Dim rows As Integer = 0
        Dim txtbox As New TextBox
        Dim criteria As String = ""
        Dim craccount As String = ""

        ' The list of detail rows is emptied before the page guard, so an invalid page size leaves
        ' the grid empty.
        SQL = craccount
        tbl_MstEmployeeleaveyear.Clear()
            Try
                ' The same page-size guard as uiMstleave_Retrieve applies, although the detail
                ' fill below takes no page size.
                Page = bnrow.Text
                If Page <= 0 Then
                    Exit Try
                Else
                    ' One scratch TextBox is reused for each criterion, so each clsUtil call sees
                    ' only the value set just before it.
                    txtbox.Text = obj_leave_id.Text
                    craccount = clsUtil.RefParser("a.leave_id", txtbox)

                    If chknik.Checked = True Then

                        ' An empty search box is replaced by "0" before parsing, so a checked but
                        ' empty filter still adds a clause.
                        If txt_nik.Text = "" Then
                            txtbox.Text = "0"
                        Else
                            txtbox.Text = txt_nik.Text
                        End If

                        criteria = clsUtil.RefParser("b.employee_personalid", txtbox)

                        If craccount = "" Then
                            ' Each optional clause is wrapped in parentheses and joined with AND;
                            ' for example, id clause X plus a Nik clause N gives X & " AND  (" & N
                            ' & ") ".
                            craccount = " (" & criteria & ") "
                        Else
                            craccount = craccount & " AND  (" & criteria & ") "

                        End If
                    End If

                    If chkname.Checked = True Then
                        If txt_name.Text = "" Then
                            txtbox.Text = "0"
                        Else
                            txtbox.Text = txt_name.Text
                        End If

                        ' The name filter uses RefParserLike, while the id and Nik filters use
                        ' RefParser.
                        criteria = clsUtil.RefParserLike("b.employee_name", txtbox)

                        If craccount = "" Then
                            craccount = " (" & criteria & ") "
                        Else
                            craccount = craccount & " AND  (" & criteria & ") "
                        End If
                    End If
                    SQL = craccount
                    ' The same detail table instance is refilled here rather than replaced, and
                    ' the grid is then bound to it again.
                    DataFillFromCache(tbl_MstEmployeeleaveyear, "adm_mstMstEmployeeleaveyear_Select", SQL, "")


                    DgvMstEmployeeleaveyear.DataSource = tbl_MstEmployeeleaveyear

                    FormatToolbarList()
                End If


            Catch ex As Exception
                MsgBox(ex.Message)

            End Try

    End Function

    Private Sub chknik_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chknik.CheckedChanged
        ' The first line is overridden at once, because chkCheckedCmb sets the box's enabled state
        ' from the check box.
        txt_nik.Enabled = True
        chkCheckedCmb(chknik, txt_nik)
    End Sub
    Private Sub chkCheckedCmb(ByVal chk As CheckBox, ByVal cmb As TextBox)
        ' A checked box enables its text box with a white background; an unchecked one disables it
        ' and greys it out.
        If (chk.Checked = True) Then
            cmb.Enabled = True
            cmb.BackColor = Color.White
        Else
            cmb.Enabled = False
            cmb.BackColor = Color.Gainsboro
        End If
    End Sub

    Private Sub chkname_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkname.CheckedChanged
        txt_name.Enabled = True
        chkCheckedCmb(chkname, txt_name)
    End Sub
    Public Overridable Function Load_employee() As Boolean
        Dim objTblEmployee_Changes As DataTable
        Dim objTblEmployee_Retrieve As DataTable
        Dim param22 As New DataTable
        Dim param As New DataTable
        Dim objTableEmployee As DataTable
        Dim n As Integer

        Dim ds As Object
        Dim test As Collection
        objTableEmployee = CreateTblLeave()
        n = 1

        'Call Function to open dialog list
        ds = Open_employee()

        'If the dialog is cancelled, cancel new row
        If Not ds Is Nothing Then
            'Fill in the row value obtained from the dialog            
            test = CType(ds, Collection)

            If tbl_MstEmployeeleaveyear.Rows.Count = 0 Then
            Else
            End If

            ' The new row is added in the Added state without a leave_id, which uiMstleave_Save
            ' stamps on just before sending it.
            Dim drTemp As DataRow = tbl_MstEmployeeleaveyear.NewRow
            ' A missing key in the returned Collection throws here, and nothing in this method
            ' catches it.
            drTemp("employee_id") = CType(test("employee_id"), String)

            drTemp("employee_personalid") = CType(test("employee_personalid"), String)
            drTemp("employee_name") = CType(test("employee_name"), String)
            tbl_MstEmployeeleaveyear.Rows.Add(drTemp)
            tbtnSave.Enabled = True
            tbtnDel.Enabled = False
        Else
            bolcancelnewdialog = True
        End If

        ' These three toolbar states are set whether or not a row was added, which leaves Save on
        ' and Delete off after the dialog.
        tbtnRowAdd.Enabled = True
        tbtnSave.Enabled = True
        tbtnDel.Enabled = False
    End Function

    Friend Function Open_employee() As Object
        ' Shows the employee picker as a modal dialog centred on this form, passing it the
        ' header's year text before it opens.
        Dim frmDialog As New dlgSelect_Employee
        With frmDialog
            .StartPosition = FormStartPosition.CenterParent
            .ShowInTaskbar = False
            .dlgSetDataEmployeeSelected(obj_leave_year.Text)
            ' The dialog's return value goes straight back to Load_employee, which treats Nothing
            ' as a cancel.
            Return .OpenDialog(Me, Me, "")
        End With

    End Function
    ' #End Region
End Class
