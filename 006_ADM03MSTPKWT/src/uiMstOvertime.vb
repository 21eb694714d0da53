Imports System.Data.OleDb
Imports FlatTabControl

''' <summary>
''' Maintains overtime master records and their detail rows in a two-tab form. Tab 0 lists one page
''' of headers in DgvMstOvertime, and tab 1 edits a single header bound to tbl_MstOvertime_Temp
''' together with its detail rows in DgvMstOvertimedetail. The toolbar overrides from uiBase hand
''' off to the uiMstOvertime_* routines, which fetch pages and details through the wsDataset web
''' service; the header is read on a worker thread that reports back through receiveThread. Changes
''' are saved through the web service by the Save button, or through a local OleDb transaction when
''' the user accepts the prompt before moving to another record. Size snapshots taken after each
''' load or blank record decide whether that prompt appears.
''' </summary>
Public Class uiMstOvertime
    Inherits uiBase

    ''' <summary>
    ''' Used as the caption of every message box this form shows, so all dialogs carry the same
    ''' title.
    ''' </summary>
    Private Const mUiName As String = "Master Overtime"
    Private Const SHOW_SAVE_CONFIRMATION As Boolean = True


    ' Event raise when displaying data is starting.
    ' Param ID: can be changed to open other row.
    Private Event FormBeforeOpenRow(ByRef id As Object)
    '
    ' Event raise when displaying data is completed.
    ' Param ID  : primary key
    Private Event FormAfterOpenRow(ByRef id As Object)
    '
    ' Event raise when data is starting to be saved.
    Private Event FormBeforeSave(ByRef id As Object)
    '
    ' Event raise when data has been saved
    ' Param ID   : primary key of data that has been saved
    ' Param status: Save result
    Private Event FormAfterSave(ByRef id As Object, ByVal result As FormSaveResult)
    '
    ' Event raise when data is clearing to create new instance of data
    Private Event FormBeforeNew()
    '
    ' Event raise when data is starting to be deleted
    ' Param ID   : primary key of data that will be deleted
    Private Event FormBeforeDelete(ByRef id As Object)
    '
    ' Event raise when data has been deleted
    ' Param ID   : primary key of data that has been deleted
    Private Event FormAfterDelete(ByRef id As Object)

    ''' <summary>
    ''' Follows the visibility of the search panel; btnQuery_Click sets it together with the checked
    ''' state of the Query toolbar button.
    ''' </summary>
    Private FILTER_QUERY_MODE As Boolean
    ''' <summary>
    ''' When True, First/Prev/Next/Last move straight to the target record on the edit tab without
    ''' calling uiMstOvertime_ConfirmSaveBeforeMove.
    ''' </summary>
    Private DATA_ISLOCKED As Boolean

    ''' <summary>
    ''' Loading window that uiMstOvertime_OpenRow shows around the header and detail loads;
    ''' uiMstOvertime_OpenRowDetil updates its message, and OpenRow hides it in a Finally block so
    ''' it also closes when a load fails.
    ''' </summary>
    Public WithEvents fLoadingIndicator As New frmLoading

    ''' <summary>
    ''' Toggles the search panel. Because the button's check state is set from the panel's new
    ''' visibility, the Query button stays pressed for as long as the panel is open.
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
    ''' On the list tab, switching to tab 1 fires ftabMain_SelectedIndexChanged, which opens the
    ''' current list row or a blank one; uiMstOvertime_NewData then blanks the form anyway. On the
    ''' edit tab, the unsaved-changes prompt runs first. A False result (Cancel, or a failed save)
    ''' exits before NewData, so the open record and its edits stay in place.
    ''' </summary>
    Public Overrides Function btnNew_Click() As Boolean
        ' Menampilkan Cursor
        Me.Cursor = Cursors.WaitCursor

        ' Menampilkan Tabs List
        If ftabMain.SelectedIndex = 0 Then
            ftabMain.SelectedIndex = 1
        Else
            Dim Message As String = "Data has been changed. " & vbNewLine & "Save data changes ?"
            ' True means continue: either nothing changed, the user answered No, or the save
            ' succeeded.
            Dim result As Boolean = uiMstOvertime_ConfirmSaveBeforeMove(Message)
            If result = False Then
                ' Save changes first or cancel movement
                Me.Cursor = Cursors.Arrow
                Exit Function
            End If
        End If

        ' Menampilkan Layout Data untuk data kosong
        uiMstOvertime_NewData()

        ' Menampilkan Cursor
        Me.Cursor = Cursors.Arrow


        ' The base implementation runs only when a new blank record was actually prepared.
        Return MyBase.btnNew_Click()
    End Function

    ''' <summary>
    ''' Re-runs the page query using the current search panel settings, the page number in bnpage
    ''' and the page size in bnrow.
    ''' </summary>
    Public Overrides Function btnLoad_Click() As Boolean
        ' Menampilkan Cursor
        Me.Cursor = Cursors.WaitCursor

        ' Query Retrieve
        uiMstOvertime_Retrieve()

        ' Menampilkan Cursor
        Me.Cursor = Cursors.Arrow

        Return MyBase.btnLoad_Click()
    End Function

    Public Overrides Function btnSave_Click() As Boolean
        ' Both row buttons are re-enabled before validation, because uiMstOvertime_NewData and
        ' btnRowAdd_Click leave them disabled.
        tbtnRowAdd.Enabled = True
        tbtnRowDel.Enabled = True
        ' uiMstOvertime_FormError returns True when a field is invalid. Returning here skips both
        ' the save and the base handler, and the error icon stays on the offending control.
        If uiMstOvertime_FormError() = True Then
            Return True
        End If
        ' Menampilkan Cursor
        Me.Cursor = Cursors.WaitCursor

        ' Validasi Data Valid
        ' Proses Save To Temporary
        ' Proses Save to Database
        uiMstOvertime_Save()

        ' Menampilkan Cursor
        Me.Cursor = Cursors.Arrow

        Return MyBase.btnSave_Click()
    End Function

    Public Overrides Function btnPrint_Click() As Boolean
        ' Menampilkan Cursor
        Me.Cursor = Cursors.WaitCursor

        uiMstOvertime_Print()

        ' Menampilkan Cursor
        Me.Cursor = Cursors.Arrow

        Return MyBase.btnPrint_Click()
    End Function

    Public Overrides Function btnDel_Click() As Boolean
        ' Menampilkan Cursor
        Me.Cursor = Cursors.WaitCursor

        uiMstOvertime_Delete()

        ' Menampilkan Cursor
        Me.Cursor = Cursors.Arrow

        Return MyBase.btnDel_Click()
    End Function


    Public Overrides Function btnRowAdd_Click() As Boolean
        ' Add Row is disabled after each use, so one blank detail row is added per click.
        ' btnSave_Click or a switch to the edit tab enables it again.
        tbtnRowAdd.Enabled = False
        ' Menampilkan Cursor
        Me.Cursor = Cursors.WaitCursor

        uiMstOvertime_RowDetilAdd()

        ' Menampilkan Cursor
        Me.Cursor = Cursors.Arrow

        Return MyBase.btnRowAdd_Click()
    End Function

    Public Overrides Function btnRowDel_Click() As Boolean
        ' Menampilkan Cursor
        Me.Cursor = Cursors.WaitCursor

        ' Removes the selected detail grid row, which marks the bound DataRow for deletion on the
        ' next save.
        uiMstOvertime_RowDetilDelete()

        ' Menampilkan Cursor
        Me.Cursor = Cursors.Arrow

        Return MyBase.btnRowDel_Click()
    End Function


    Public Overrides Function btnFirst_Click() As Boolean
        ' Menampilkan Cursor
        Me.Cursor = Cursors.WaitCursor

        ' Each navigation button goes through the matching uiMstOvertime_First/Prev/Next/Last
        ' routine, which may prompt to save before moving.
        uiMstOvertime_First()

        ' Menampilkan Cursor
        Me.Cursor = Cursors.Arrow

        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnPrev_Click() As Boolean
        ' Menampilkan Cursor
        Me.Cursor = Cursors.WaitCursor

        uiMstOvertime_Prev()

        ' Menampilkan Cursor
        Me.Cursor = Cursors.Arrow

        Return MyBase.btnPrev_Click()
    End Function

    Public Overrides Function btnNext_Click() As Boolean
        ' Menampilkan Cursor
        Me.Cursor = Cursors.WaitCursor

        uiMstOvertime_Next()

        ' Menampilkan Cursor
        Me.Cursor = Cursors.Arrow

        Return MyBase.btnNext_Click()
    End Function

    Public Overrides Function btnLast_Click() As Boolean
        ' Menampilkan Cursor
        Me.Cursor = Cursors.WaitCursor

        uiMstOvertime_Last()

        ' Menampilkan Cursor
        Me.Cursor = Cursors.Arrow

        Return MyBase.btnLast_Click()
    End Function

    ''' <summary>
    ''' Rebuilds the list grid's columns. Each CreateDataGridViewColumn call passes the table column
    ''' name, a visible caption such as "Overtime Hour 1", the column name again and a width of 100.
    ''' The grid is made read-only with full-row selection, so rows are picked here and edited on
    ''' the second tab. The Refresh, Print Preview and Print toolbar buttons are also disabled here.
    ''' </summary>
    Private Function FormatDgvMstOvertime(ByRef objDgv As DataGridView) As Boolean
        ' Create Extra Column First
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "Overtime_createby", "Overtime_createby", "Overtime_createby", 100)

        ' Clearing first means a repeat call replaces the columns instead of appending a second
        ' set.
        objDgv.Columns.Clear()
        objDgv.Columns.AddRange( _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "overtime_id", "ID", "overtime_id", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "overtime_name", "Name", "overtime_name", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "overtime_description", "Description", "overtime_description", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "overtime_hour1", "Overtime Hour 1", "overtime_hour1", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "overtime_hour2", "Overtime Hour 2", "overtime_hour2", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "overtime_hour3", "Overtime Hour 3", "overtime_hour3", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "overtime_hour4", "Overtime Hour 4", "overtime_hour4", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "overtime_hour5", "Overtime Hour 5", "overtime_hour5", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "overtime_hour6", "Overtime Hour 6", "overtime_hour6", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "overtime_hour7", "Overtime Hour 7", "overtime_hour7", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "overtime_hour8", "Overtime Hour 8", "overtime_hour8", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "overtime_hour9", "Overtime Hour 9", "overtime_hour9", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "overtime_hour10", "Overtime Hour 10", "overtime_hour10", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "Overtime_createby", "Create By", "Overtime_createby", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "Overtime_createdate", "Create Date", "Overtime_createdate", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "Overtime_modifyby", "Modify By", "Overtime_modifyby", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "Overtime_modifydate", "Modify Date", "Overtime_modifydate", 100) _
        )

        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False
        ' With automatic generation off, only the columns listed above appear, even though
        ' tbl_MstOvertime also carries extra columns such as the "rows" total read in
        ' uiMstOvertime_Retrieve.
        objDgv.AutoGenerateColumns = False
        objDgv.ReadOnly = True
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        tbtnRefresh.Enabled = False
        tbtnPrintPreview.Enabled = False
        tbtnPrint.Enabled = False
    End Function

    ''' <summary>
    ''' Rebuilds the detail grid's columns. Unlike the list grid, this grid is left editable so
    ''' amounts, constants and maximums can be typed in. Rows can be added or removed only through
    ''' the Add Row and Del Row toolbar buttons.
    ''' </summary>
    Private Function FormatDgvMstOvertimedetail(ByRef objDgv As DataGridView) As Boolean
        ' Create Extra Column First
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "overtimedetail_maximum", "overtimedetail_maximum", "overtimedetail_maximum", 100)

        objDgv.Columns.Clear()
        objDgv.Columns.AddRange( _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "overtimedetail_id", "overtimedetail_id", "overtimedetail_id", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "overtime_id", "overtime_id", "overtime_id", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "overtimedetail_amount", "Amount", "overtimedetail_amount", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "overtimedetail_constanta", "Constanta", "overtimedetail_constanta", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "overtimedetail_maximum", "Maximum", "overtimedetail_maximum", 100) _
        )

        ' New grid-level rows are blocked so that every detail row enters tbl_MstOvertimedetail
        ' through the binding context in uiMstOvertime_RowDetilAdd.
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False

        ' Both key columns stay in the grid but are hidden. overtimedetail_id is generated locally
        ' in uiMstOvertime_NewData, and overtime_id is stamped from the header when saving.
        objDgv.Columns("overtimedetail_id").Visible = False
        objDgv.Columns("overtime_id").Visible = False
    End Function

    ''' <summary>
    ''' Runs once from the Load handler before the bindings are made. It shortens toolbar captions,
    ''' anchors both tab controls to all four edges so they resize with the form, docks the search
    ''' panel and the list grid, and formats both grids.
    ''' </summary>
    Private Function InitLayoutUI() As Boolean
        '
        '   TOOLBARSETTING FOR SMALLER SPACES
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

        '   LAYOUTTING FORM 
        ftabMain.Anchor = AnchorStyles.Bottom
        ' AnchorStyles is a flag set, so adding each edge once combines them into
        ' Top|Bottom|Left|Right. Adding an edge that is already present would carry into another
        ' bit, so each edge appears exactly once.
        ftabMain.Anchor += AnchorStyles.Top
        ftabMain.Anchor += AnchorStyles.Right
        ftabMain.Anchor += AnchorStyles.Left


        ftabDataDetil.Anchor = AnchorStyles.Bottom
        ftabDataDetil.Anchor += AnchorStyles.Top
        ftabDataDetil.Anchor += AnchorStyles.Right
        ftabDataDetil.Anchor += AnchorStyles.Left

        ' The edit tab starts grey; ftabMain_SelectedIndexChanged later swaps the colours so the
        ' active tab is always WhiteSmoke.
        ftabMain.TabPages(1).BackColor = Color.Gainsboro

        PnlDfSearch.Dock = DockStyle.Top
        ' The search panel stays hidden until the Query button toggles it.
        PnlDfSearch.Visible = False


        PnlDfMain.Dock = DockStyle.Fill
        DgvMstOvertime.Dock = DockStyle.Fill
        ' The grids must be formatted before they are bound to data, because both methods clear
        ' and recreate all columns.
        Call FormatDgvMstOvertime(DgvMstOvertime)
        Call FormatDgvMstOvertimedetail(DgvMstOvertimedetail)

        ' Only visibility is set here; the enabled state of the row buttons is managed by tab
        ' changes, NewData and the save and row-add handlers.
        tbtnRowAdd.Visible = True
        tbtnRowDel.Visible = True
        ToolStripSeparator4.Visible = True

    End Function

    ''' <summary>
    ''' Shows the error icons set by uiMstOvertime_FormError next to invalid fields.
    ''' uiMstOvertime_NewData clears all of them.
    ''' </summary>
    Private objFormError As New System.Windows.Forms.ErrorProvider
    ''' <summary>
    ''' Snapshot of GetDataTableSize for the header table, taken after a blank record is created or
    ''' a header is loaded. uiMstOvertime_ConfirmSaveBeforeMove compares the current size with it to
    ''' detect edits.
    ''' </summary>
    Private tbl_MstOvertime_Temp_Size As Long
    ''' <summary>
    ''' Matching snapshot for the detail table. It is set in uiMstOvertime_NewData only.
    ''' </summary>
    Private tbl_MstOvertimedetail_Size As Long

    ''' <summary>
    ''' Removes every field binding so that BindingStart can add them again. WinForms raises an
    ''' error when a second binding targets the same property of the same control.
    ''' </summary>
    Private Function BindingStop() As Boolean
        obj_Overtime_id.DataBindings.Clear()
        obj_Overtime_name.DataBindings.Clear()
        obj_Overtime_description.DataBindings.Clear()
        obj_Overtime_hour1.DataBindings.Clear()
        obj_Overtime_hour2.DataBindings.Clear()
        obj_Overtime_hour3.DataBindings.Clear()
        obj_Overtime_hour4.DataBindings.Clear()
        obj_Overtime_hour5.DataBindings.Clear()
        obj_Overtime_hour6.DataBindings.Clear()
        obj_Overtime_hour7.DataBindings.Clear()
        obj_Overtime_hour8.DataBindings.Clear()
        obj_Overtime_hour9.DataBindings.Clear()
        obj_Overtime_hour10.DataBindings.Clear()

        obj_Overtime_createdate.DataBindings.Clear()
        obj_Overtime_modifyby.DataBindings.Clear()
        obj_Overtime_modifydate.DataBindings.Clear()
        obj_Overtime_createby.DataBindings.Clear()
        Return True
    End Function
    'BindingStart

    Private Function BindingStart() As Boolean
        ' Write manual here to change property of main binding
        obj_Overtime_id.DataBindings.Add(New Binding("Text", tbl_MstOvertime_Temp, "overtime_id"))
        ' Each field binds to the current row of tbl_MstOvertime_Temp. That table holds exactly
        ' one row after NewData or OpenRowMaster, so the controls always show the open record.
        obj_Overtime_name.DataBindings.Add(New Binding("Text", tbl_MstOvertime_Temp, "overtime_name"))
        obj_Overtime_description.DataBindings.Add(New Binding("Text", tbl_MstOvertime_Temp, "overtime_description"))
        ' The hour fields bind with formatting enabled and with OnPropertyChanged, so every text
        ' change is written back to the row at once. 0 is supplied as the value to show for a
        ' DBNull column. The "#,##0.00" format displays 1234.5 as "1,234.50".
        obj_Overtime_hour1.DataBindings.Add(New Binding("Text", tbl_MstOvertime_Temp, "overtime_hour1", True, DataSourceUpdateMode.OnPropertyChanged, 0, "#,##0.00"))
        obj_Overtime_hour2.DataBindings.Add(New Binding("Text", tbl_MstOvertime_Temp, "overtime_hour2", True, DataSourceUpdateMode.OnPropertyChanged, 0, "#,##0.00"))
        obj_Overtime_hour3.DataBindings.Add(New Binding("Text", tbl_MstOvertime_Temp, "overtime_hour3", True, DataSourceUpdateMode.OnPropertyChanged, 0, "#,##0.00"))
        obj_Overtime_hour4.DataBindings.Add(New Binding("Text", tbl_MstOvertime_Temp, "overtime_hour4", True, DataSourceUpdateMode.OnPropertyChanged, 0, "#,##0.00"))
        obj_Overtime_hour5.DataBindings.Add(New Binding("Text", tbl_MstOvertime_Temp, "overtime_hour5", True, DataSourceUpdateMode.OnPropertyChanged, 0, "#,##0.00"))
        obj_Overtime_hour6.DataBindings.Add(New Binding("Text", tbl_MstOvertime_Temp, "overtime_hour6", True, DataSourceUpdateMode.OnPropertyChanged, 0, "#,##0.00"))
        obj_Overtime_hour7.DataBindings.Add(New Binding("Text", tbl_MstOvertime_Temp, "overtime_hour7", True, DataSourceUpdateMode.OnPropertyChanged, 0, "#,##0.00"))
        obj_Overtime_hour8.DataBindings.Add(New Binding("Text", tbl_MstOvertime_Temp, "overtime_hour8", True, DataSourceUpdateMode.OnPropertyChanged, 0, "#,##0.00"))
        obj_Overtime_hour9.DataBindings.Add(New Binding("Text", tbl_MstOvertime_Temp, "overtime_hour9", True, DataSourceUpdateMode.OnPropertyChanged, 0, "#,##0.00"))
        obj_Overtime_hour10.DataBindings.Add(New Binding("Text", tbl_MstOvertime_Temp, "overtime_hour10", True, DataSourceUpdateMode.OnPropertyChanged, 0, "#,##0.00"))
        ' The audit columns bind as plain text without a format string.
        obj_Overtime_createdate.DataBindings.Add(New Binding("Text", tbl_MstOvertime_Temp, "Overtime_createdate"))
        obj_Overtime_modifyby.DataBindings.Add(New Binding("Text", tbl_MstOvertime_Temp, "Overtime_modifyby"))
        obj_Overtime_modifydate.DataBindings.Add(New Binding("Text", tbl_MstOvertime_Temp, "Overtime_modifydate"))
        obj_Overtime_createby.DataBindings.Add(New Binding("Text", tbl_MstOvertime_Temp, "Overtime_createby"))
        Return True
    End Function

    ''' <summary>
    ''' Prepares a blank record. It empties the header table, adds one committed blank row, and
    ''' swaps in a fresh detail table whose local ids count 10, 20, 30. It then records the size
    ''' snapshots, so an untouched blank record later compares as unchanged. Errors are reported by
    ''' showing only the exception's Source.
    ''' </summary>
    Private Function uiMstOvertime_NewData() As Boolean
        '
        ' Raise Event before control new
        RaiseEvent FormBeforeNew()

        '
        ' Clear Current Data
        tbl_MstOvertime_Temp.Clear()
        ' Removes any error icons left from an earlier validation.
        objFormError.Clear()
        ' Row editing stays off for a blank header; btnSave_Click and the switch to the edit tab
        ' enable it again.
        tbtnRowAdd.Enabled = False
        tbtnRowDel.Enabled = False

        tbl_MstOvertimedetail.Clear()
        ' A new table object replaces the old one. The detail grid is therefore rebound below, and
        ' any binding context for the old table no longer applies.
        tbl_MstOvertimedetail = clsDataset.CreateTblMstOvertimedetail()
        ' New detail rows get overtime_id 0 until the save routines stamp them with the real
        ' header id.
        tbl_MstOvertimedetail.Columns("overtime_id").DefaultValue = 0
        tbl_MstOvertimedetail.Columns("overtimedetail_id").DefaultValue = DBNull.Value
        ' With seed 10 and step 10, the first three added detail rows receive ids 10, 20 and 30.
        ' These are local values only, and the column stays hidden in the grid.
        tbl_MstOvertimedetail.Columns("overtimedetail_id").AutoIncrement = True
        tbl_MstOvertimedetail.Columns("overtimedetail_id").AutoIncrementSeed = 10
        tbl_MstOvertimedetail.Columns("overtimedetail_id").AutoIncrementStep = 10
        DgvMstOvertimedetail.DataSource = tbl_MstOvertimedetail

        ' Commits any pending edit on the now-empty header table so it cannot carry over into the
        ' new row.
        Me.BindingContext(tbl_MstOvertime_Temp).EndCurrentEdit()

        '
        ' Buat baris Data Baru
        Try
            ' AddNew puts one blank row into the empty header table, which the bound controls then
            ' display. EndCurrentEdit commits it with state Added, which the save routines later
            ' use to append the record to the list grid.
            Me.BindingContext(tbl_MstOvertime_Temp).AddNew()
            Me.BindingContext(tbl_MstOvertime_Temp).EndCurrentEdit()
            Me.BindingContext(tbl_MstOvertimedetail).EndCurrentEdit()

            ' The snapshot is taken after the blank row exists. An Added row is not matched by
            ' GetChanges(Modified), so ConfirmSaveBeforeMove sees an untouched new record as
            ' unchanged and shows no prompt.
            tbl_MstOvertime_Temp_Size = GetDataTableSize(tbl_MstOvertime_Temp)
            tbl_MstOvertimedetail_Size = GetDataTableSize(tbl_MstOvertimedetail)

        Catch ex As Exception
            MessageBox.Show(ex.Source)
        End Try

    End Function

    ''' <summary>
    ''' Rows per page. It is read from bnrow on each retrieve, or from the "page" setting at load,
    ''' and it is the divisor for the total page count.
    ''' </summary>
    Friend Page As Integer
    Private bolcancelnewdialog As Boolean = True
    Private bolconfirmsavebeforemove As Boolean = True
    ''' <summary>
    ''' Worker objects for loading a header. uiMstOvertime_OpenRowMaster replaces both fields on
    ''' every open.
    ''' </summary>
    Private objThreadClass As clsThread_OpenRowOvertime
    Private objNewThread As System.Threading.Thread

    ''' <summary>
    ''' Fills tbl_MstOvertime with one page of headers. It builds an optional filter from the search
    ''' panel, then calls DataFillPage with the stored procedure name, the filter, the page number
    ''' from bnpage, the page size and _CHANNEL. The total record count comes from the "rows" column
    ''' of the first returned row and sets the page total shown in bntotalPages. Any error ends in a
    ''' message box and leaves the list empty or partly refreshed.
    ''' </summary>
    Private Function uiMstOvertime_Retrieve() As Boolean
        Dim rows As Integer
        Dim Filter As String = ""
        Dim page_no As Integer = 0
        Dim SearchValue As String = ""
        Dim FilterEx As String = ""

        Dim SearchBy As String

        SearchBy = cboCategories.SelectedItem
        ' Starts from an empty filter, so the query is unfiltered when the category box is
        ' unchecked.
        Filter = FilterEx  ' Reset

        'Fill The DataSet
        tbl_MstOvertime.Clear()

        Try
            ' A page size of zero or less exits right after the list was cleared, so the grid
            ' shows nothing. This is the case after load when no "page" setting was read.
            ' Non-numeric text in bnrow makes CInt throw into the catch below.
            Page = CInt(bnrow.Text)
            If Page <= 0 Then Exit Function

            'Search Mode Simple
            If chkCategories.Checked = True Then
                ' Only one of the three branches can match, because SearchBy is the single
                ' selected category. Every branch reads its search text from txtSearchID: the ID
                ' search goes through RefParser and the name and description searches through
                ' RefParserLike. Each clause is wrapped in parentheses and joined with AND when a
                ' filter already exists.
                If SearchBy = "ID" Then
                    SearchValue = RefParser("overtime_id", txtSearchID)

                    If FilterEx = "" Then
                        FilterEx = " (" & SearchValue & ") "
                    Else
                        FilterEx &= " AND  (" & SearchValue & ") "
                    End If
                End If

                If SearchBy = "DESCRIPTION" Then
                    SearchValue = RefParserLike("overtime_description", txtSearchID)

                    If FilterEx = "" Then
                        FilterEx = " (" & SearchValue & ") "
                    Else
                        FilterEx &= " AND  (" & SearchValue & ") "
                    End If
                End If

                If SearchBy = "NAME" Then
                    SearchValue = RefParserLike("overtime_name", txtSearchID)

                    If FilterEx = "" Then
                        FilterEx = " (" & SearchValue & ") "
                    Else
                        FilterEx &= " AND  (" & SearchValue & ") "
                    End If
                End If


            End If
            Filter = FilterEx

            ' Passes the page number from bnpage together with the page size Page, so the service
            ' returns only that slice of records.
            DataFillPage(tbl_MstOvertime, "gcMstOvertime_SelectWS", Filter, CInt(bnpage.Text), Page, _CHANNEL)

            ' When the page comes back empty, rows stays 0 and the page total below becomes 0.
            If tbl_MstOvertime.Rows.Count > 0 Then
                rows = tbl_MstOvertime.Rows(0).Item("rows")
            End If
            ' Rebinding after the fill makes the grid reflect the new page contents.
            DgvMstOvertime.DataSource = tbl_MstOvertime

            ' Rounds rows divided by page size up to a whole page count. For example, 45 rows at
            ' 20 per page gives 45 Mod 20 = 5, so Floor(2.25) + 1 = 3 pages. 40 rows gives 40 / 20
            ' = 2 pages.
            bntotalPages.Text = IIf(rows Mod Page > 0, Math.Floor(rows / Page) + 1, rows / Page)
            'Data Already Populated
            FormatToolbarList()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Saves the open record through the web service. The header and detail changes go in one
    ''' DataSet as tables named tbl_overtime_Temp and tbl_overtimedetil_Temp. On success the header
    ''' is reloaded from that DataSet and the list grid is updated, and the details are reopened
    ''' from the server. When nothing changed, no call is made and a notice is shown instead.
    ''' FormAfterSave is raised on every path with the result.
    ''' </summary>
    Private Function uiMstOvertime_Save() As Boolean
        '
        'Open the connection
        Dim MydbConn As New OleDbConnection(DSN)
        Dim i As Integer = 0

        '-----------------------------------
        'Save Macro Variable
        Dim overtime_id As New Object()
        Dim MasterDataState As DataRowState
        Dim ds As New DataSet
        Dim result As FormSaveResult
        Dim ret As Boolean

        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeSave(overtime_id)

        'Save Master
        Me.BindingContext(tbl_MstOvertime_Temp).EndCurrentEdit()
        ' Pending edits are committed first so GetChanges sees them; GetChanges returns Nothing
        ' when the table has no changed rows.
        Dim tbl_MstOvertime_Temp_Changes As DataTable = tbl_MstOvertime_Temp.GetChanges()
        ' Ends any cell edit in the detail grid before the binding edit is committed, so a value
        ' still being typed is included.
        DgvMstOvertimedetail.EndEdit()
        Me.BindingContext(tbl_MstOvertimedetail).EndCurrentEdit()
        Dim tbl_MstOvertimedetail_Changes As DataTable = tbl_MstOvertimedetail.GetChanges()

        ' The service is called only if the header or the details hold changes.
        If Not tbl_MstOvertime_Temp_Changes Is Nothing Or Not tbl_MstOvertimedetail_Changes Is Nothing Then

            Try
                ' The row state and id are captured before saving, because Clear, Merge and
                ' AcceptChanges below reset the state. The state then decides how the list grid is
                ' updated.
                MasterDataState = tbl_MstOvertime_Temp.Rows(0).RowState
                overtime_id = tbl_MstOvertime_Temp.Rows(0)("overtime_id")

                ' Kalo ada perubahan, ditaruh ke tbl_mstOvertime_Temp
                If Not tbl_MstOvertime_Temp_Changes Is Nothing Then
                    ds.Tables.Add(tbl_MstOvertime_Temp_Changes)
                    ds.Tables(ds.Tables.Count - 1).TableName = "tbl_overtime_Temp"
                End If


                If Not tbl_MstOvertimedetail_Changes Is Nothing Then
                    ' Detail rows still in Added state in the live detail table receive the
                    ' header's id in place of the default 0.
                    For i = 0 To tbl_MstOvertimedetail.Rows.Count - 1
                        If tbl_MstOvertimedetail.Rows(i).RowState = DataRowState.Added Then
                            tbl_MstOvertimedetail.Rows(i)("overtime_id") = overtime_id
                        End If
                    Next
                    ds.Tables.Add(tbl_MstOvertimedetail_Changes)
                    ' The table names are fixed because the service side and the merge below look
                    ' the tables up by name.
                    ds.Tables(ds.Tables.Count - 1).TableName = "tbl_overtimedetil_Temp"
                End If

                ret = wsDataset.uiMstOvertime_Save(ds, overtime_id, UserName)
                ' A False reply is turned into an exception so it reaches the same error message
                ' as any other failure.
                If Not ret Then Throw New Exception("Cannot Save Data")

                '
                ' for Master
                If Not tbl_MstOvertime_Temp_Changes Is Nothing Then
                    ' The open header is replaced by the table under tbl_overtime_Temp in the
                    ' DataSet and marked unchanged.
                    tbl_MstOvertime_Temp.Clear()
                    tbl_MstOvertime_Temp.Merge(ds.Tables("tbl_overtime_Temp"))
                    tbl_MstOvertime_Temp.AcceptChanges()
                End If

                ' A new header is appended to the list page. Setting Position to Count, one past
                ' the last index, makes the currency manager select the last row.
                If MasterDataState = DataRowState.Added Then
                    '
                    ' Row Barudi bawa ke GRID
                    tbl_MstOvertime.Merge(tbl_MstOvertime_Temp)
                    Me.BindingContext(tbl_MstOvertime).Position = Me.BindingContext(tbl_MstOvertime).Count
                ElseIf MasterDataState = DataRowState.Modified Then
                    '
                    ' Row Barudi selonjorin ke GRID
                    Dim index As New Integer
                    ' An edited header is removed from the list at the current position, read
                    ' through DefaultView so the sorted index matches, and the saved copy is
                    ' merged back. Merge appends it, so the record moves to the end. With 5 rows
                    ' and position 2, the edited record ends up at index 4.
                    index = Me.BindingContext(tbl_MstOvertime).Position
                    tbl_MstOvertime.Rows.Remove(tbl_MstOvertime.DefaultView(index).Row)
                    tbl_MstOvertime.Merge(tbl_MstOvertime_Temp)
                    Me.BindingContext(tbl_MstOvertime).Position = Me.BindingContext(tbl_MstOvertime).Count
                End If


                result = FormSaveResult.SaveSuccess
                MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)

                ' Details are reloaded from the server whenever the grid had rows or details were
                ' saved, so the grid shows what the server now holds.
                If DgvMstOvertimedetail.Rows.Count > 0 Or Not tbl_MstOvertimedetail_Changes Is Nothing Then
                    uiMstOvertime_OpenRowDetil(overtime_id, MydbConn)
                End If

            Catch ex As Exception
                ' Any failure is reported with its message; the local tables keep whatever state
                ' they reached.
                result = FormSaveResult.SaveError
                MessageBox.Show("Data Cannot Be Saved" & vbNewLine & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally

            End Try

        Else

            ' Nochanges is reported when neither table had pending changes.
            result = FormSaveResult.Nochanges
            MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)


        End If

        RaiseEvent FormAfterSave(overtime_id, result)

        Me.Cursor = Cursors.Arrow

    End Function
    ''' <summary>
    ''' Writes header changes inside the caller's OleDb transaction. The adapter uses InsertCmd for
    ''' Added rows and UpdateCmd for Modified rows. It has no DeleteCommand, so a Deleted header row
    ''' would make Update raise an error. On success overtime_id is set from the first row, and
    ''' tbl_MstOvertime_Temp is refilled from the written rows. Errors are rethrown with the method
    ''' name so the caller can roll back.
    ''' </summary>
    Private Function uiMstOvertime_SaveMaster(ByRef dbConn As OleDbConnection, ByRef dbTrans As OleDbTransaction, ByRef overtime_id As Object, ByVal objTbl As DataTable, ByVal MasterDataState As DataRowState) As Boolean
        Dim InsertCmd As OleDbCommand = New OleDbCommand("gcMstOvertime_Insert", dbConn)
        InsertCmd.CommandType = CommandType.StoredProcedure
        ' OleDb binds stored procedure parameters by position, not by name, so the order of these
        ' Add calls must match the procedure's parameter order.
        InsertCmd.Parameters.Add(New OleDbParameter("@overtime_id", OleDbType.VarWChar, 100, "overtime_id"))
        InsertCmd.Parameters.Add(New OleDbParameter("@overtime_name", OleDbType.VarWChar, 50, "overtime_name"))
        InsertCmd.Parameters.Add(New OleDbParameter("@overtime_description", OleDbType.VarWChar, 200, "overtime_description"))
        ' Hour values are sent as decimals with precision 18 and scale 2, taken from the current
        ' version of each row.
        InsertCmd.Parameters.Add(New OleDbParameter("@overtime_hour1", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, "overtime_hour1", DataRowVersion.Current, Nothing))
        InsertCmd.Parameters.Add(New OleDbParameter("@overtime_hour2", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, "overtime_hour2", DataRowVersion.Current, Nothing))
        InsertCmd.Parameters.Add(New OleDbParameter("@overtime_hour3", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, "overtime_hour3", DataRowVersion.Current, Nothing))
        InsertCmd.Parameters.Add(New OleDbParameter("@overtime_hour4", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, "overtime_hour4", DataRowVersion.Current, Nothing))
        InsertCmd.Parameters.Add(New OleDbParameter("@overtime_hour5", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, "overtime_hour5", DataRowVersion.Current, Nothing))
        InsertCmd.Parameters.Add(New OleDbParameter("@overtime_hour6", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, "overtime_hour6", DataRowVersion.Current, Nothing))
        InsertCmd.Parameters.Add(New OleDbParameter("@overtime_hour7", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, "overtime_hour7", DataRowVersion.Current, Nothing))
        InsertCmd.Parameters.Add(New OleDbParameter("@overtime_hour8", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, "overtime_hour8", DataRowVersion.Current, Nothing))
        InsertCmd.Parameters.Add(New OleDbParameter("@overtime_hour9", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, "overtime_hour9", DataRowVersion.Current, Nothing))
        InsertCmd.Parameters.Add(New OleDbParameter("@overtime_hour10", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, "overtime_hour10", DataRowVersion.Current, Nothing))
        ' The audit dates are sent as DBTimeStamp and the user names as strings of up to 40
        ' characters.
        InsertCmd.Parameters.Add(New OleDbParameter("@Overtime_createdate", OleDbType.DBTimeStamp, 8, "Overtime_createdate"))
        InsertCmd.Parameters.Add(New OleDbParameter("@Overtime_modifyby", OleDbType.VarWChar, 40, "Overtime_modifyby"))
        InsertCmd.Parameters.Add(New OleDbParameter("@Overtime_modifydate", OleDbType.DBTimeStamp, 8, "Overtime_modifydate"))
        InsertCmd.Parameters.Add(New OleDbParameter("@Overtime_createby", OleDbType.VarWChar, 40, "Overtime_createby"))

        ' The update command uses the same parameter list and order as the insert command.
        Dim UpdateCmd As OleDbCommand = New OleDbCommand("gcMstOvertime_Update", dbConn)
        UpdateCmd.CommandType = CommandType.StoredProcedure
        UpdateCmd.Parameters.Add(New OleDbParameter("@overtime_id", OleDbType.VarWChar, 100, "overtime_id"))
        UpdateCmd.Parameters.Add(New OleDbParameter("@overtime_name", OleDbType.VarWChar, 50, "overtime_name"))
        UpdateCmd.Parameters.Add(New OleDbParameter("@overtime_description", OleDbType.VarWChar, 200, "overtime_description"))
        UpdateCmd.Parameters.Add(New OleDbParameter("@overtime_hour1", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, "overtime_hour1", DataRowVersion.Current, Nothing))
        UpdateCmd.Parameters.Add(New OleDbParameter("@overtime_hour2", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, "overtime_hour2", DataRowVersion.Current, Nothing))
        UpdateCmd.Parameters.Add(New OleDbParameter("@overtime_hour3", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, "overtime_hour3", DataRowVersion.Current, Nothing))
        UpdateCmd.Parameters.Add(New OleDbParameter("@overtime_hour4", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, "overtime_hour4", DataRowVersion.Current, Nothing))
        UpdateCmd.Parameters.Add(New OleDbParameter("@overtime_hour5", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, "overtime_hour5", DataRowVersion.Current, Nothing))
        UpdateCmd.Parameters.Add(New OleDbParameter("@overtime_hour6", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, "overtime_hour6", DataRowVersion.Current, Nothing))
        UpdateCmd.Parameters.Add(New OleDbParameter("@overtime_hour7", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, "overtime_hour7", DataRowVersion.Current, Nothing))
        UpdateCmd.Parameters.Add(New OleDbParameter("@overtime_hour8", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, "overtime_hour8", DataRowVersion.Current, Nothing))
        UpdateCmd.Parameters.Add(New OleDbParameter("@overtime_hour9", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, "overtime_hour9", DataRowVersion.Current, Nothing))
        UpdateCmd.Parameters.Add(New OleDbParameter("@overtime_hour10", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, "overtime_hour10", DataRowVersion.Current, Nothing))
        UpdateCmd.Parameters.Add(New OleDbParameter("@Overtime_createdate", OleDbType.DBTimeStamp, 8, "Overtime_createdate"))
        UpdateCmd.Parameters.Add(New OleDbParameter("@Overtime_modifyby", OleDbType.VarWChar, 40, "Overtime_modifyby"))
        UpdateCmd.Parameters.Add(New OleDbParameter("@Overtime_modifydate", OleDbType.DBTimeStamp, 8, "Overtime_modifydate"))
        UpdateCmd.Parameters.Add(New OleDbParameter("@Overtime_createby", OleDbType.VarWChar, 40, "Overtime_createby"))

        ' Both commands must join the caller's transaction; OleDb rejects a command on a
        ' connection with an open local transaction unless the command's Transaction is set.
        InsertCmd.Transaction = dbTrans
        UpdateCmd.Transaction = dbTrans

        Dim DA As New OleDbDataAdapter
        DA.UpdateCommand = UpdateCmd
        DA.InsertCommand = InsertCmd

        Try
            ' Update writes each changed row through the matching command and, by default, accepts
            ' the changes of each row it writes.
            DA.Update(objTbl)

            ' The id is read after Update, so any value the procedure returns into the row reaches
            ' the caller through the ByRef argument.
            overtime_id = objTbl.Rows(0)("overtime_id")

            ' The working header table is replaced by the written rows, keeping the form in step
            ' with what was saved.
            tbl_MstOvertime_Temp.Clear()
            tbl_MstOvertime_Temp.Merge(objTbl)
        Catch oleExcept As OleDbException
            ' Rethrowing lets uiMstOvertime_ConfirmSaveBeforeMove roll back the whole transaction
            ' and show the wrapped message.
            Throw New Exception("Error Saving Data at Me.uiMstOvertime_SaveMaster(tbl_MstOvertime_Temp_Changes)" & vbNewLine & "OLE DB Error: " & oleExcept.Message)
        Catch ex As Exception
            Throw New Exception("Error Saving Data at Me.uiMstOvertime_SaveMaster(tbl_MstOvertime_Temp_Changes)" & vbNewLine & ex.Message)
        End Try

        Return True
    End Function
    ''' <summary>
    ''' Writes detail changes inside the caller's transaction. The adapter uses insert for Added
    ''' rows, update for Modified rows and delete for Deleted rows. Every command gets the same
    ''' header id as a fixed value rather than from a row column, so all rows are tied to the header
    ''' passed in. Errors are rethrown with the method name for rollback.
    ''' </summary>
    Private Function uiMstOvertime_SaveDetil(ByRef dbConn As OleDbConnection, ByRef dbTrans As OleDbTransaction, ByRef overtime_id As Object, ByVal objTbl As DataTable, ByVal MasterDataState As DataRowState) As Boolean
        Dim InsertCmd As OleDbCommand = New OleDbCommand("gcMstOvertimedetail_Insert", dbConn)
        InsertCmd.CommandType = CommandType.StoredProcedure
        InsertCmd.Parameters.Add(New OleDbParameter("@overtimedetail_id", OleDbType.VarWChar, 100, "overtimedetail_id"))
        ' This parameter has no source column; it is filled once below from overtime_id.
        InsertCmd.Parameters.Add(New OleDbParameter("@overtime_id", OleDbType.VarWChar, 100))
        InsertCmd.Parameters.Add(New OleDbParameter("@overtimedetail_amount", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, "overtimedetail_amount", DataRowVersion.Current, Nothing))
        InsertCmd.Parameters.Add(New OleDbParameter("@overtimedetail_constanta", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, "overtimedetail_constanta", DataRowVersion.Current, Nothing))
        InsertCmd.Parameters.Add(New OleDbParameter("@overtimedetail_maximum", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, "overtimedetail_maximum", DataRowVersion.Current, Nothing))

        ' CStr turns the header id into the string the VarWChar parameter expects. A DBNull id
        ' would make CStr throw before any row is written.
        InsertCmd.Parameters("@overtime_id").Value = CStr(overtime_id)

        Dim UpdateCmd As OleDbCommand = New OleDbCommand("gcMstOvertimedetail_Update", dbConn)
        UpdateCmd.CommandType = CommandType.StoredProcedure
        UpdateCmd.Parameters.Add(New OleDbParameter("@overtimedetail_id", OleDbType.VarWChar, 100, "overtimedetail_id"))
        UpdateCmd.Parameters.Add(New OleDbParameter("@overtime_id", OleDbType.VarWChar, 100))
        UpdateCmd.Parameters.Add(New OleDbParameter("@overtimedetail_amount", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, "overtimedetail_amount", DataRowVersion.Current, Nothing))
        UpdateCmd.Parameters.Add(New OleDbParameter("@overtimedetail_constanta", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, "overtimedetail_constanta", DataRowVersion.Current, Nothing))
        UpdateCmd.Parameters.Add(New OleDbParameter("@overtimedetail_maximum", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, "overtimedetail_maximum", DataRowVersion.Current, Nothing))

        UpdateCmd.Parameters("@overtime_id").Value = CStr(overtime_id)

        ' The delete procedure receives the same five parameters, in the same order, as insert and
        ' update.
        Dim DeleteCmd As OleDbCommand = New OleDbCommand("gcMstOvertimedetail_Delete", dbConn)
        DeleteCmd.CommandType = CommandType.StoredProcedure
        DeleteCmd.Parameters.Add(New OleDbParameter("@overtimedetail_id", OleDbType.VarWChar, 100, "overtimedetail_id"))
        DeleteCmd.Parameters.Add(New OleDbParameter("@overtime_id", OleDbType.VarWChar, 100))
        DeleteCmd.Parameters.Add(New OleDbParameter("@overtimedetail_amount", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, "overtimedetail_amount", DataRowVersion.Current, Nothing))
        DeleteCmd.Parameters.Add(New OleDbParameter("@overtimedetail_constanta", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, "overtimedetail_constanta", DataRowVersion.Current, Nothing))
        DeleteCmd.Parameters.Add(New OleDbParameter("@overtimedetail_maximum", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, "overtimedetail_maximum", DataRowVersion.Current, Nothing))

        DeleteCmd.Parameters("@overtime_id").Value = CStr(overtime_id)

        ' All three commands join the caller's transaction, so detail writes commit or roll back
        ' together with the header.
        InsertCmd.Transaction = dbTrans
        UpdateCmd.Transaction = dbTrans
        DeleteCmd.Transaction = dbTrans

        Dim DA As New OleDbDataAdapter

        DA.UpdateCommand = UpdateCmd
        DA.InsertCommand = InsertCmd
        DA.DeleteCommand = DeleteCmd


        Try
            ' Each changed detail row is written with the command that matches its row state.
            DA.Update(objTbl)

        Catch oleExcept As OleDbException
            Throw New Exception("Error Saving Data at Me.uiMstOvertime_SaveDetil(tbl_MstOvertimedetail_Changes)" & vbNewLine & "OLE DB Error: " & oleExcept.Message)
        Catch ex As Exception
            Throw New Exception("Error Saving Data at Me.uiMstOvertime_SaveDetil(tbl_MstOvertimedetail_Changes)" & vbNewLine & ex.Message)
        End Try

        Return True

    End Function

    Private Function uiMstOvertime_Print() As Boolean

    End Function


    ''' <summary>
    ''' Asks for confirmation and deletes the selected list record. Nothing happens when the list
    ''' has no current row. FormBeforeDelete and FormAfterDelete are raised with an empty object
    ''' whether or not anything is deleted.
    ''' </summary>
    Private Function uiMstOvertime_Delete() As Boolean
        Dim Message As String = ""
        Dim id As New Object()

        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeDelete(id)

        Me.Cursor = Cursors.WaitCursor
        If Not DgvMstOvertime.CurrentRow Is Nothing Then

            ' The Yes/No answer decides whether uiMstOvertime_DeleteRow runs for the selected row.
            Message = MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If Message = vbYes Then
                uiMstOvertime_DeleteRow(DgvMstOvertime.CurrentRow.Index)
            End If


        End If

        RaiseEvent FormAfterDelete(id)

        Me.Cursor = Cursors.Arrow
    End Function


    ''' <summary>
    ''' Deletes the record through the web service, then removes it from the list and opens a
    ''' neighbour. When the first row goes, the next row is opened before removal. When the last row
    ''' goes, the previous row is opened. When a middle row goes, it is removed first, so reopening
    ''' the same index shows the following record: deleting index 2 of 5 opens the former index 3.
    ''' When it was the only row, the open header is cleared as well. Errors are shown and the rows
    ''' stay.
    ''' </summary>
    Private Function uiMstOvertime_DeleteRow(ByVal rowIndex As Integer) As Boolean
        Dim loadIndex As Integer
        ' The id is read from the grid cell before anything is removed, because the row index no
        ' longer points at this record afterwards.
        Dim id As String = DgvMstOvertime.Rows(rowIndex).Cells("Overtime_id").Value
        Dim result As Boolean

        Try
            wsDataset.uiMstOvertime_DeleteRow(id)

            If DgvMstOvertime.Rows.Count > 1 Then
                If rowIndex = 0 Then
                    loadIndex = rowIndex + 1
                    uiMstOvertime_OpenRow(loadIndex)
                    ' Rows are removed through DefaultView using the grid index, which assumes the
                    ' grid shows rows in DefaultView order.
                    tbl_MstOvertime.Rows.Remove(tbl_MstOvertime.DefaultView(rowIndex).Row)
                ElseIf rowIndex = DgvMstOvertime.Rows.Count - 1 Then
                    loadIndex = rowIndex - 1
                    uiMstOvertime_OpenRow(loadIndex)
                    tbl_MstOvertime.Rows.Remove(tbl_MstOvertime.DefaultView(rowIndex).Row)
                Else
                    tbl_MstOvertime.Rows.Remove(tbl_MstOvertime.DefaultView(rowIndex).Row)
                    uiMstOvertime_OpenRow(rowIndex)
                End If
            Else
                tbl_MstOvertime_Temp.Clear()
                tbl_MstOvertime.Rows.Remove(tbl_MstOvertime.DefaultView(rowIndex).Row)
            End If

        Catch oleExcept As OleDbException
            MessageBox.Show(oleExcept.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally

        End Try
        Return result
    End Function

    ''' <summary>
    ''' Opens the list row at rowIndex on the edit tab. It reads the row's id, raises
    ''' FormBeforeOpenRow, then loads the header and the details while the loading window is shown.
    ''' A failure in either load is shown in a message box and the method still returns True.
    ''' </summary>
    Private Function uiMstOvertime_OpenRow(ByVal rowIndex As Integer) As Boolean
        Dim dbconn As New OleDbConnection(DSN)
        Dim overtime_id As String = DgvMstOvertime.Rows(rowIndex).Cells("overtime_id").Value

        Me.Cursor = Cursors.WaitCursor

        RaiseEvent FormBeforeOpenRow(overtime_id)
        fLoadingIndicator.Show()

        '
        ' Load Data on Detil
        Try

            ' The header loads before the details. If the detail load fails, the header already
            ' shown stays loaded.
            uiMstOvertime_OpenRowMaster(overtime_id, dbconn)
            uiMstOvertime_OpenRowDetil(overtime_id, dbconn)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Master Overtime: uiMstOvertime_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs on success and on failure, so the loading window never stays open.
            fLoadingIndicator.Hide()
        End Try

        RaiseEvent FormAfterOpenRow(overtime_id)
        Me.Cursor = Cursors.Arrow

        Return True
    End Function

    ''' <summary>
    ''' Reloads the detail rows of one header from the web service. The id is converted with CInt
    ''' for the call, so a non-numeric id fails and is rethrown with this method's name.
    ''' tbl_MstOvertimedetail is replaced by the returned table, which is why the grid is rebound.
    ''' </summary>
    Private Function uiMstOvertime_OpenRowDetil(ByVal overtime_id As String, ByVal dbConn As OleDbConnection) As Boolean
        Dim ds As New DataSet

        fLoadingIndicator.SetMessage("Loading Open Data Master")
        fLoadingIndicator.Refresh()
        ' The current detail rows are cleared before the fetch, so a failed call leaves the detail
        ' grid empty.
        tbl_MstOvertimedetail.Clear()

        Try
            wsDataset.uiMstOvertime_OpenRowDetil(ds, CInt(overtime_id))
            ' The returned table is looked up by the name tbl_MstOvertimedetail inside the
            ' service's DataSet.
            tbl_MstOvertimedetail = ds.Tables("tbl_MstOvertimedetail")
            DgvMstOvertimedetail.DataSource = tbl_MstOvertimedetail
        Catch ex As Exception
            Throw New Exception("Master Overtime: uiMstOvertime_OpenRowDetil()" & vbNewLine & ex.Message)
        End Try


    End Function

    ''' <summary>
    ''' Adds a blank detail row through the detail table's currency manager. The row appears in the
    ''' grid and is saved as an insert.
    ''' </summary>
    Private Function uiMstOvertime_RowDetilAdd() As Boolean

        Me.BindingContext(tbl_MstOvertimedetail).AddNew()

    End Function

    ''' <summary>
    ''' Removes the current detail grid row. Removing a bound row deletes its DataRow: a row loaded
    ''' from the server becomes Deleted and is sent to the delete procedure on save, while a row
    ''' added since the last save disappears entirely.
    ''' </summary>
    Private Function uiMstOvertime_RowDetilDelete() As Boolean

        Try
            ' Indexing SelectedCells throws when no cell is selected, and the catch then leaves
            ' the method without removing anything.
            Dim tes As DataGridViewCell = DgvMstOvertimedetail.SelectedCells(0)
        Catch ex As Exception
            Exit Function
        End Try

        If Not DgvMstOvertimedetail.CurrentRow Is Nothing Then
            ' The placeholder new row of a grid cannot be removed, so it is skipped.
            If Not DgvMstOvertimedetail.CurrentRow.IsNewRow = True Then
                DgvMstOvertimedetail.Rows.Remove(DgvMstOvertimedetail.CurrentRow)
            End If
        End If

    End Function

    ' Moves to First Data
    Private Function uiMstOvertime_First() As Boolean


        ' The navigation routines follow one pattern. On an empty list nothing happens. On the
        ' edit tab, unless DATA_ISLOCKED is set, the save prompt runs first and a False answer
        ' keeps the current record. Then the grid selection moves and
        ' uiMstOvertime_RefreshPosition reloads the record when the edit tab is showing.
        Dim Message As String = "Data has been changed. " & vbNewLine & "Save data changes before move to first record ?"
        Dim result As Boolean
        Dim tabIndex As Integer = ftabMain.SelectedIndex


        If DgvMstOvertime.Rows.Count > 0 Then

            ' On the list tab no record is open for editing, so the move needs no prompt.
            If tabIndex = 1 Then
                If DATA_ISLOCKED = True Then
                    result = True
                Else
                    result = uiMstOvertime_ConfirmSaveBeforeMove(Message)
                End If
            Else
                result = True
            End If

            If result = True Then
                ' Setting CurrentCell moves the grid's current row; column 1 is the visible Name
                ' column of row 0.
                DgvMstOvertime.CurrentCell = DgvMstOvertime.Item(1, 0)
                uiMstOvertime_RefreshPosition()
            Else
                ' Do nothing
            End If
        End If
    End Function
    '
    ' Moves to Previous Data
    Private Function uiMstOvertime_Prev() As Boolean

        Dim Message As String = "Data has been changed. " & vbNewLine & "Save data changes before move to previous record ?"
        Dim result As Boolean
        Dim tabIndex As Integer = ftabMain.SelectedIndex

        If DgvMstOvertime.Rows.Count > 0 Then

            If tabIndex = 1 Then
                If DATA_ISLOCKED = True Then
                    result = True
                Else
                    result = uiMstOvertime_ConfirmSaveBeforeMove(Message)
                End If
            Else
                result = True
            End If

            If result = True Then
                ' Already on row 0, so there is no previous record and nothing moves.
                If Not DgvMstOvertime.CurrentCell.RowIndex <= 0 Then
                    DgvMstOvertime.CurrentCell = DgvMstOvertime.Item(1, DgvMstOvertime.CurrentCell.RowIndex - 1)
                    uiMstOvertime_RefreshPosition()
                Else
                    ' Do nothing
                End If
            End If
        End If

    End Function
    '
    ' Moves to Next Data
    Private Function uiMstOvertime_Next() As Boolean

        Dim Message As String = "Data has been changed. " & vbNewLine & "Save data changes before move to next record ?"
        Dim result As Boolean
        Dim tabIndex As Integer = ftabMain.SelectedIndex

        If DgvMstOvertime.Rows.Count > 0 Then

            If tabIndex = 1 Then
                If DATA_ISLOCKED = True Then
                    result = True
                Else
                    result = uiMstOvertime_ConfirmSaveBeforeMove(Message)
                End If
            Else
                result = True
            End If

            If result = True Then
                ' Already on the last row, so there is no next record and nothing moves.
                If Not DgvMstOvertime.CurrentCell.RowIndex >= DgvMstOvertime.Rows.Count - 1 Then
                    DgvMstOvertime.CurrentCell = DgvMstOvertime.Item(1, DgvMstOvertime.CurrentCell.RowIndex + 1)
                    uiMstOvertime_RefreshPosition()
                Else
                    ' Do nothing
                End If
            End If
        End If

    End Function
    '
    ' Moves to Last Data
    Private Function uiMstOvertime_Last() As Boolean

        Dim Message As String = "Data has been changed. " & vbNewLine & "Save data changes before move to next record ?"
        Dim result As Boolean
        Dim tabIndex As Integer = ftabMain.SelectedIndex

        If DgvMstOvertime.Rows.Count > 0 Then

            If tabIndex = 1 Then
                If DATA_ISLOCKED = True Then
                    result = True
                Else
                    result = uiMstOvertime_ConfirmSaveBeforeMove(Message)
                End If
            Else
                result = True
            End If

            If result = True Then
                ' Jumps to the last row of the loaded page only; other pages are reached through
                ' the page navigator.
                DgvMstOvertime.CurrentCell = DgvMstOvertime.Item(1, DgvMstOvertime.Rows.Count - 1)
                uiMstOvertime_RefreshPosition()
            Else
                ' Do nothing
            End If
        End If

    End Function

    ''' <summary>
    ''' Reloads the newly selected record only while the edit tab is showing. On the list tab, only
    ''' the grid selection moves.
    ''' </summary>
    Private Function uiMstOvertime_RefreshPosition() As Boolean
        Dim tabIndex As Integer = ftabMain.SelectedIndex
        If tabIndex = 1 Then
            uiMstOvertime_OpenRow(DgvMstOvertime.CurrentRow.Index)
        End If
    End Function

    ''' <summary>
    ''' Decides whether the user may leave the open record; True means continue and False means
    ''' stay. When nothing changed it returns True at once. Otherwise it offers Yes/No/Cancel. Yes
    ''' saves the header and details through SaveMaster and SaveDetil in one OleDb transaction and
    ''' refreshes the list grid. No continues without saving. Cancel or a failed save returns False.
    ''' </summary>
    Private Function uiMstOvertime_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean

        '
        'Open the connection
        Dim MydbConn As New OleDbConnection(DSN)
        Dim MydbTrans As OleDbTransaction
        Dim i As Integer = 0

        '-----------------------------------
        'Save Macro Variable
        Dim overtime_id As New Object()
        Dim MasterDataState As DataRowState
        Dim result As Boolean = True
        Dim TransChanged As Boolean = False

        ' Pending binding edits are committed first so the checks below include values still being
        ' typed.
        Me.BindingContext(tbl_MstOvertime_Temp).EndCurrentEdit()
        Me.BindingContext(tbl_MstOvertimedetail).EndCurrentEdit()

        ' The record counts as unchanged when both table sizes match their snapshots and neither
        ' table has Modified rows. For example, a record just opened and not touched passes every
        ' test and returns True with no dialog. Adding a detail row changes the detail size and
        ' leads to the prompt.
        If GetDataTableSize(tbl_MstOvertime_Temp) = tbl_MstOvertime_Temp_Size And tbl_MstOvertime_Temp.GetChanges(DataRowState.Modified) Is Nothing And _
            GetDataTableSize(tbl_MstOvertimedetail) = tbl_MstOvertimedetail_Size And tbl_MstOvertimedetail.GetChanges(DataRowState.Modified) Is Nothing Then
            '   Do nothing
            TransChanged = False
            Return True
        Else
            '   Something changed
            TransChanged = True

        End If


        If Not DgvMstOvertime.CurrentCell Is Nothing Or TransChanged = True Then

            '
            ' Get Master Changes Data
            Me.BindingContext(tbl_MstOvertime_Temp).EndCurrentEdit()

            Dim tbl_MstOvertime_Temp_Changes As DataTable = tbl_MstOvertime_Temp.GetChanges()
            DgvMstOvertimedetail.EndEdit()

            Me.BindingContext(tbl_MstOvertimedetail).EndCurrentEdit()
            Dim tbl_MstOvertimedetail_Changes As DataTable = tbl_MstOvertimedetail.GetChanges()

            ' Even after the size test, the prompt appears only if GetChanges finds changed rows
            ' in the header or detail table.
            If Not tbl_MstOvertime_Temp_Changes Is Nothing Or Not tbl_MstOvertimedetail_Changes Is Nothing Then

                Dim dr As DialogResult
                dr = MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

                Select Case dr
                    Case DialogResult.Yes

                        Dim tmp As Decimal
                        Dim SaveResult As FormSaveResult

                        RaiseEvent FormBeforeSave(overtime_id)

                        ' The connection is opened and one transaction begun, so the header and
                        ' detail writes commit or roll back as a unit.
                        MydbConn.Open()
                        MydbTrans = MydbConn.BeginTransaction()

                        Try
                            ' The row state and id are read before SaveMaster replaces the table
                            ' contents and resets the state.
                            MasterDataState = tbl_MstOvertime_Temp.Rows(0).RowState
                            overtime_id = tbl_MstOvertime_Temp.Rows(0)("overtime_id")

                            If Not tbl_MstOvertime_Temp_Changes Is Nothing Then
                                ' SaveMaster refills tbl_MstOvertime_Temp and may update
                                ' overtime_id through its ByRef argument before the details are
                                ' written.
                                result = uiMstOvertime_SaveMaster(MydbConn, MydbTrans, overtime_id, tbl_MstOvertime_Temp_Changes, MasterDataState)
                                If result = False Then
                                    Throw New Exception("Cannot Save Master Data")
                                End If
                                ' AcceptChanges marks the header clean, so a later check sees no
                                ' pending change.
                                tbl_MstOvertime_Temp.AcceptChanges()
                            End If

                            If Not tbl_MstOvertimedetail_Changes Is Nothing Then
                                ' Detail rows in Added state in the live table receive the header
                                ' id; SaveDetil also passes this id to every command.
                                For i = 0 To tbl_MstOvertimedetail.Rows.Count - 1
                                    If tbl_MstOvertimedetail.Rows(i).RowState = DataRowState.Added Then
                                        tbl_MstOvertimedetail.Rows(i)("overtime_id") = overtime_id
                                    End If
                                Next
                                result = uiMstOvertime_SaveDetil(MydbConn, MydbTrans, overtime_id, tbl_MstOvertimedetail_Changes, MasterDataState)
                                If result = False Then
                                    Throw New Exception("Cannot Save Detil Data")
                                End If
                                tbl_MstOvertimedetail.AcceptChanges()
                            End If

                            ' Commit runs only after both parts have succeeded.
                            MydbTrans.Commit()


                            ' The list grid is updated the same way as in uiMstOvertime_Save: a
                            ' new header is appended, and an edited one is removed and merged back
                            ' at the end.
                            If MasterDataState = DataRowState.Added Then
                                '
                                ' Row Barudi bawa ke GRID
                                tbl_MstOvertime.Merge(tbl_MstOvertime_Temp)
                                Me.BindingContext(tbl_MstOvertime).Position = Me.BindingContext(tbl_MstOvertime).Count

                            ElseIf MasterDataState = DataRowState.Modified Then
                                '
                                ' Row Barudi selonjorin ke GRID
                                Dim index As New Integer
                                index = Me.BindingContext(tbl_MstOvertime).Position
                                tbl_MstOvertime.Rows.Remove(tbl_MstOvertime.DefaultView(index).Row)
                                tbl_MstOvertime.Merge(tbl_MstOvertime_Temp)
                                Me.BindingContext(tbl_MstOvertime).Position = Me.BindingContext(tbl_MstOvertime).Count

                            End If

                            SaveResult = FormSaveResult.SaveSuccess
                            MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            result = True

                        Catch ex As Exception
                            ' Rolling back discards every database write of this attempt, and
                            ' result False keeps the user on the record.
                            MydbTrans.Rollback()
                            SaveResult = FormSaveResult.SaveError
                            MessageBox.Show("Data Cannot Be Saved" & vbNewLine & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            result = False
                        Finally
                            ' The connection is closed on success and on failure.
                            MydbConn.Close()
                        End Try
                        ' FormAfterSave is raised only when the user chose Yes; SaveResult holds
                        ' the outcome.
                        RaiseEvent FormAfterSave(overtime_id, SaveResult)

                    ' No leaves the edits unsaved and lets the move go ahead; the next load
                    ' overwrites them.
                    Case DialogResult.No
                        '
                        ' Do nothing
                        result = True
                    ' Cancel returns False, so the caller stays on the current record.
                    Case DialogResult.Cancel
                        result = False
                    ' A Yes/No/Cancel box never returns these values, and result would keep its
                    ' initial True.
                    Case DialogResult.Abort
                    Case DialogResult.Ignore
                    Case DialogResult.Retry
                End Select
            Else
                ' No changed rows were found, so the move proceeds without a dialog.
                result = True
            End If
        End If
        Return result
    End Function

    ''' <summary>
    ''' Validates the header fields in order and returns True when one is invalid. The first failing
    ''' field gets an error icon and a warning box, and the checks stop there: with the name filled
    ''' and Hour 1 set to "abc", only "Hour 1 Must be a Number" appears and Hours 2 to 10 are not
    ''' checked. Each field that passes has its icon cleared. Detail rows are not validated here.
    ''' </summary>
    Private Function uiMstOvertime_FormError() As Boolean
        Try
            Dim Message As String = ""
            Dim ErrorSts As Boolean = False

            ' The name must not be empty; its text is not otherwise checked.
            If obj_Overtime_name.Text = "" Then
                Message = "Overtime Name Can't be Empty!!!"
                objFormError.SetError(obj_Overtime_name, Message)
                Throw New Exception(Message)
            Else
                objFormError.SetError(obj_Overtime_name, "")
            End If

            ' Every hour field must be non-empty and numeric. Formatted text from the binding,
            ' such as "1,234.50", passes IsNumeric.
            If obj_Overtime_hour1.Text = "" Then
                Message = "Hour 1 Cant Be Empty !!!"
                objFormError.SetError(obj_Overtime_hour1, Message)
                Throw New Exception(Message)
            Else
                If Not IsNumeric(obj_Overtime_hour1.Text) Then
                    Message = "Hour 1 Must be a Number"
                    objFormError.SetError(obj_Overtime_hour1, Message)
                    Throw New Exception(Message)
                End If
                objFormError.SetError(obj_Overtime_hour1, "")
            End If

            If obj_Overtime_hour2.Text = "" Then
                Message = "Hour 2 Cant Be Empty !!!"
                objFormError.SetError(obj_Overtime_hour2, Message)
                Throw New Exception(Message)
            Else
                If Not IsNumeric(obj_Overtime_hour2.Text) Then
                    Message = "Hour 2 Must be a Number"
                    objFormError.SetError(obj_Overtime_hour2, Message)
                    Throw New Exception(Message)
                End If
                objFormError.SetError(obj_Overtime_hour2, "")
            End If

            If obj_Overtime_hour3.Text = "" Then
                Message = "Hour 3 Cant Be Empty !!!"
                objFormError.SetError(obj_Overtime_hour3, Message)
                Throw New Exception(Message)
            Else
                If Not IsNumeric(obj_Overtime_hour3.Text) Then
                    Message = "Hour 3 Must be a Number"
                    objFormError.SetError(obj_Overtime_hour3, Message)
                    Throw New Exception(Message)
                End If
                objFormError.SetError(obj_Overtime_hour3, "")
            End If

            If obj_Overtime_hour4.Text = "" Then
                Message = "Hour 4 Cant Be Empty !!!"
                objFormError.SetError(obj_Overtime_hour4, Message)
                Throw New Exception(Message)
            Else
                If Not IsNumeric(obj_Overtime_hour4.Text) Then
                    Message = "Hour 4 Must be a Number"
                    objFormError.SetError(obj_Overtime_hour4, Message)
                    Throw New Exception(Message)
                End If
                objFormError.SetError(obj_Overtime_hour4, "")
            End If

            If obj_Overtime_hour5.Text = "" Then
                Message = "Hour 5 Cant Be Empty !!!"
                objFormError.SetError(obj_Overtime_hour5, Message)
                Throw New Exception(Message)
            Else
                If Not IsNumeric(obj_Overtime_hour5.Text) Then
                    Message = "Hour 5 Must be a Number"
                    objFormError.SetError(obj_Overtime_hour5, Message)
                    Throw New Exception(Message)
                End If
                objFormError.SetError(obj_Overtime_hour5, "")
            End If

            If obj_Overtime_hour6.Text = "" Then
                Message = "Hour 6 Cant Be Empty !!!"
                objFormError.SetError(obj_Overtime_hour6, Message)
                Throw New Exception(Message)
            Else
                If Not IsNumeric(obj_Overtime_hour6.Text) Then
                    Message = "Hour 6 Must be a Number"
                    objFormError.SetError(obj_Overtime_hour6, Message)
                    Throw New Exception(Message)
                End If
                objFormError.SetError(obj_Overtime_hour6, "")
            End If

            If obj_Overtime_hour7.Text = "" Then
                Message = "Hour 7 Cant Be Empty !!!"
                objFormError.SetError(obj_Overtime_hour7, Message)
                Throw New Exception(Message)
            Else
                If Not IsNumeric(obj_Overtime_hour7.Text) Then
                    Message = "Hour 7 Must be a Number"
                    objFormError.SetError(obj_Overtime_hour7, Message)
                    Throw New Exception(Message)
                End If
                objFormError.SetError(obj_Overtime_hour7, "")
            End If

            If obj_Overtime_hour8.Text = "" Then
                Message = "Hour 8 Cant Be Empty !!!"
                objFormError.SetError(obj_Overtime_hour8, Message)
                Throw New Exception(Message)
            Else
                If Not IsNumeric(obj_Overtime_hour8.Text) Then
                    Message = "Hour 8 Must be a Number"
                    objFormError.SetError(obj_Overtime_hour8, Message)
                    Throw New Exception(Message)
                End If
                objFormError.SetError(obj_Overtime_hour8, "")
            End If

            If obj_Overtime_hour9.Text = "" Then
                Message = "Hour 9 Cant Be Empty !!!"
                objFormError.SetError(obj_Overtime_hour9, Message)
                Throw New Exception(Message)
            Else
                If Not IsNumeric(obj_Overtime_hour9.Text) Then
                    Message = "Hour 9 Must be a Number"
                    objFormError.SetError(obj_Overtime_hour9, Message)
                    Throw New Exception(Message)
                End If
                objFormError.SetError(obj_Overtime_hour9, "")
            End If

            If obj_Overtime_hour10.Text = "" Then
                Message = "Hour 10 Cant Be Empty !!!"
                objFormError.SetError(obj_Overtime_hour10, Message)
                Throw New Exception(Message)
            Else
                If Not IsNumeric(obj_Overtime_hour10.Text) Then
                    Message = "Hour 10 Must be a Number"
                    objFormError.SetError(obj_Overtime_hour10, Message)
                    Throw New Exception(Message)
                End If
                objFormError.SetError(obj_Overtime_hour10, "")
            End If

        Catch ex As Exception
            ' Each failure is raised as an exception only to reach this single warning box;
            ' returning True tells btnSave_Click to stop.
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return True
        End Try
        Return False
    End Function

    ''' <summary>
    ''' The program and session identifiers are filled from the request parameters only when the
    ''' control runs inside a Browser.
    ''' </summary>
    Private _PROGID As String = ""
    Private _SESSIONID As String = ""
    ''' <summary>
    ''' _CHANNEL is passed to DataFillPage and to the header-loading thread; both fields start as
    ''' "BR".
    ''' </summary>
    Private _Company As String = "BR"
    Private _CHANNEL As String = "BR"

    ''' <summary>
    ''' Prepares the form when it loads. It reads request parameters when hosted in a Browser, binds
    ''' the list grid, may merge program settings and read the page size, and points the web service
    ''' at ServiceUrl. It then lays out the form, binds the fields, creates a blank record, and
    ''' leaves the toolbar in its list-tab state.
    ''' </summary>
    Private Sub uiMstOvertime_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim RequestParameter As New Collection

        If Not Browser Is Nothing Then
            RequestParameter = GetParameterCollection(Parameter)
            _PROGID = GetValueFromParameter(RequestParameter, "PROGID")
            _SESSIONID = GetValueFromParameter(RequestParameter, "SESSIONID")
        End If

        'Display Grid
        DgvMstOvertime.DataSource = tbl_MstOvertime

        ' And binds tighter than Or, so settings are merged either when a Browser exists and the
        ' control is named "MainControl", or when there is no Browser and the product is not
        ' "TransBrowser".
        If Not Browser Is Nothing And Me.Name = "MainControl" Or _
            Browser Is Nothing And Not Application.ProductName = "TransBrowser" Then
            MergeProgramSetting(_PROGID)
        End If

        wsDataset.Url = ServiceUrl
        FormatToolbarList()

        If Not Browser Is Nothing And Me.Name = "MainControl" Or _
          Browser Is Nothing And Not Application.ProductName = "TransBrowser" Then

            ' The page size comes from the "page" setting under the same condition. Otherwise Page
            ' stays 0, and uiMstOvertime_Retrieve returns at once until a size is typed into
            ' bnrow.
            Page = CInt(GetSetting("page"))

        End If

        bnrow.Text = CStr(Page)

        ' The order matters: InitLayoutUI creates the grid columns, BindingStop clears any old
        ' bindings before BindingStart adds new ones, and NewData then adds the blank row that the
        ' bound fields display.
        InitLayoutUI()
        BindingStop()
        BindingStart()
        uiMstOvertime_NewData()

        ' The toolbar starts in the list-tab state: loading and querying are allowed, while
        ' saving, deleting and row editing are not.
        tbtnSave.Enabled = False
        tbtnDel.Enabled = False
        tbtnLoad.Enabled = True
        tbtnRowAdd.Enabled = False
        tbtnRowDel.Enabled = False
        tbtnQuery.Enabled = True

    End Sub
    ''' <summary>
    ''' Sets the toolbar for the chosen tab and highlights it. Entering the edit tab loads the
    ''' list's current row, or a blank record when the list has no current row. Leaving it does not
    ''' prompt to save.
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
                tbtnRowAdd.Enabled = True
                tbtnRowDel.Enabled = True

                ftabMain.TabPages(0).BackColor = Color.Gainsboro
                ftabMain.TabPages(1).BackColor = Color.WhiteSmoke

                ' Entering the edit tab with a selected list row opens that record from the
                ' server, replacing anything shown before.
                If Not DgvMstOvertime.CurrentRow Is Nothing Then
                    Call uiMstOvertime_OpenRow(DgvMstOvertime.CurrentRow.Index)
                Else
                    Call uiMstOvertime_NewData()
                End If
        End Select

    End Sub

    Private Sub ftabMain_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles ftabMain.Selecting
        Select Case ftabMain.SelectedIndex
            Case 0
            Case 1
        End Select
    End Sub

    Private Sub DgvMstOvertime_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstOvertime.CellDoubleClick
        ' A double-click on a header cell arrives with index -1 and is ignored.
        If (e.ColumnIndex < 0) Or (e.RowIndex < 0) Then
            Exit Sub
        End If

        If Not DgvMstOvertime.CurrentRow Is Nothing Then
            ' Changing the tab raises ftabMain_SelectedIndexChanged, which opens the selected
            ' record.
            ftabMain.SelectedIndex = 1
        End If
    End Sub

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' These fields are shared with the header-loading thread through receiveThread.
    ''' uiMstOvertime_OpenRowMaster waits on finish and then reads mdataset.
    ''' </summary>
    Private worker As Boolean = True
    Private finish As Boolean = False
    Private mdataset As DataSet
    ''' <summary>
    ''' Called with the fetched DataSet; passing mfinish as True ends the wait loop in
    ''' uiMstOvertime_OpenRowMaster.
    ''' </summary>
    Public Sub receiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        mdataset = mds
        finish = mfinish
        worker = mworker
    End Sub

    ''' <summary>
    ''' Fetches the record's header through clsThread_OpenRowOvertime on a worker thread, waits until
    ''' receiveThread reports it, and loads it into tbl_MstOvertime_Temp as the unchanged state.
    ''' </summary>
    Private Function uiMstOvertime_OpenRowMaster(ByVal id As String, ByVal dbConn As OleDb.OleDbConnection) As Boolean
        ' A fresh DataSet and finish = False are set before the thread starts, so a result from an
        ' earlier open cannot end this wait.
        mdataset = New DataSet
        finish = False
        ' The thread class receives this form, the service settings and the user credentials; it
        ' uses them to fetch the header of id on its own thread.
        objThreadClass = New clsThread_OpenRowOvertime(id, mdataset, ServiceUrl, Me, _CHANNEL, proxy, proxyip, proxyport, UserName, UserPassword)
        objNewThread = New System.Threading.Thread(AddressOf objThreadClass.StartThreadOpenRowMaster)
        objNewThread.Start()
        ' The loop pumps window messages every 10 ms, keeping the loading window responsive.
        ' Clicks and other events are also processed during the wait.
        While Not finish
            Application.DoEvents()
            System.Threading.Thread.Sleep(10)
        End While
        ' A missing or empty result becomes an exception, which uiMstOvertime_OpenRow shows in a
        ' message box.
        If mdataset Is Nothing OrElse mdataset.Tables.Count = 0 Then
            Throw New Exception("Cannot open record " & id)
        End If
        tbl_MstOvertime_Temp.Clear()
        ' The first returned table is merged into the cleared header table, and AcceptChanges
        ' marks the loaded row unchanged so it does not count as an edit.
        tbl_MstOvertime_Temp.Merge(mdataset.Tables(0))
        tbl_MstOvertime_Temp.AcceptChanges()
        ' The size snapshot lets uiMstOvertime_ConfirmSaveBeforeMove detect later edits to this
        ' header.
        tbl_MstOvertime_Temp_Size = clsUtil.GetDataTableSize(tbl_MstOvertime_Temp)
        Return True
    End Function

    ''' <summary>
    ''' The list table and the working header table come from the same clsDataset factory, so their
    ''' columns match when Merge copies rows between them.
    ''' </summary>
    Dim tbl_MstOvertime As DataTable = clsDataset.CreateTblMstOvertime()
    Dim tbl_MstOvertime_Temp As DataTable = clsDataset.CreateTblMstOvertime()
    Dim tbl_MstOvertimedetail As DataTable = clsDataset.CreateTblMstOvertimedetail()
    ''' <summary>
    ''' Web service proxy used for paging, saving, deleting and loading details; its Url is set in
    ''' the Load handler.
    ''' </summary>
    Friend wsDataset As New ADM03MSTPKWT.wsHRMSdtl.wsHRMSdtl

    ''' <summary>
    ''' Shows the page navigator and sets its buttons from the current page and page total. A page
    ''' text of 0 becomes 1. On the last page, Next and Last are disabled; on page 1, Previous and
    ''' First are disabled. For example, page 3 of 3 disables Next and Last and enables Previous and
    ''' First.
    ''' </summary>
    Private Function FormatToolbarList() As Boolean
        bnList.Visible = True
        bnpage.Enabled = True
        bntotalPages.Enabled = True
        bnRefresh.Enabled = True

        ' The text is compared with the number 0 through implicit conversion, so a non-numeric
        ' value would throw here.
        If bnList.Items("bnpage").Text = 0 Then
            bnList.Items("bnpage").Text = 1
        End If

        ' The page total and page number must both hold numeric text, because CInt throws
        ' otherwise.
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
    ''' The button is disabled while the next page loads so repeated clicks cannot start overlapping
    ''' retrieves. Finally also runs on Exit Sub, so the button is enabled again even when already
    ''' on the last page. Errors are ignored silently.
    ''' </summary>
    Private Sub bnMoveNextItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveNextItem.Click
        ' Setup Retrieve Data
        bnMoveNextItem.Enabled = False

        Try
            ' Stops at the last page, since bntotalPages is the highest page number.
            If CInt(bnpage.Text) >= CInt(bntotalPages.Text) Then
                Exit Sub
            End If

            bnpage.Text = CStr(CInt(bnpage.Text) + 1)
            uiMstOvertime_Retrieve()
        Catch ex As Exception
        Finally
            bnMoveNextItem.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Loads the previous page unless already on page 1. The button is disabled during the load and
    ''' re-enabled in Finally, and errors are ignored.
    ''' </summary>
    Private Sub bnMovePreviousItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMovePreviousItem.Click
        bnMovePreviousItem.Enabled = False
        Try
            If CInt(bnpage.Text) <= 1 Then
                Exit Sub
            End If
            bnpage.Text = CStr(CInt(bnpage.Text) - 1)
            uiMstOvertime_Retrieve()
        Catch ex As Exception

        Finally
            bnMovePreviousItem.Enabled = True
        End Try

    End Sub

    ''' <summary>
    ''' Jumps to the page number shown in bntotalPages and reloads it. The button is re-enabled in
    ''' Finally, and errors are ignored.
    ''' </summary>
    Private Sub bnMoveLastItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveLastItem.Click
        bnMoveLastItem.Enabled = False

        Try
            bnpage.Text = CStr(CInt(bntotalPages.Text))
            uiMstOvertime_Retrieve()
        Catch ex As Exception

        Finally
            bnMoveLastItem.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Returns to page 1 and reloads it. The button is re-enabled in Finally whether or not the
    ''' load succeeded.
    ''' </summary>
    Private Sub bnMoveFirstItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveFirstItem.Click
        ' Setup Retrieve Data
        bnMoveFirstItem.Enabled = False

        Try
            bnpage.Text = CStr(1)
            uiMstOvertime_Retrieve()

        Catch ex As Exception

        Finally
            bnMoveFirstItem.Enabled = True
        End Try

    End Sub

    ''' <summary>
    ''' Reloads the current page with the current filter and page size; errors are reported inside
    ''' uiMstOvertime_Retrieve.
    ''' </summary>
    Private Sub bnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnRefresh.Click
        ' Query Retrieve

        uiMstOvertime_Retrieve()
    End Sub

    Private Sub chkSearchID_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSearchID.CheckedChanged

    End Sub

    Private Sub chkSearchAdv_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSearchAdv.CheckedChanged

    End Sub

    Private Sub lnkClear_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkClear.LinkClicked

    End Sub

    Private Sub lnkQueryBuilder_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkQueryBuilder.LinkClicked

    End Sub

    Private Sub txtSearchAdv_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearchAdv.TextChanged

    End Sub
End Class
