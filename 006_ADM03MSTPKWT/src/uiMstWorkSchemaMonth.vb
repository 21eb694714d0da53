' Maintains monthly work schema records: a paged list of month/year headers, and a detail grid of
' dated rows with a day code and a description. The list tab fills tbl_MstWorkschemamonth page by
' page. Opening a row, through the detail tab, a double-click or the move buttons, loads that
' record's header into tbl_MstWorkschemamonth_Temp, which is bound to the edit controls, and its
' detail rows into tbl_MstWorkschemamonthdetail. Saving sends only the changed rows of both tables
' to the wsHRMSdtl web service. Before a move leaves a changed record, the user is asked to save
' it first. A size snapshot taken when a record is created or loaded is how "changed" is detected.
Imports System.Data.OleDb

Public Class uiMstWorkSchemaMonth
    Inherits ADM03MSTPKWT.uiBase

#Region "Class Member Declarations"

    Private Const mUiName As String = "Master Work Schema"
    Private Const SHOW_SAVE_CONFIRMATION As Boolean = True

    '***************************************************************************
    '*  Client Event Declaration
    '***************************************************************************
    Private Event FormBeforeOpenRow(ByRef id As Object)
    ''' <summary>
    ''' Raised by OpenRow and GenerateDetail around loading a record. The argument is ByRef, so a
    ''' handler could replace the value the caller goes on to use.
    ''' </summary>
    Private Event FormAfterOpenRow(ByRef id As Object)

    ''' <summary>
    ''' Raised by both save paths. The after-event also carries whether the save succeeded, failed
    ''' or found nothing to save.
    ''' </summary>
    Private Event FormBeforeSave(ByRef id As Object)
    Private Event FormAfterSave(ByRef id As Object, ByVal result As FormSaveResult)

    ''' <summary>
    ''' Raised at the start of NewData, before the header and detail tables are emptied.
    ''' </summary>
    Private Event FormBeforeNew()

    ''' <summary>
    ''' Raised around the delete prompt whether or not a row is deleted. The argument is a fresh
    ''' object, not the record key.
    ''' </summary>
    Private Event FormBeforeDelete(ByRef id As Object)
    Private Event FormAfterDelete(ByRef id As Object)
    '***************************************************************************
    '***************************************************************************

    Private FILTER_QUERY_MODE As Boolean

    ''' <summary>
    ''' When True, the move methods skip the save-before-move prompt and go to the target row
    ''' directly.
    ''' </summary>
    Private DATA_ISLOCKED As Boolean

    Private objFormError As New ErrorProvider

    ''' <summary>
    ''' Sizes recorded by GetDataTableSize right after a record is created or loaded.
    ''' ConfirmSaveBeforeMove compares the current sizes against them to decide whether anything
    ''' changed.
    ''' </summary>
    Private tbl_MstWorkschemamonth_Temp_Size As Long		'-- To store Original Size
    Private tbl_MstWorkschemamonthdetail_Size As Long

    ''' <summary>
    ''' One page of header rows from gcMstWorkschemamonth_SelectWS. It is the list grid's data
    ''' source, so grid row indexes match its DefaultView indexes.
    ''' </summary>
    Private tbl_MstWorkschemamonth As DataTable = clsDataset.CreateTblMstWorkschemamonth
    ''' <summary>
    ''' The single header row being edited. The edit controls are bound to this table object, so it
    ''' is cleared and merged rather than replaced, which keeps those bindings working.
    ''' </summary>
    Private tbl_MstWorkschemamonth_Temp As DataTable = clsDataset.CreateTblMstWorkschemamonth
    ''' <summary>
    ''' Detail rows of the open record, bound to the detail grid. Several methods replace this
    ''' reference with a new table, so each of them must reset the grid's DataSource afterwards.
    ''' </summary>
    Private tbl_MstWorkschemamonthdetail As DataTable = clsDataset.CreateTblMstWorkschemamonthdetail
    ''' <summary>
    ''' Month names from the general lookup, used by both month combo boxes.
    ''' </summary>
    Private tbl_MstMonth As DataTable
    ''' <summary>
    ''' Day codes from the general lookup, used by the Code combo column of the detail grid.
    ''' </summary>
    Private tbl_MstCode As DataTable

    Friend List_Criteria As String
    ''' <summary>
    ''' Web service proxy used for saving, deleting and loading details. Its Url is set in the Load
    ''' handler from ServiceUrl.
    ''' </summary>
    Friend wsDataset As New ADM03MSTPKWT.wsHRMSdtl.wsHRMSdtl
    ''' <summary>
    ''' Progress form shown while a record opens. The detail loaders write their status message into
    ''' it.
    ''' </summary>
    Public WithEvents fLoadingIndicator As New frmLoading

    ''' <summary>
    ''' Rows per page, taken from the bnrow box. When it is zero, Retrieve loads nothing.
    ''' </summary>
    Friend Page As Integer
    Private bolcancelnewdialog As Boolean = True
    Private bolconfirmsavebeforemove As Boolean = True

    Private _PROGID As String = ""
    Private _SESSIONID As String = ""
    Private _Company As String = "BR"
    Private _CHANNEL As String = "BR"

#End Region

#Region "Class Function Declarations"

    ''' <summary>
    ''' The worker object and thread that OpenRowMaster creates for each open. Results come back
    ''' through receiveThread.
    ''' </summary>
    Private objThreadClass As clsThread_OpenRowWorkSchemaMonth
    Private objNewThread As Threading.Thread

    ''' <summary>
    ''' Toggles the search panel and keeps FILTER_QUERY_MODE and the Query button's checked state in
    ''' step with its visibility.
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
    ''' Starts a new record. The Save button is disabled first; switching tabs re-enables it through
    ''' the tab handler.
    ''' </summary>
    Public Overrides Function btnNew_Click() As Boolean
        Dim strHeaderMessage As String
        Dim strTrailerMessage As String
        Dim Action As Boolean
        tbtnSave.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' From the list tab, switching to tab 1 fires SelectedIndexChanged, which opens the
        ' current row or creates a new record. NewData below then replaces that with a blank
        ' record.
        If Me.ftabMain.SelectedIndex = 0 Then
            ftabMain.SelectedIndex = 1
        Else
            ' Already on the detail tab: the current record may hold unsaved edits. If the user
            ' cancels or the save fails, no new record is created, and the function returns its
            ' default False.
            strHeaderMessage = "Data has been changed. " + vbCrLf
            strTrailerMessage = "Save data changes ?"
            Action = Me.uiMstWorkSchemaMonth_ConfirmSaveBeforeMove(strHeaderMessage & strTrailerMessage)
            If Action = False Then
                Me.Cursor = Cursors.Arrow
                Exit Function
            End If
        End If

        ' Runs on both paths, so the form always ends on an empty, freshly added header.
        Me.uiMstWorkSchemaMonth_NewData()

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNew_Click()
    End Function

    ''' <summary>
    ''' Reloads the current list page using the filter and page settings.
    ''' </summary>
    Public Overrides Function btnLoad_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Me.uiMstWorkSchemaMonth_Retrieve()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLoad_Click()
    End Function

    Public Overrides Function btnSave_Click() As Boolean
        ' Skips the save when the form reports an error, returning True without calling the base
        ' handler.
        If Me.uiMstWorkSchemaMonth_FormError() = True Then Return True
        Me.Cursor = Cursors.WaitCursor
        Me.uiMstWorkSchemaMonth_Save()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnSave_Click()
    End Function

    Public Overrides Function btnPrint_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Me.uiMstWorkSchemaMonth_Print()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrint_Click()
    End Function

    ''' <summary>
    ''' The delete itself asks for confirmation and acts on the list grid's current row.
    ''' </summary>
    Public Overrides Function btnDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Me.uiMstWorkSchemaMonth_Delete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnDel_Click()
    End Function

    ''' <summary>
    ''' Adds a blank detail row, which receives the next auto-increment id when the table was
    ''' created by NewData.
    ''' </summary>
    Public Overrides Function btnRowAdd_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Me.uiMstWorkSchemaMonth_RowDetilAdd()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnRowDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Me.uiMstWorkSchemaMonth_RowDetilDelete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function
    ''' <summary>
    ''' The four move buttons share one pattern: confirm saving if needed, move the list grid's
    ''' current cell, and reload when on the detail tab.
    ''' </summary>
    Public Overrides Function btnFirst_Click() As Boolean

        Me.Cursor = Cursors.WaitCursor
        Me.uiMstWorkSchemaMonth_First()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnPrev_Click() As Boolean

        Me.Cursor = Cursors.WaitCursor
        Me.uiMstWorkSchemaMonth_Prev()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrev_Click()
    End Function

    Public Overrides Function btnNext_Click() As Boolean

        Me.Cursor = Cursors.WaitCursor
        Me.uiMstWorkSchemaMonth_Next()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNext_Click()
    End Function

    Public Overrides Function btnLast_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Me.uiMstWorkSchemaMonth_Last()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLast_Click()
    End Function
    ''' <summary>
    ''' Defines the list grid's columns. The grid is read-only, with one row selected at a time, and
    ''' shows only the columns listed here.
    ''' </summary>
    Private Function FormatDgvMstWorkschemamonth(ByRef objDgv As DataGridView) As Boolean

        '------------------------------------
        'Create unused column as place holder
        '------------------------------------
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                 "workschemamonth_modifyby", _
                                 "workschemamonth_modifyby", _
                                 "workschemamonth_modifyby", _
                                 100)

        ' Existing columns are cleared first so repeated formatting does not duplicate them.
        objDgv.Columns.Clear()
        objDgv.Columns.AddRange( _
                New DataGridViewColumn() { _
                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "workschemamonth_id", _
                                             "ID", _
                                             "workschemamonth_id", _
                                             100), _
                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "workschemamonth_month", _
                                             "Month", _
                                             "workschemamonth_month", _
                                             100), _
                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "workschemamonth_year", _
                                             "Year", _
                                             "workschemamonth_year", _
                                             100), _
                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "workschemamonth_createdate", _
                                             "Create date", _
                                             "workschemamonth_createdate", _
                                             100), _
                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "workschemamonth_createby", _
                                             "Create by", _
                                             "workschemamonth_createby", _
                                             100), _
                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "workschemamonth_modifydate", _
                                             "Modify date", _
                                             "workschemamonth_modifydate", _
                                             100), _
                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "workschemamonth_modifyby", _
                                             "Modify by", _
                                             "workschemamonth_modifyby", _
                                             100)})


        ' AutoGenerateColumns is off, so extra columns in the bound table (such as "rows", which
        ' Retrieve reads) stay hidden.
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False
        objDgv.AutoGenerateColumns = False
        objDgv.ReadOnly = True
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        objDgv.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' The key stays in the grid, hidden, because DeleteRow and OpenRow read it from the row's
        ' cells.
        objDgv.Columns("workschemamonth_id").Visible = False
    End Function
    ''' <summary>
    ''' Defines the detail grid's columns. Unlike the list grid, it stays editable so dates, codes
    ''' and descriptions can be typed in.
    ''' </summary>
    Private Function FormatDgvMstWorkschemamonthdetail(ByRef objDgv As DataGridView) As Boolean

        '------------------------------------
        'Create unused column as place holder
        '------------------------------------
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                 "company_id", _
                                 "company_id", _
                                 "company_id", _
                                 100)

        objDgv.Columns.Clear()
        ' The Code column is a combo box column. The Load handler attaches its item list from
        ' tbl_MstCode.
        objDgv.Columns.AddRange( _
                New DataGridViewColumn() { _
                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "workschemamonthdetail_id", _
                                             "ID", _
                                             "workschemamonthdetail_id", _
                                             100), _
                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "workschemamonth_id", _
                                             "workschemamonth_id", _
                                             "workschemamonth_id", _
                                             100), _
                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "workschemamonthdetail_date", _
                                             "Date", _
                                             "workschemamonthdetail_date", _
                                             100), _
                    CreateDataGridViewColumn(New DataGridViewComboBoxColumn, _
                                             "workschemamonthdetail_code", _
                                             "Code", _
                                             "workschemamonthdetail_code", _
                                             100), _
                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "workschemamonthdetail_description", _
                                             "Description", _
                                             "workschemamonthdetail_description", _
                                             100), _
                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "workschemamonthdetail_createdate", _
                                             "Create date", _
                                             "workschemamonthdetail_createdate", _
                                             100), _
                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "workschemamonthdetail_modifyby", _
                                             "Modify by", _
                                             "workschemamonthdetail_modifyby", _
                                             100), _
                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "workschemamonthdetail_modifydate", _
                                             "Modify date", _
                                             "workschemamonthdetail_modifydate", _
                                             100), _
                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "workschemamonthdetail_createby", _
                                             "Create by", _
                                             "workschemamonthdetail_createby", _
                                             100), _
                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                             "company_id", _
                                             "company_id", _
                                             "company_id", _
                                             100)})


        ' Users cannot add or delete rows directly in the grid. Rows are added through the binding
        ' manager and removed through RowDetilDelete.
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False

        ' The key, parent key and company columns are hidden but kept, because the save commands
        ' read their values.
        objDgv.Columns("workschemamonth_id").Visible = False
        objDgv.Columns("workschemamonthdetail_id").Visible = False
        objDgv.Columns("company_id").Visible = False

    End Function
    ''' <summary>
    ''' Sets the layout once, at load time. Each AnchorStyles value is a separate flag, so adding
    ''' them together gives all four sides, and the controls stretch as the form is resized.
    ''' </summary>
    Private Function InitLayoutUI() As Boolean

        ftabMain.Anchor = AnchorStyles.Bottom
        ftabMain.Anchor = ftabMain.Anchor + AnchorStyles.Top
        ftabMain.Anchor = ftabMain.Anchor + AnchorStyles.Right
        ftabMain.Anchor = ftabMain.Anchor + AnchorStyles.Left


        ftabDataDetil.Anchor = AnchorStyles.Bottom
        ftabDataDetil.Anchor = ftabDataDetil.Anchor + AnchorStyles.Top
        ftabDataDetil.Anchor = ftabDataDetil.Anchor + AnchorStyles.Right
        ftabDataDetil.Anchor = ftabDataDetil.Anchor + AnchorStyles.Left

        DgvMstWorkschemamonthdetail.Anchor = AnchorStyles.Bottom
        DgvMstWorkschemamonthdetail.Anchor = DgvMstWorkschemamonthdetail.Anchor + AnchorStyles.Top
        DgvMstWorkschemamonthdetail.Anchor = DgvMstWorkschemamonthdetail.Anchor + AnchorStyles.Right
        DgvMstWorkschemamonthdetail.Anchor = DgvMstWorkschemamonthdetail.Anchor + AnchorStyles.Left

        ftabMain.TabPages(1).BackColor = Color.Gainsboro

        ' The search panel is docked above the list panel, which fills the remaining space.
        PnlDfSearch.Dock = DockStyle.Top
        PnlDfSearch.Visible = True
        PnlDfMain.Dock = DockStyle.Fill

        DgvMstWorkschemamonth.Dock = DockStyle.Fill
        FormatDgvMstWorkschemamonth(DgvMstWorkschemamonth)
        FormatDgvMstWorkschemamonthdetail(DgvMstWorkschemamonthdetail)

        ' Row add and delete are hidden from the toolbar. The tab handler also keeps them
        ' disabled.
        tbtnRowAdd.Visible = False
        tbtnRowDel.Visible = False
        ToolStripSeparator4.Visible = True

    End Function

    ''' <summary>
    ''' Removes the edit controls' bindings. It must run before BindingStart, because adding a
    ''' second binding to the same control property throws.
    ''' </summary>
    Private Function BindingStop() As Boolean
        obj_Workschemamonth_id.DataBindings.Clear()
        obj_Workschemamonth_month.DataBindings.Clear()
        obj_Workschemamonth_year.DataBindings.Clear()
        obj_Workschemamonth_createdate.DataBindings.Clear()
        obj_Workschemamonth_createby.DataBindings.Clear()
        obj_Workschemamonth_modifydate.DataBindings.Clear()
        obj_Workschemamonth_modifyby.DataBindings.Clear()
        Return True
    End Function

    ''' <summary>
    ''' Binds each edit control to a column of tbl_MstWorkschemamonth_Temp, so the controls always
    ''' show and edit that table's current row.
    ''' </summary>
    Private Function BindingStart() As Boolean

        obj_Workschemamonth_id.DataBindings.Add(New Binding("Text", tbl_MstWorkschemamonth_Temp, "workschemamonth_id"))
        ' The month combo binds SelectedValue rather than Text, so the stored value is the
        ' general_code that ComboLink assigns as its value member.
        obj_Workschemamonth_month.DataBindings.Add(New Binding("Selectedvalue", tbl_MstWorkschemamonth_Temp, "workschemamonth_month"))
        obj_Workschemamonth_year.DataBindings.Add(New Binding("Text", tbl_MstWorkschemamonth_Temp, "workschemamonth_year"))
        obj_Workschemamonth_createdate.DataBindings.Add(New Binding("Text", tbl_MstWorkschemamonth_Temp, "workschemamonth_createdate"))
        obj_Workschemamonth_createby.DataBindings.Add(New Binding("Text", tbl_MstWorkschemamonth_Temp, "workschemamonth_createby"))
        obj_Workschemamonth_modifydate.DataBindings.Add(New Binding("Text", tbl_MstWorkschemamonth_Temp, "workschemamonth_modifydate"))
        obj_Workschemamonth_modifyby.DataBindings.Add(New Binding("Text", tbl_MstWorkschemamonth_Temp, "workschemamonth_modifyby"))

        Return True
    End Function

    ''' <summary>
    ''' Resets the form to a blank record. The header table is cleared in place, the detail table is
    ''' rebuilt from its schema, one new header row is added, and the size snapshot is retaken.
    ''' </summary>
    Private Function uiMstWorkSchemaMonth_NewData() As Boolean
        RaiseEvent FormBeforeNew()
        ' Cleared, not replaced, so the edit control bindings stay attached.
        tbl_MstWorkschemamonth_Temp.Clear()

        ' A new detail table is created so the key settings below start fresh. The grid is then
        ' rebound to it.
        tbl_MstWorkschemamonthdetail.Clear()
        tbl_MstWorkschemamonthdetail = clsDataset.CreateTblMstWorkschemamonthdetail()
        ' New detail rows start with parent key 0 until a save stamps the real header id onto
        ' them.
        tbl_MstWorkschemamonthdetail.Columns.Item("workschemamonth_id").DefaultValue = 0
        tbl_MstWorkschemamonthdetail.Columns.Item("workschemamonthdetail_id").DefaultValue = System.DBNull.Value
        ' Client-side ids for new rows: the first added row gets 10, then 20, 30 and so on.
        tbl_MstWorkschemamonthdetail.Columns.Item("workschemamonthdetail_id").AutoIncrement = True
        tbl_MstWorkschemamonthdetail.Columns.Item("workschemamonthdetail_id").AutoIncrementSeed = 10
        tbl_MstWorkschemamonthdetail.Columns.Item("workschemamonthdetail_id").AutoIncrementStep = 10
        DgvMstWorkschemamonthdetail.DataSource = tbl_MstWorkschemamonthdetail

        ' Commits any pending control edit before adding the new header row.
        Me.BindingContext(tbl_MstWorkschemamonth_Temp).EndCurrentEdit()
        Try

            ' AddNew followed by EndCurrentEdit leaves one header row in the Added state. Save
            ' relies on this to choose insert over update.
            Me.BindingContext(tbl_MstWorkschemamonth_Temp).AddNew()
            Me.BindingContext(tbl_MstWorkschemamonth_Temp).EndCurrentEdit()
            Me.BindingContext(tbl_MstWorkschemamonthdetail).EndCurrentEdit()

            ' The snapshot is taken after the blank row exists. A new record nobody has typed into
            ' therefore counts as unchanged, and moving away does not prompt.
            tbl_MstWorkschemamonth_Temp_Size = GetDataTableSize(tbl_MstWorkschemamonth_Temp)
            tbl_MstWorkschemamonthdetail_Size = GetDataTableSize(tbl_MstWorkschemamonthdetail)
        Catch ex As Exception
            MessageBox.Show(ex.Source)
        End Try
    End Function

    ''' <summary>
    ''' Loads one page of headers into the list grid. When chkMonth is checked, the month and year
    ''' selections are combined with AND into the filter. Rows per page come from bnrow, the page
    ''' number from bnpage, and the total page count is worked out from the "rows" value returned
    ''' with the data.
    ''' </summary>
    Private Function uiMstWorkSchemaMonth_Retrieve() As Boolean
        Dim val As Integer
        Dim listfilter As String = ""
        Dim val1, val2 As New TextBox
        Dim SecondCriteria As String = ""
        Dim transno As String = ""
        Dim whereClause As String = ""
        ' With the filter unchecked, whereClause stays empty and every header is requested.
        If chkMonth.Checked = True Then
            If cmbMonth.SelectedValue = "0" Then
                val1.Text = "0"
            Else
                val1.Text = cmbMonth.SelectedValue
                SecondCriteria = RefParser("workschemamonth_month", val1)
            End If
            ' " -- PILIH -- " (0) leaves the month out of the filter.
            If SecondCriteria <> "" Then
                If whereClause = "" Then
                    whereClause = " (" & SecondCriteria & ") "
                Else
                    whereClause = whereClause & " AND  " & _
                        " (" & SecondCriteria & ") "
                End If
            End If
            ' For example, month 3 and year Y produce " (month criterion) AND (year criterion) ",
            ' each part built by RefParser from the value copied into val1.
            If cmbYear.Text = "0" Then
                val1.Text = "0"
            Else
                val1.Text = cmbYear.Text
                SecondCriteria = RefParser("workschemamonth_year", val1)
            End If
            If whereClause = "" Then
                whereClause = " (" & SecondCriteria & ") "
            Else
                whereClause = whereClause & " AND  " & _
                    " (" & SecondCriteria & ") "
            End If
        End If

        listfilter = whereClause
        listfilter = whereClause
        ' The list is emptied before the fetch, so a zero page size or a failed fetch leaves the
        ' grid empty.
        tbl_MstWorkschemamonth.Clear()

        Try
            ' The Integer assignment converts the text, so a non-numeric bnrow value raises an
            ' exception, which the Catch below shows.
            Page = bnrow.Text
            If Page > 0 Then
                DataFillPage(tbl_MstWorkschemamonth, "gcMstWorkschemamonth_SelectWS", listfilter, bnpage.Text, Page, _CHANNEL)
                If tbl_MstWorkschemamonth.Rows.Count > 0 Then
                    ' The total row count is read from the first returned row. With no rows, val
                    ' stays 0 and the total page count becomes 0.
                    val = tbl_MstWorkschemamonth.Rows(0)("rows")
                End If
                DgvMstWorkschemamonth.DataSource = tbl_MstWorkschemamonth
                ' Rounds up. For example, 45 rows at 10 per page gives 45 Mod 10 = 5, so
                ' Floor(4.5) + 1 = 5 pages; 40 rows gives 40 / 10 = 4.
                bntotalPages.Text = IIf(val Mod Page > 0, Math.Floor(val / Page) + 1, val / Page)
                FormatToolbarList()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function


    ''' <summary>
    ''' Saves the open record through the web service in one call. Only the changed copies of the
    ''' header and detail tables are sent, each under a fixed table name inside a DataSet.
    ''' Afterwards the header is reloaded from that DataSet, both tables are marked unchanged, and
    ''' the list page is updated in place.
    ''' </summary>
    Private Function uiMstWorkSchemaMonth_Save() As Boolean
        Dim dbConn As New OleDb.OleDbConnection(Me.DSN)
        Dim hfPK As Integer
        Dim rowstatus As DataRowState
        Dim intCnt As Integer
        Dim savingResult As FormSaveResult
        Dim os As Boolean
        Dim ds As New DataSet
        Dim obj_Workschemamonth_id As New Object
        Dim tbl_MstWorkschemamonth_Temp_Changes, tbl_MstWorkschemamonthdetail_Changes As DataTable

        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeSave(obj_Workschemamonth_id)

        ' Pending control edits must be committed before GetChanges, or the last typed value would
        ' be missing from the change set.
        Me.BindingContext(tbl_MstWorkschemamonth_Temp).EndCurrentEdit()
        ' GetChanges returns Nothing when the table has no added, modified or deleted rows. The
        ' check below relies on that.
        tbl_MstWorkschemamonth_Temp_Changes = tbl_MstWorkschemamonth_Temp.GetChanges()
        DgvMstWorkschemamonthdetail.EndEdit()
        Me.BindingContext(tbl_MstWorkschemamonthdetail).EndCurrentEdit()

        tbl_MstWorkschemamonthdetail_Changes = tbl_MstWorkschemamonthdetail.GetChanges()

        ' Saving goes ahead when either table has changes. A detail-only edit still saves, even
        ' with an unchanged header.
        If Not (tbl_MstWorkschemamonth_Temp_Changes Is Nothing) Or (Not tbl_MstWorkschemamonthdetail_Changes Is Nothing) Then '-- has changes then save, else no changes
            Try
                ' The header's state is read before anything is accepted. After AcceptChanges
                ' every row would read Unchanged, and the list update at the end would be skipped.
                rowstatus = tbl_MstWorkschemamonth_Temp.Rows(0).RowState
                obj_Workschemamonth_id = tbl_MstWorkschemamonth_Temp.Rows(0)("workschemamonth_id")

                ' The table names given here are the names the service call receives, and the
                ' header name is used again below to read the result back.
                If Not tbl_MstWorkschemamonth_Temp_Changes Is Nothing Then
                    ds.Tables.Add(tbl_MstWorkschemamonth_Temp_Changes)
                    ds.Tables(ds.Tables.Count - 1).TableName = "tbl_MstWorkschemamonth_Temp"
                End If

                If Not tbl_MstWorkschemamonthdetail_Changes Is Nothing Then
                    'Update Foreign Key
                    For intCnt = 0 To tbl_MstWorkschemamonthdetail.Rows.Count - 1
                        ' Only new detail rows get the header id. Rows loaded from the server
                        ' already carry theirs.
                        If tbl_MstWorkschemamonthdetail.Rows(intCnt).RowState = DataRowState.Added Then
                            tbl_MstWorkschemamonthdetail.Rows(intCnt)("workschemamonth_id") = obj_Workschemamonth_id
                        End If

                    Next
                    ds.Tables.Add(tbl_MstWorkschemamonthdetail_Changes)
                    ds.Tables(ds.Tables.Count - 1).TableName = "tbl_MstWorkschemamonthdetail_Temp"
                End If

                ' The service returns success as a Boolean. False is turned into an exception so
                ' it takes the same error path as a thrown failure.
                os = wsDataset.uiMstworkschemamonth_Save(ds, obj_Workschemamonth_id)

                If Not os Then Throw New Exception("Cannot Save Data")

                ' The header is rebuilt from whatever ds holds under that name after the call, and
                ' then accepted so the next change check starts clean.
                If Not tbl_MstWorkschemamonth_Temp_Changes Is Nothing Then
                    tbl_MstWorkschemamonth_Temp.Clear()
                    tbl_MstWorkschemamonth_Temp.Merge(ds.Tables("tbl_MstWorkschemamonth_Temp"))
                    tbl_MstWorkschemamonth_Temp.AcceptChanges()
                End If
                ' The detail rows were stored too; accepted, they are not sent again.
                tbl_MstWorkschemamonthdetail.AcceptChanges()

                ' A new header is appended to the list page. The binding position is then set past
                ' the end, which the binding manager places on the last row.
                If rowstatus = DataRowState.Added Then
                    tbl_MstWorkschemamonth.Merge(tbl_MstWorkschemamonth_Temp)
                    Me.BindingContext(tbl_MstWorkschemamonth).Position = Me.BindingContext(tbl_MstWorkschemamonth).Count
                ElseIf rowstatus = DataRowState.Modified Then
                    ' An edited header replaces its old list row. The row at the current binding
                    ' position is removed and the saved copy is merged in, so it ends up at the
                    ' end of the list.
                    hfPK = Me.BindingContext(tbl_MstWorkschemamonth).Position
                    tbl_MstWorkschemamonth.Rows.Remove(tbl_MstWorkschemamonth.DefaultView(hfPK).Row)
                    tbl_MstWorkschemamonth.Merge(tbl_MstWorkschemamonth_Temp)
                    Me.BindingContext(tbl_MstWorkschemamonth).Position = Me.BindingContext(tbl_MstWorkschemamonth).Count
                End If
                savingResult = FormSaveResult.SaveSuccess

                MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Catch ex As Exception
                savingResult = FormSaveResult.SaveError
                MessageBox.Show("Data Cannot Be Saved" & vbNewLine & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)

            Finally
            End Try
        Else
            savingResult = FormSaveResult.Nochanges
            MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        RaiseEvent FormAfterSave(obj_Workschemamonth_id, savingResult)
        Me.Cursor = Cursors.Arrow
    End Function

    ''' <summary>
    ''' Writes changed header rows through a data adapter with insert and update stored procedures.
    ''' Each parameter is filled from the column named as its source, and the row's state decides
    ''' which command runs. On success, the first row's id goes back to the caller through the ByRef
    ''' argument, and tbl_MstWorkschemamonth_Temp is replaced with the written rows.
    ''' </summary>
    Private Function uiMstWorkSchemaMonth_SaveMaster(ByRef dbConn As OleDb.OleDbConnection, _
                                 ByRef dbTrans As OleDb.OleDbTransaction, _
                                 ByRef workschemamonth_id As Object, _
                                 ByVal objTbl As DataTable, _
                                 ByVal MasterDataState As DataRowState) As Boolean
        '-- Insert/Update Master Table
        Dim dbInsertCommand As New OleDb.OleDbCommand("gcMstWorkschemamonth_Insert", dbConn)
        ' Both commands list the same seven columns in the same order, as stored procedure
        ' parameters.
        dbInsertCommand.CommandType = CommandType.StoredProcedure
        dbInsertCommand.Parameters.Add(New OleDbParameter("@workschemamonth_id", OleDbType.VarWChar, 100, "workschemamonth_id"))
        dbInsertCommand.Parameters.Add(New OleDbParameter("@workschemamonth_month", OleDbType.Integer, 4, "workschemamonth_month"))
        dbInsertCommand.Parameters.Add(New OleDbParameter("@workschemamonth_year", OleDbType.Integer, 4, "workschemamonth_year"))
        dbInsertCommand.Parameters.Add(New OleDbParameter("@workschemamonth_createdate", OleDbType.DBTimeStamp, 8, "workschemamonth_createdate"))
        dbInsertCommand.Parameters.Add(New OleDbParameter("@workschemamonth_createby", OleDbType.VarWChar, 100, "workschemamonth_createby"))
        dbInsertCommand.Parameters.Add(New OleDbParameter("@workschemamonth_modifydate", OleDbType.DBTimeStamp, 8, "workschemamonth_modifydate"))
        dbInsertCommand.Parameters.Add(New OleDbParameter("@workschemamonth_modifyby", OleDbType.VarWChar, 100, "workschemamonth_modifyby"))

        Dim dbUpdateCommand As New OleDb.OleDbCommand("gcMstWorkschemamonth_Update", dbConn)
        dbUpdateCommand.CommandType = CommandType.StoredProcedure
        dbUpdateCommand.Parameters.Add(New OleDbParameter("@workschemamonth_id", OleDbType.VarWChar, 100, "workschemamonth_id"))
        dbUpdateCommand.Parameters.Add(New OleDbParameter("@workschemamonth_month", OleDbType.Integer, 4, "workschemamonth_month"))
        dbUpdateCommand.Parameters.Add(New OleDbParameter("@workschemamonth_year", OleDbType.Integer, 4, "workschemamonth_year"))
        dbUpdateCommand.Parameters.Add(New OleDbParameter("@workschemamonth_createdate", OleDbType.DBTimeStamp, 8, "workschemamonth_createdate"))
        dbUpdateCommand.Parameters.Add(New OleDbParameter("@workschemamonth_createby", OleDbType.VarWChar, 100, "workschemamonth_createby"))
        dbUpdateCommand.Parameters.Add(New OleDbParameter("@workschemamonth_modifydate", OleDbType.DBTimeStamp, 8, "workschemamonth_modifydate"))
        dbUpdateCommand.Parameters.Add(New OleDbParameter("@workschemamonth_modifyby", OleDbType.VarWChar, 100, "workschemamonth_modifyby"))

        ' Both commands join the caller's transaction, so the header and detail writes can succeed
        ' or fail together.
        dbInsertCommand.Transaction = dbTrans
        dbUpdateCommand.Transaction = dbTrans
        Dim dbDataAdapter As New OleDb.OleDbDataAdapter
        dbDataAdapter.UpdateCommand = dbUpdateCommand
        dbDataAdapter.InsertCommand = dbInsertCommand
        Try
            ' Update returns after the adapter has processed every row of objTbl, which here is
            ' the changed copy, not the bound table.
            dbDataAdapter.Update(objTbl)
            workschemamonth_id = objTbl.Rows(0)("workschemamonth_id")
            tbl_MstWorkschemamonth_Temp.Clear()
            tbl_MstWorkschemamonth_Temp.Merge(objTbl)

        Catch OleDbEx As OleDb.OleDbException
            ' Errors are re-raised with the method name added, so the caller's message box shows
            ' where the save failed.
            Throw New Exception("Error Saving Data at " _
                & "Me.uiMstWorkSchemaMonth_SaveMaster(tbl_MstWorkschemamonth_Temp_Changes)" & vbNewLine _
                & "OLE DB Error: " & OleDbEx.Message)
        Catch ex As Exception
            Throw New Exception("Error Saving Data at " _
                & "Me.uiMstWorkSchemaMonth_SaveMaster(tbl_MstWorkschemamonth_Temp_Changes)" & vbNewLine _
                & ex.Message)
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Writes changed detail rows with insert, update and delete stored procedures, all within the
    ''' caller's transaction. Every command gets the same header id as a fixed value rather than per
    ''' row.
    ''' </summary>
    Private Function uiMstWorkSchemaMonth_SaveDetil(ByRef dbConn As OleDb.OleDbConnection, _
                            ByRef dbTrans As OleDb.OleDbTransaction, _
                            ByRef workschemamonth_id As Object, _
                            ByVal objTbl As DataTable, _
                            ByVal MasterDataState As DataRowState) As Boolean

        '-- Insert/Update/Delete Detil Table
        Dim dbInsertDetilCommand As New OleDb.OleDbCommand("gcMstWorkschemamonthdetail_Insert", dbConn)
        dbInsertDetilCommand.CommandType = CommandType.StoredProcedure
        dbInsertDetilCommand.Parameters.Add(New OleDbParameter("@workschemamonthdetail_id", OleDbType.VarWChar, 100, "workschemamonthdetail_id"))
        ' This parameter has no source column. Its value is set once below from the header id and
        ' used for every row.
        dbInsertDetilCommand.Parameters.Add(New OleDbParameter("@workschemamonth_id", OleDbType.VarWChar, 100))
        dbInsertDetilCommand.Parameters.Add(New OleDbParameter("@workschemamonthdetail_date", OleDbType.DBTimeStamp, 4, "workschemamonthdetail_date"))
        dbInsertDetilCommand.Parameters.Add(New OleDbParameter("@workschemamonthdetail_code", OleDbType.VarWChar, 10, "workschemamonthdetail_code"))
        dbInsertDetilCommand.Parameters.Add(New OleDbParameter("@workschemamonthdetail_description", OleDbType.VarWChar, 400, "workschemamonthdetail_description"))
        dbInsertDetilCommand.Parameters.Add(New OleDbParameter("@workschemamonthdetail_createdate", OleDbType.DBTimeStamp, 8, "workschemamonthdetail_createdate"))
        dbInsertDetilCommand.Parameters.Add(New OleDbParameter("@workschemamonthdetail_modifyby", OleDbType.VarWChar, 40, "workschemamonthdetail_modifyby"))

        dbInsertDetilCommand.Parameters.Add(New OleDbParameter("@workschemamonthdetail_modifydate", OleDbType.DBTimeStamp, 8, "workschemamonthdetail_modifydate"))
        dbInsertDetilCommand.Parameters.Add(New OleDbParameter("@workschemamonthdetail_createby", OleDbType.VarWChar, 40, "workschemamonthdetail_createby"))
        dbInsertDetilCommand.Parameters.Add(New OleDbParameter("@company_id", OleDbType.VarWChar, 100, "company_id"))
        ' CStr turns the header key object into text for the VarWChar parameter.
        dbInsertDetilCommand.Parameters("@workschemamonth_id").Value = CStr(workschemamonth_id)

        Dim dbUpdateDetilCommand As New OleDb.OleDbCommand("gcMstWorkschemamonthdetail_Update", dbConn)
        dbUpdateDetilCommand.CommandType = CommandType.StoredProcedure
        dbUpdateDetilCommand.Parameters.Add(New OleDbParameter("@workschemamonthdetail_id", OleDbType.VarWChar, 100, "workschemamonthdetail_id"))
        dbUpdateDetilCommand.Parameters.Add(New OleDbParameter("@workschemamonth_id", OleDbType.VarWChar, 100))
        dbUpdateDetilCommand.Parameters.Add(New OleDbParameter("@workschemamonthdetail_date", OleDbType.DBTimeStamp, 4, "workschemamonthdetail_date"))
        dbUpdateDetilCommand.Parameters.Add(New OleDbParameter("@workschemamonthdetail_code", OleDbType.VarWChar, 10, "workschemamonthdetail_code"))
        dbUpdateDetilCommand.Parameters.Add(New OleDbParameter("@workschemamonthdetail_description", OleDbType.VarWChar, 400, "workschemamonthdetail_description"))
        dbUpdateDetilCommand.Parameters.Add(New OleDbParameter("@workschemamonthdetail_createdate", OleDbType.DBTimeStamp, 8, "workschemamonthdetail_createdate"))
        dbUpdateDetilCommand.Parameters.Add(New OleDbParameter("@workschemamonthdetail_modifyby", OleDbType.VarWChar, 40, "workschemamonthdetail_modifyby"))

        dbUpdateDetilCommand.Parameters.Add(New OleDbParameter("@workschemamonthdetail_modifydate", OleDbType.DBTimeStamp, 8, "workschemamonthdetail_modifydate"))
        dbUpdateDetilCommand.Parameters.Add(New OleDbParameter("@workschemamonthdetail_createby", OleDbType.VarWChar, 40, "workschemamonthdetail_createby"))
        dbUpdateDetilCommand.Parameters.Add(New OleDbParameter("@company_id", OleDbType.VarWChar, 100, "company_id"))
        dbUpdateDetilCommand.Parameters("@workschemamonth_id").Value = CStr(workschemamonth_id)

        Dim dbDeleteDetilCommand As New OleDb.OleDbCommand("gcMstWorkschemamonthdetail_Delete", dbConn)
        ' The delete command takes the same full column list as insert and update. The adapter
        ' fills these parameters from the deleted rows' values.
        dbDeleteDetilCommand.CommandType = CommandType.StoredProcedure
        dbDeleteDetilCommand.Parameters.Add(New OleDbParameter("@workschemamonthdetail_id", OleDbType.VarWChar, 100, "workschemamonthdetail_id"))
        dbDeleteDetilCommand.Parameters.Add(New OleDbParameter("@workschemamonth_id", OleDbType.VarWChar, 100))
        dbDeleteDetilCommand.Parameters.Add(New OleDbParameter("@workschemamonthdetail_date", OleDbType.DBTimeStamp, 4, "workschemamonthdetail_date"))
        dbDeleteDetilCommand.Parameters.Add(New OleDbParameter("@workschemamonthdetail_code", OleDbType.VarWChar, 10, "workschemamonthdetail_code"))
        dbDeleteDetilCommand.Parameters.Add(New OleDbParameter("@workschemamonthdetail_description", OleDbType.VarWChar, 400, "workschemamonthdetail_description"))
        dbDeleteDetilCommand.Parameters.Add(New OleDbParameter("@workschemamonthdetail_createdate", OleDbType.DBTimeStamp, 8, "workschemamonthdetail_createdate"))
        dbDeleteDetilCommand.Parameters.Add(New OleDbParameter("@workschemamonthdetail_modifyby", OleDbType.VarWChar, 40, "workschemamonthdetail_modifyby"))

        dbDeleteDetilCommand.Parameters.Add(New OleDbParameter("@workschemamonthdetail_modifydate", OleDbType.DBTimeStamp, 8, "workschemamonthdetail_modifydate"))
        dbDeleteDetilCommand.Parameters.Add(New OleDbParameter("@workschemamonthdetail_createby", OleDbType.VarWChar, 40, "workschemamonthdetail_createby"))
        dbDeleteDetilCommand.Parameters.Add(New OleDbParameter("@company_id", OleDbType.VarWChar, 100, "company_id"))

        dbDeleteDetilCommand.Parameters("@workschemamonth_id").Value = CStr(workschemamonth_id)
        dbInsertDetilCommand.Transaction = dbTrans
        dbUpdateDetilCommand.Transaction = dbTrans
        dbDeleteDetilCommand.Transaction = dbTrans
        Dim dbDataAdapter As New OleDb.OleDbDataAdapter
        ' With all three commands set, Update can handle rows in any state, including the Deleted
        ' rows left by RowDetilDelete.
        dbDataAdapter.UpdateCommand = dbUpdateDetilCommand
        dbDataAdapter.InsertCommand = dbInsertDetilCommand
        dbDataAdapter.DeleteCommand = dbDeleteDetilCommand
        Try
            ' No result is read back here. Accepting the detail changes is left to the caller.
            dbDataAdapter.Update(objTbl)
        Catch OleDbEx As OleDb.OleDbException
            Throw New Exception("Error Saving Data at " _
                & "Me.uiMstWorkSchemaMonth_SaveDetil(tbl_MstWorkschemamonthdetail_Changes)" & vbNewLine _
                & "OLE DB Error: " & OleDbEx.Message)
        Catch ex As Exception
            Throw New Exception("Error Saving Data at " _
                & "Me.uiMstWorkSchemaMonth_SaveDetil(tbl_MstWorkschemamonthdetail_Changes)" & vbNewLine _
                & ex.Message)
        End Try
        Return True
    End Function

    Private Function uiMstWorkSchemaMonth_Print() As Boolean
    End Function

    ''' <summary>
    ''' Deletes the list grid's current row after a Yes/No prompt. With no current row, nothing is
    ''' asked or deleted, but both delete events still fire.
    ''' </summary>
    Private Function uiMstWorkSchemaMonth_Delete() As Boolean
        Dim ansDel As String = ""
        Dim ansEvent As New Object
        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeDelete(ansEvent)
        Me.Cursor = Cursors.WaitCursor

        ' MessageBox returns a DialogResult. It is stored in a String and compared with
        ' MsgBoxResult.Yes, and both Yes values share the same number.
        If Not Me.DgvMstWorkschemamonth.CurrentRow Is Nothing Then
            ansDel = MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If ansDel = MsgBoxResult.Yes Then
                uiMstWorkSchemaMonth_DeleteRow(DgvMstWorkschemamonth.CurrentRow.Index)
            End If
        End If

        RaiseEvent FormAfterDelete(ansEvent)
        Me.Cursor = Cursors.Arrow

    End Function
    ''' <summary>
    ''' Deletes one header on the server by the key in the given grid row, then removes it from the
    ''' list page and opens a neighbouring row. The order of open and remove depends on where the
    ''' row sits, because removing first shifts every later index down by one.
    ''' </summary>
    Private Function uiMstWorkSchemaMonth_DeleteRow(ByVal rowIndex As Integer) As Boolean
        Dim dbConn As New OleDb.OleDbConnection(Me.DSN)
        Dim rowPosition As Integer
        Dim strTmp As String = DgvMstWorkschemamonth.Rows(rowIndex).Cells("workschemamonth_id").Value
        Try
            ' The server delete happens first. If it throws, the Catch shows the message and the
            ' local list is left untouched.
            wsDataset.uiMstworkschemamonth_DeleteRow(strTmp)
            ' With more than one row, a neighbour is opened so the detail tab does not keep
            ' showing the deleted record.
            If DgvMstWorkschemamonth.Rows.Count > 1 Then

                'FIRST if delete row in first order
                If rowIndex = 0 Then
                    ' Deleting the first row: row 1 is opened while row 0 still exists, so index 1
                    ' is still the next record. Row 0 is then removed.
                    rowPosition = rowIndex + 1
                    Call uiMstWorkSchemaMonth_OpenRow(rowPosition)
                    tbl_MstWorkschemamonth.Rows.Remove(tbl_MstWorkschemamonth.DefaultView(rowIndex).Row)

                    'LAST if delete row in last order
                ElseIf rowIndex = DgvMstWorkschemamonth.Rows.Count - 1 Then
                    ' Deleting the last row: the previous row is opened first. Its index is the
                    ' same before and after the removal.
                    rowPosition = rowIndex - 1
                    Call uiMstWorkSchemaMonth_OpenRow(rowPosition)
                    tbl_MstWorkschemamonth.Rows.Remove(tbl_MstWorkschemamonth.DefaultView(rowIndex).Row)

                Else
                    'MIDDLE if delete row in middle order
                    tbl_MstWorkschemamonth.Rows.Remove(tbl_MstWorkschemamonth.DefaultView(rowIndex).Row)
                    ' Deleting a middle row: after removal, the next record slides into rowIndex.
                    ' For example, deleting B from A, B, C opens C at index 1.
                    Call uiMstWorkSchemaMonth_OpenRow(rowIndex)
                End If
            Else
                ' Deleting the only row leaves nothing to open, so the edit table is emptied as
                ' well.
                tbl_MstWorkschemamonth_Temp.Clear()
                tbl_MstWorkschemamonth.Rows.Remove(tbl_MstWorkschemamonth.DefaultView(rowIndex).Row)
            End If

        Catch exOleDb As OleDb.OleDbException
            MessageBox.Show(exOleDb.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
        End Try
    End Function

    ''' <summary>
    ''' Opens a list row: reads its key, month and year from the grid cells, then loads the header
    ''' on a worker thread and the details from the service, with the loading form shown in between.
    ''' </summary>
    Private Function uiMstWorkSchemaMonth_OpenRow(ByVal rowIndex As Integer) As Boolean
        Dim dbConn As New OleDb.OleDbConnection(Me.DSN)
        Dim workschemamonth_id, workschemamonth_month, workschemamonth_type As String
        ' The year cell goes into workschemamonth_type, which is passed on as the year argument.
        workschemamonth_id = DgvMstWorkschemamonth.Rows(rowIndex).Cells("workschemamonth_id").Value
        workschemamonth_month = DgvMstWorkschemamonth.Rows(rowIndex).Cells("workschemamonth_month").Value
        workschemamonth_type = DgvMstWorkschemamonth.Rows(rowIndex).Cells("workschemamonth_year").Value
        Me.Cursor = Cursors.WaitCursor
        ' The month value, not the key, is passed to the event. A handler could change it before
        ' it is used below.
        RaiseEvent FormBeforeOpenRow(workschemamonth_month)

        ' Finally always hides the indicator, even when loading fails.
        fLoadingIndicator.Show()
        Try
            ' The header is loaded first, then the details. If the header fails, the exception
            ' skips the detail load entirely.
            Call uiMstWorkSchemaMonth_OpenRowMaster(workschemamonth_month, workschemamonth_type, workschemamonth_id, dbConn)
            Call uiMstWorkSchemaMonth_OpenRowDetil(workschemamonth_month, workschemamonth_type, workschemamonth_id, dbConn)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Master Work Schema: uiMstWorkSchemaMonth_OpenRow()", _
                MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            fLoadingIndicator.Hide()
        End Try

        RaiseEvent FormAfterOpenRow(workschemamonth_month)
        Me.Cursor = Cursors.Arrow

        Return True
    End Function
    ''' <summary>
    ''' Asks the service for a generated set of detail rows for a month, year and header, and binds
    ''' them to the detail grid. The replacement table has whatever schema the service returns; the
    ''' auto-increment settings made in NewData belong to the previous table object.
    ''' </summary>
    Private Function uiMstworkschemamonth_GetWorkschemaMonthNew(ByVal workschemamonth_month As String, ByVal workschemamonth_year As String, ByVal workschemamonth_id As String, ByVal dbConn As OleDb.OleDbConnection) As Boolean


        tbl_MstWorkschemamonthdetail.Clear()

        Dim ds As New DataSet

        fLoadingIndicator.SetMessage("Loading Open Data Master")
        fLoadingIndicator.Refresh()
        tbl_MstWorkschemamonthdetail.Clear()

        Try
            wsDataset.uiMstworkschemamonth_GetWorkschemaMonthNew(ds, workschemamonth_month, workschemamonth_year, workschemamonth_id)
            ' The detail table reference is swapped for the returned table, so the grid must be
            ' rebound on the next line. Any earlier reference still points to the old table.
            tbl_MstWorkschemamonthdetail = ds.Tables("tbl_MstWorkschemamonthdetail")
            DgvMstWorkschemamonthdetail.DataSource = tbl_MstWorkschemamonthdetail
        Catch ex As Exception
            Throw New Exception("Master Work Schema: uiMstworkschemamonth_GetWorkschemaMonthNew()" & vbNewLine & ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Loads a record's stored detail rows from the service into a new detail table and rebinds the
    ''' grid to it. Failures are re-raised with the method name for the caller to show.
    ''' </summary>
    Private Function uiMstWorkSchemaMonth_OpenRowDetil(ByVal workschemamonth_month As String, ByVal workschemamonth_year As String, ByVal workschemamonth_id As String, ByVal dbConn As OleDb.OleDbConnection) As Boolean


        tbl_MstWorkschemamonthdetail.Clear()

        Dim ds As New DataSet

        fLoadingIndicator.SetMessage("Loading Open Data Master")
        fLoadingIndicator.Refresh()
        tbl_MstWorkschemamonthdetail.Clear()

        Try
            wsDataset.uiMstworkschemamonth_OpenRowDetil(ds, workschemamonth_month, workschemamonth_year, workschemamonth_id)
            ' As in the generate call, the returned table replaces the field, and the grid is
            ' rebound to follow it.
            tbl_MstWorkschemamonthdetail = ds.Tables("tbl_MstWorkschemamonthdetail")
            DgvMstWorkschemamonthdetail.DataSource = tbl_MstWorkschemamonthdetail
        Catch ex As Exception
            Throw New Exception("Master Work Schema: uiMstWorkSchemaMonth_OpenRowDetil()" & vbNewLine & ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Requests generated details for the header in the edit controls, then loads the stored
    ''' details. The grid ends up bound to the table from the second call, because each call
    ''' replaces the detail table.
    ''' </summary>
    Private Function GenerateDetail() As Boolean
        Dim dbConn As New OleDb.OleDbConnection(Me.DSN)
        Dim workschemamonth_id, workschemamonth_month, workschemamonth_year As String
        ' Values come from the edit controls rather than the list grid, so this also works on a
        ' record that is not on the current list page.
        workschemamonth_id = obj_Workschemamonth_id.Text
        workschemamonth_month = obj_Workschemamonth_month.SelectedValue
        workschemamonth_year = obj_Workschemamonth_year.Text
        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeOpenRow(workschemamonth_id)

        Try
            ' Any error from either step is shown here and not passed on, so the caller always
            ' gets True.
            Call uiMstworkschemamonth_GetWorkschemaMonthNew(workschemamonth_month, workschemamonth_year, workschemamonth_id, dbConn)
            Call uiMstWorkSchemaMonth_OpenRowDetil(workschemamonth_month, workschemamonth_year, workschemamonth_id, dbConn)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Master Work Schema: uiMstWorkSchemaMonth_GenerateDetail()", _
                MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
        End Try

        ' Unlike OpenRow, the events here receive the header key.
        RaiseEvent FormAfterOpenRow(workschemamonth_id)
        Me.Cursor = Cursors.Arrow

        Return True
    End Function

    ''' <summary>
    ''' Fills a new detail table straight from the gcMstWorkSchemaMonth_Date stored procedure over
    ''' OLE DB, keyed by the header id. The data adapter opens and closes the connection itself when
    ''' it is closed.
    ''' </summary>
    Private Function GetWorkschemaMonthNew(ByVal workschemamonth_id As String, ByVal dbConn As OleDb.OleDbConnection) As Boolean
        Dim dbSelect As New OleDb.OleDbCommand("gcMstWorkSchemaMonth_Date", dbConn)
        dbSelect.Parameters.Add("@workschemamonth_id", OleDbType.VarChar)
        dbSelect.Parameters("@workschemamonth_id").Value = workschemamonth_id
        dbSelect.CommandType = CommandType.StoredProcedure

        ' The adapter is built around the select command, so Fill runs that procedure.
        Dim dbDataAdapter As New OleDb.OleDbDataAdapter(dbSelect)
        tbl_MstWorkschemamonthdetail.Clear()
        ' A fresh schema table receives the rows, and the grid is rebound to it after the fill.
        tbl_MstWorkschemamonthdetail = clsDataset.CreateTblMstWorkschemamonthdetail()
        Try
            dbDataAdapter.Fill(tbl_MstWorkschemamonthdetail)
            DgvMstWorkschemamonthdetail.DataSource = tbl_MstWorkschemamonthdetail
        Catch ex As Exception
            Throw New Exception("Master Work Schema: GetWorkschemaMonthNew()" & vbNewLine & ex.Message)
        End Try

    End Function

#Region "Class Function Declarations - Row Handlings"

    ''' <summary>
    ''' Adds a row through the detail table's binding manager, so it appears in the grid in the
    ''' Added state with the next auto-increment id.
    ''' </summary>
    Private Function uiMstWorkSchemaMonth_RowDetilAdd() As Boolean
        BindingContext(tbl_MstWorkschemamonthdetail).AddNew()
    End Function

    ''' <summary>
    ''' Removes the detail grid's current row. Removing a bound row deletes its DataRow, which
    ''' SaveDetil then sends to the delete procedure.
    ''' </summary>
    Private Function uiMstWorkSchemaMonth_RowDetilDelete() As Boolean
        Dim testNoRowErr As DataGridViewCell
        Dim errMsg As Exception
        Try
            ' SelectedCells(0) throws when no cell is selected. This Try is how an empty selection
            ' is detected, and the method then exits quietly.
            testNoRowErr = DgvMstWorkschemamonthdetail.SelectedCells(0)
        Catch errMsg
            Exit Function
        End Try

        If Not DgvMstWorkschemamonthdetail.CurrentRow Is Nothing Then
            If Not DgvMstWorkschemamonthdetail.CurrentRow.IsNewRow Then
                ' The new-row placeholder is excluded, because the grid cannot remove it.
                DgvMstWorkschemamonthdetail.Rows.Remove(DgvMstWorkschemamonthdetail.CurrentRow)

            End If
        End If

    End Function

#End Region

#Region "Class Function Declarations - Moving Records"

    ''' <summary>
    ''' Moves to the first list row. On the detail tab, unsaved edits are offered for saving first,
    ''' and the record is reloaded after the move.
    ''' </summary>
    Private Function uiMstWorkSchemaMonth_First() As Boolean
        Dim strHeaderMessage As String
        Dim strTrailerMessage As String
        Dim currentTab As Integer
        Dim Action As Boolean

        strHeaderMessage = "Data has been changed. " + vbCrLf
        strTrailerMessage = "Save data changes before move to first record ?"

        currentTab = ftabMain.SelectedIndex

        ' An empty list gives nothing to move to.
        If DgvMstWorkschemamonth.Rows.Count > 0 Then

            ' On the list tab nothing is open for editing, so the move goes ahead without a
            ' prompt.
            If currentTab = 1 Then
                If DATA_ISLOCKED Then
                    Action = True
                Else
                    Action = Me.uiMstWorkSchemaMonth_ConfirmSaveBeforeMove(strHeaderMessage & strTrailerMessage)
                End If
            Else
                Action = True
            End If

            If Action = True Then
                ' Column 1 is used because column 0 is the hidden key, and the grid cannot make a
                ' hidden cell current.
                DgvMstWorkschemamonth.CurrentCell = DgvMstWorkschemamonth.Item(1, 0)
                Me.uiMstWorkSchemaMonth_RefreshPosition()
            End If
        End If

    End Function

    ''' <summary>
    ''' Moves one row up, with the same save prompt as First. Nothing happens on row 0.
    ''' </summary>
    Private Function uiMstWorkSchemaMonth_Prev() As Boolean
        Dim strHeaderMessage As String
        Dim strTrailerMessage As String
        Dim currentTab As Integer
        Dim Action As Boolean

        strHeaderMessage = "Data has been changed. " + vbCrLf
        strTrailerMessage = "Save data changes before move to previous record ?"

        currentTab = ftabMain.SelectedIndex

        If DgvMstWorkschemamonth.Rows.Count > 0 Then

            If currentTab = 1 Then
                If DATA_ISLOCKED Then
                    Action = True
                Else
                    Action = Me.uiMstWorkSchemaMonth_ConfirmSaveBeforeMove(strHeaderMessage & strTrailerMessage)
                End If
            Else
                Action = True
            End If

            If Action = True Then
                ' This guard stops at the top row, so a save-and-move on row 0 saves but stays
                ' put.
                If DgvMstWorkschemamonth.CurrentCell.RowIndex > 0 Then
                    DgvMstWorkschemamonth.CurrentCell = DgvMstWorkschemamonth.Item(1, DgvMstWorkschemamonth.CurrentCell.RowIndex - 1)
                    Me.uiMstWorkSchemaMonth_RefreshPosition()
                End If
            End If
        End If

    End Function

    ''' <summary>
    ''' Moves one row down, with the same save prompt. Nothing happens on the last row.
    ''' </summary>
    Private Function uiMstWorkSchemaMonth_Next() As Boolean
        Dim strHeaderMessage As String
        Dim strTrailerMessage As String
        Dim currentTab As Integer
        Dim Action As Boolean

        strHeaderMessage = "Data has been changed. " + vbCrLf
        strTrailerMessage = "Save data changes before move to next record ?"

        currentTab = ftabMain.SelectedIndex

        If DgvMstWorkschemamonth.Rows.Count > 0 Then

            If currentTab = 1 Then
                If DATA_ISLOCKED Then
                    Action = True
                Else
                    Action = Me.uiMstWorkSchemaMonth_ConfirmSaveBeforeMove(strHeaderMessage & strTrailerMessage)
                End If
            Else
                Action = True
            End If

            If Action = True Then
                ' For example, with 5 rows and the current row at 4, 4 < 4 is false, so there is
                ' no move.
                If DgvMstWorkschemamonth.CurrentCell.RowIndex < DgvMstWorkschemamonth.Rows.Count - 1 Then
                    DgvMstWorkschemamonth.CurrentCell = DgvMstWorkschemamonth.Item(1, DgvMstWorkschemamonth.CurrentCell.RowIndex + 1)
                    Me.uiMstWorkSchemaMonth_RefreshPosition()
                End If
            End If
        End If

    End Function

    ''' <summary>
    ''' Moves to the last list row, with the same save prompt as the other moves.
    ''' </summary>
    Private Function uiMstWorkSchemaMonth_Last() As Boolean
        Dim strHeaderMessage As String
        Dim strTrailerMessage As String
        Dim currentTab As Integer
        Dim Action As Boolean

        strHeaderMessage = "Data has been changed. " + vbCrLf
        strTrailerMessage = "Save data changes before move to next record ?"

        currentTab = ftabMain.SelectedIndex

        If DgvMstWorkschemamonth.Rows.Count > 0 Then

            If currentTab = 1 Then
                If DATA_ISLOCKED Then
                    Action = True
                Else
                    Action = Me.uiMstWorkSchemaMonth_ConfirmSaveBeforeMove(strHeaderMessage & strTrailerMessage)
                End If
            Else
                Action = True
            End If

            If Action = True Then
                ' Column 1 again, because the key column is hidden.
                DgvMstWorkschemamonth.CurrentCell = DgvMstWorkschemamonth.Item(1, DgvMstWorkschemamonth.Rows.Count - 1)
                Me.uiMstWorkSchemaMonth_RefreshPosition()
            End If
        End If

    End Function

    ''' <summary>
    ''' Reloads the current list row into the edit tab, only when that tab is showing. On the list
    ''' tab the move just changes the selection.
    ''' </summary>
    Private Function uiMstWorkSchemaMonth_RefreshPosition() As Boolean
        Dim currentTab As Integer

        currentTab = ftabMain.SelectedIndex

        ' OpenRow reads the key from the current row, so this must run after the current cell has
        ' been moved.
        If currentTab = 1 Then
            uiMstWorkSchemaMonth_OpenRow(DgvMstWorkschemamonth.CurrentRow.Index)
        End If
    End Function
#End Region

    ''' <summary>
    ''' Decides whether a move may go ahead. It returns True when nothing changed, when the user
    ''' answers No, or when the save succeeds. It returns False when the user cancels or the save
    ''' fails. A Yes saves the header and details through SaveMaster and SaveDetil and then updates
    ''' the list page the same way Save does.
    ''' </summary>
    Private Function uiMstWorkSchemaMonth_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean
        Dim dbConn As New OleDb.OleDbConnection(Me.DSN)
        Dim dbTrans As OleDb.OleDbTransaction
        Dim hfPK As Integer
        Dim rowstatus As DataRowState
        Dim intCnt As Integer
        Dim savingResult As FormSaveResult
        Dim ans, dataHaschangesFromLoad As Boolean
        Dim tbl_MstWorkschemamonth_Temp_Changes, tbl_MstWorkschemamonthdetail_Changes As DataTable
        Dim obj_Workschemamonth_id As New Object
        Dim UserMsgBox As Windows.Forms.DialogResult

        ' ans starts as True, so any path that does not set it allows the move.
        ans = True
        dataHaschangesFromLoad = False

        Me.BindingContext(tbl_MstWorkschemamonth_Temp).EndCurrentEdit()
        Me.BindingContext(tbl_MstWorkschemamonthdetail).EndCurrentEdit()

        ' Change detection compares GetDataTableSize against the snapshot from NewData or
        ' OpenRowMaster. When both sizes match, the move goes ahead with no prompt and nothing is
        ' checked further.
        If (GetDataTableSize(tbl_MstWorkschemamonth_Temp) = tbl_MstWorkschemamonth_Temp_Size) And _
            (GetDataTableSize(tbl_MstWorkschemamonthdetail) = tbl_MstWorkschemamonthdetail_Size) Then
            dataHaschangesFromLoad = False
            Return True     ' nothing has changed dont save
        Else
            dataHaschangesFromLoad = True
        End If

        ' Because of the size check above, dataHaschangesFromLoad is always True at this point, so
        ' this block always runs.
        If Not (DgvMstWorkschemamonth.CurrentCell Is Nothing) Or (dataHaschangesFromLoad = True) Then

            '-- Get row RowState, row Key
            Me.BindingContext(tbl_MstWorkschemamonth_Temp).EndCurrentEdit()

            tbl_MstWorkschemamonth_Temp_Changes = tbl_MstWorkschemamonth_Temp.GetChanges()
            DgvMstWorkschemamonthdetail.EndEdit()
            Me.BindingContext(tbl_MstWorkschemamonthdetail).EndCurrentEdit()
            tbl_MstWorkschemamonthdetail_Changes = tbl_MstWorkschemamonthdetail.GetChanges()

            ' The sizes can differ even when no row is added, modified or deleted. Then GetChanges
            ' returns Nothing for both tables and the move goes ahead without a prompt.
            If Not (tbl_MstWorkschemamonth_Temp_Changes Is Nothing) Or Not (tbl_MstWorkschemamonthdetail_Changes Is Nothing) Then
                ' A Yes/No/Cancel box. Closing it with the window's close button returns Cancel,
                ' which blocks the move.
                UserMsgBox = MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Select Case UserMsgBox

                    Case Windows.Forms.DialogResult.Yes
                        '-- Begin Update
                        RaiseEvent FormBeforeSave(obj_Workschemamonth_id)

                        Try
                            ' The header state is captured before any AcceptChanges, for the same
                            ' reason as in Save.
                            rowstatus = tbl_MstWorkschemamonth_Temp.Rows(0).RowState
                            obj_Workschemamonth_id = tbl_MstWorkschemamonth_Temp.Rows(0)("workschemamonth_id")

                            If Not tbl_MstWorkschemamonth_Temp_Changes Is Nothing Then
                                ' The changed copy is written, and then the bound table is
                                ' accepted so its rows stop counting as changes.
                                ans = Me.uiMstWorkSchemaMonth_SaveMaster(dbConn, _
                                                                        dbTrans, obj_Workschemamonth_id, _
                                                                        tbl_MstWorkschemamonth_Temp_Changes, _
                                                                        rowstatus)
                                If Not ans Then Throw New Exception("Cannot Save Master Data")
                                tbl_MstWorkschemamonth_Temp.AcceptChanges()
                            End If

                            If Not tbl_MstWorkschemamonthdetail_Changes Is Nothing Then
                                'Update Foreign Key
                                For intCnt = 0 To tbl_MstWorkschemamonthdetail.Rows.Count - 1
                                    ' New detail rows get the header id, which SaveMaster may have
                                    ' just updated through its ByRef argument.
                                    If tbl_MstWorkschemamonthdetail.Rows(intCnt).RowState = DataRowState.Added Then
                                        tbl_MstWorkschemamonthdetail.Rows(intCnt)("workschemamonth_id") = obj_Workschemamonth_id
                                    End If
                                Next

                                ' The detail commands also take this id as a fixed parameter value
                                ' for every row.
                                ans = Me.uiMstWorkSchemaMonth_SaveDetil(dbConn, _
                                                                        dbTrans, obj_Workschemamonth_id, _
                                                                        tbl_MstWorkschemamonthdetail_Changes, _
                                                                        rowstatus)

                                If Not ans Then Throw New Exception("Cannot Save Detil Data")
                                tbl_MstWorkschemamonthdetail.AcceptChanges()
                            End If
                            '-- End Update
                            If rowstatus = DataRowState.Added Then
                                ' The list page is updated the same way as in Save: a new header
                                ' is appended, an edited one replaces the row at the current
                                ' binding position.
                                tbl_MstWorkschemamonth.Merge(tbl_MstWorkschemamonth_Temp)
                                Me.BindingContext(tbl_MstWorkschemamonth).Position = Me.BindingContext(tbl_MstWorkschemamonth).Count
                            ElseIf rowstatus = DataRowState.Modified Then
                                hfPK = Me.BindingContext(tbl_MstWorkschemamonth).Position
                                tbl_MstWorkschemamonth.Rows.Remove(tbl_MstWorkschemamonth.DefaultView(hfPK).Row)
                                tbl_MstWorkschemamonth.Merge(tbl_MstWorkschemamonth_Temp)
                                Me.BindingContext(tbl_MstWorkschemamonth).Position = Me.BindingContext(tbl_MstWorkschemamonth).Count
                            End If
                            savingResult = FormSaveResult.SaveSuccess
                            MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            ans = True
                        Catch ex As Exception
                            savingResult = FormSaveResult.SaveError
                            MessageBox.Show("Data Cannot Be Saved" & vbNewLine & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            ans = False
                        Finally
                        End Try
                        RaiseEvent FormAfterSave(obj_Workschemamonth_id, savingResult)
                    ' No leaves the edits in the tables and still allows the move. The next open
                    ' or new record then replaces them.
                    Case Windows.Forms.DialogResult.No
                        ans = True
                    ' Cancel returns False, so callers such as btnNew_Click and the move methods
                    ' stop.
                    Case Windows.Forms.DialogResult.Cancel
                        ans = False
                    ' A Yes/No/Cancel box never returns these three results, so ans keeps its
                    ' starting True for them.
                    Case Windows.Forms.DialogResult.Abort
                    Case Windows.Forms.DialogResult.Retry
                    Case Windows.Forms.DialogResult.Ignore
                End Select
            Else
                ans = True
            End If

        End If

        Return ans


    End Function

    ''' <summary>
    ''' Validation hook for btnSave_Click. True means an error was shown and the save is skipped.
    ''' The Try body returns False.
    ''' </summary>
    Private Function uiMstWorkSchemaMonth_FormError() As Boolean
        Try

            Return False
        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return True
        End Try
    End Function


#End Region

    ''' <summary>
    ''' One-time setup: year lists, browser parameters, lookup tables, page size, service URL,
    ''' layout, bindings, a blank record and the starting toolbar state. The lookups and the combo
    ''' binding are loaded only when the control runs as the browser's main control, or on its own
    ''' outside TransBrowser.
    ''' </summary>
    Private Sub uiMstWorkSchemaMonth_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The disabled tab page is removed, leaving the list tab at index 0 and the edit tab at
        ' index 1, which the rest of the form relies on.
        ftabMain.TabPages.Remove(ftabMain_Disabled)
        ' Each year combo lists five years, from two ahead down to two back.
        LoadYears(2, cmbYear)
        LoadYears(2, obj_Workschemamonth_year)
        ' Index 2 is the middle of the five entries, which is the current year.
        cmbYear.SelectedIndex = 2

        Dim objAL As New Microsoft.VisualBasic.Collection


        ' Under a browser host, PROGID and SESSIONID are read from the host's parameter string.
        ' Standalone, both stay empty.
        If Not Browser Is Nothing Then        ' If using TransBrowser
            objAL = GetParameterCollection(Parameter) ' get collection of parameters from browser
            _PROGID = GetValueFromParameter(objAL, "PROGID") ' search collection for PROGID named pair and retrieve current value
            _SESSIONID = GetValueFromParameter(objAL, "SESSIONID") ' same for sessionid 
        End If


        ' If using TransBrowser the variable _PROGID will be set
        ' If running standalone the variable _PROGID will be empty and so the user must select one before continuing
        DgvMstWorkschemamonth.DataSource = tbl_MstWorkschemamonth

        ' This same condition guards the lookups, the page size and the combo binding below, so
        ' other hosts get none of them.
        If (Not Browser Is Nothing And Me.Name = "MainControl") Or (Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then


            MergeProgramSetting(_PROGID)

            ' Both month combos are filled from the Month_name rows, with general_code as the
            ' value and general_name as the text.
            DataFillFromCache(tbl_MstMonth, "gcMstGeneral_Select", "general_type = 'Month_name'", "")
            ComboLink(cmbMonth, "general_code", "general_name", tbl_MstMonth, True)
            DataFillFromCache(tbl_MstMonth, "gcMstGeneral_Select", "general_type = 'Month_name'", "")
            ComboLink(obj_Workschemamonth_month, "general_code", "general_name", tbl_MstMonth, True)
            ' Preselects the current month by its number, which works when the general_code values
            ' are month numbers.
            cmbMonth.SelectedValue = Month(Now)

            ' Day codes for the detail Code column. They are bound to the grid at the end of Load.
            DataFillFromCache(tbl_MstCode, "gcMstGeneral_Select", "general_type = 'Day_code'", "")

        End If

        FormatToolbarList()

        If (Not Browser Is Nothing And Me.Name = "MainControl") Or (Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then
        
            ' Page holds the rows per page from the program settings and is copied into bnrow,
            ' which Retrieve reads back.
            Page = GetSetting("page")

        End If

        bnrow.Text = Page

        ' The service URL must be set before any save, delete or detail load goes through
        ' wsDataset.
        wsDataset.Url = ServiceUrl

        ' The grids must be formatted before NewData, which binds the detail grid to its data.
        InitLayoutUI()
        ' Stop then Start binds the edit controls to the header table, and NewData then gives them
        ' a row to show.
        BindingStop()
        BindingStart()
        ' The form opens on an empty Added record, whose size snapshot makes a later move prompt
        ' only after real edits.
        uiMstWorkSchemaMonth_NewData()

        tbtnSave.Enabled = False
        tbtnDel.Enabled = False
        tbtnLoad.Enabled = True
        tbtnRowAdd.Enabled = False
        tbtnRowDel.Enabled = False
        tbtnQuery.Enabled = True

        If (Not Browser Is Nothing And Me.Name = "MainControl") Or (Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then
            ' Attaches the day codes to the Code column. Both field arguments name general_name,
            ' so the stored code is the same text that is displayed.
            CreateDataGridViewComboBinding(DgvMstWorkschemamonthdetail, "workschemamonthdetail_code", "general_name", "general_name", tbl_MstCode)
        End If
    End Sub
    ''' <summary>
    ''' Enables the page buttons from the current page and the total page count. For example, page 1
    ''' of 5 enables Next and Last and disables Previous and First; page 5 of 5 disables Next and
    ''' Last.
    ''' </summary>
    Private Function FormatToolbarList() As Boolean
        bnList.Visible = True
        bnpage.Enabled = True
        bntotalPages.Enabled = True
        bnRefresh.Enabled = True
        ' A page number of 0 is corrected to 1 before the comparisons.
        If bnList.Items("bnpage").Text = 0 Then
            bnList.Items("bnpage").Text = 1
        End If
        ' Both texts go through CInt, so an empty or non-numeric total page count raises an
        ' exception here.
        If CInt(bntotalPages.Text) = CInt(bnpage.Text) Then
            bnMoveLastItem.Enabled = False
            bnMoveNextItem.Enabled = False
            bnMoveLastItem.Enabled = False
        Else
            bnMoveLastItem.Enabled = True
            bnMoveNextItem.Enabled = True
            bnMoveLastItem.Enabled = True
        End If

        ' Back navigation is enabled only above page 1.
        If CInt(bnpage.Text) > 1 Then
            bnMovePreviousItem.Enabled = True
            bnMoveFirstItem.Enabled = True
        Else
            bnMovePreviousItem.Enabled = False
            bnMoveFirstItem.Enabled = False

        End If
    End Function

    ''' <summary>
    ''' Switches toolbar state with the tab. The list tab allows load and query; the edit tab allows
    ''' save and delete and opens a record.
    ''' </summary>
    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged
        Select Case ftabMain.SelectedIndex
            ' List tab: editing buttons are off. The tab colours swap so the active page is
            ' lighter.
            Case 0
                tbtnSave.Enabled = False
                tbtnDel.Enabled = False
                tbtnLoad.Enabled = True
                tbtnQuery.Enabled = True
                tbtnRowAdd.Enabled = False
                tbtnRowDel.Enabled = False
                ftabMain.TabPages.Item(0).BackColor = Color.WhiteSmoke
                ftabMain.TabPages.Item(1).BackColor = Color.Gainsboro


            ' Edit tab: the selected list row is opened, or, when the list has no current row, a
            ' blank record is created.
            Case 1
                tbtnSave.Enabled = True
                tbtnDel.Enabled = True
                tbtnLoad.Enabled = False
                tbtnQuery.Enabled = False
                tbtnRowAdd.Enabled = False
                tbtnRowDel.Enabled = False
                ftabMain.TabPages.Item(0).BackColor = Color.Gainsboro
                ftabMain.TabPages.Item(1).BackColor = Color.WhiteSmoke

                ' Entering the tab by any means, whether a double-click, the New button or a tab
                ' click, reloads the record from the server.
                If Not DgvMstWorkschemamonth.CurrentRow Is Nothing Then
                    uiMstWorkSchemaMonth_OpenRow(DgvMstWorkschemamonth.CurrentRow.Index)
                Else
                    uiMstWorkSchemaMonth_NewData()
                End If


        End Select

    End Sub

    Private Sub ftabMain_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles ftabMain.Selecting
        Select Case ftabMain.SelectedIndex
            Case 0

            Case 1

        End Select

    End Sub

    ''' <summary>
    ''' Opens the double-clicked row by switching to the edit tab, whose handler loads it.
    ''' </summary>
    Private Sub DgvMstWorkschemamonth_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstWorkschemamonth.CellDoubleClick
        ' Header cells report index -1, so clicks on column or row headers are ignored.
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then Exit Sub
        If Not Me.DgvMstWorkschemamonth.CurrentRow Is Nothing Then
            ftabMain.SelectedIndex = 1
        End If
    End Sub
    ''' <summary>
    ''' Fills a combo with years from the current year plus years down to the current year minus
    ''' years, newest first. For example, with years = 2 and current year Y the items are Y+2, Y+1,
    ''' Y, Y-1, Y-2.
    ''' </summary>
    Private Sub LoadYears(ByVal years As Integer, ByVal cmb As ComboBox)

        Dim d As Date = Now
        Dim _YearsFrom As Integer
        Dim _YearsTo As Integer
        ' _YearsFrom is the later year, because the loop below counts down with Step -1.
        _YearsFrom = Year(Now) + years
        _YearsTo = Year(Now) - years

        For y As Integer = _YearsFrom To _YearsTo Step -1

            cmb.Items.Add(y)

        Next

    End Sub

    ''' <summary>
    ''' Saves the current header, then asks the service to generate and load its detail rows.
    ''' Generating runs whether or not the save succeeded.
    ''' </summary>
    Private Sub btnGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGenerate.Click
        ' The save goes through the button handler, so the FormError check and the base button
        ' logic also run.
        Call btnSave_Click()

        ' GenerateDetail reads the header id from the edit control. After a new record is saved,
        ' that control shows the id the save reloaded into the header table.
        GenerateDetail()
    End Sub


    ''' <summary>
    ''' The Generate button is shown only after a year is picked in the edit form.
    ''' </summary>
    Private Sub obj_Workschemamonth_year_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles obj_Workschemamonth_year.SelectedIndexChanged
        btnGenerate.Visible = True
    End Sub

    ''' <summary>
    ''' Results passed back by the worker thread. OpenRowMaster resets mdataset and finish before
    ''' each start and polls finish until receiveThread sets it.
    ''' </summary>
    Private mdataset As DataSet
    Private worker As Boolean = True
    Private finish As Boolean = False

    ''' <summary>
    ''' Called by the worker object, which receives Me, to hand over the loaded DataSet and its
    ''' status flags.
    ''' </summary>
    Public Sub receiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        mdataset = mds
        finish = mfinish
        worker = mworker

    End Sub

    ''' <summary>
    ''' Fetches the record's header through clsThread_OpenRowWorkSchemaMonth on a worker thread, waits until
    ''' receiveThread reports it, and loads it into tbl_MstWorkschemamonth_Temp as the unchanged state.
    ''' </summary>
    Private Function uiMstWorkSchemaMonth_OpenRowMaster(ByVal month As String, ByVal year As String, ByVal id As String, ByVal dbConn As OleDb.OleDbConnection) As Boolean
        ' The DataSet and finish flag are reset first, so a leftover True from an earlier open
        ' cannot end the wait early.
        mdataset = New DataSet
        finish = False
        ' The worker receives the record's month, year and id, the service address, the channel,
        ' proxy details, the user's credentials and this form.
        objThreadClass = New clsThread_OpenRowWorkSchemaMonth(month, year, id, mdataset, ServiceUrl, Me, _CHANNEL, proxy, proxyip, proxyport, UserName, UserPassword)
        objNewThread = New System.Threading.Thread(AddressOf objThreadClass.StartThreadOpenRowMaster)
        objNewThread.Start()
        ' The wait ends only when receiveThread sets finish. DoEvents keeps the form painting and
        ' handling input meanwhile, so other clicks can run during the wait.
        While Not finish
            Application.DoEvents()
            System.Threading.Thread.Sleep(10)
        End While
        ' A missing DataSet, or one with no tables, is turned into an error. OpenRow shows it and
        ' skips the detail load.
        If mdataset Is Nothing OrElse mdataset.Tables.Count = 0 Then
            Throw New Exception("Cannot open record " & id)
        End If
        ' The header is cleared and merged, not replaced, so the edit control bindings stay
        ' attached. AcceptChanges then marks the loaded row as unchanged.
        tbl_MstWorkschemamonth_Temp.Clear()
        tbl_MstWorkschemamonth_Temp.Merge(mdataset.Tables(0))
        tbl_MstWorkschemamonth_Temp.AcceptChanges()
        tbl_MstWorkschemamonth_Temp_Size = clsUtil.GetDataTableSize(tbl_MstWorkschemamonth_Temp)
        Return True
    End Function

    ''' <summary>
    ''' Moves to the next list page. The button is disabled while loading and re-enabled in Finally,
    ''' even on the early exit or an error.
    ''' </summary>
    Private Sub bnMoveNextItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveNextItem.Click

        bnMoveNextItem.Enabled = False
        Try
            ' The page never goes past the total page count. Non-numeric texts throw and are
            ' ignored by the empty Catch.
            If CInt(bnpage.Text) >= CInt(bntotalPages.Text) Then Exit Sub
            bnpage.Text = CInt(bnpage.Text) + 1

            uiMstWorkSchemaMonth_Retrieve()
        Catch ex As Exception
        Finally
            bnMoveNextItem.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Moves to the previous list page and stops at page 1, with the same disable and re-enable
    ''' around the load.
    ''' </summary>
    Private Sub bnMovePreviousItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMovePreviousItem.Click

        bnMovePreviousItem.Enabled = False
        Try

            If CInt(bnpage.Text) <= 1 Then Exit Sub
            bnpage.Text = CInt(bnpage.Text) - 1

            uiMstWorkSchemaMonth_Retrieve()

        Catch ex As Exception
        Finally
            bnMovePreviousItem.Enabled = True
        End Try

    End Sub

    ''' <summary>
    ''' Jumps to the last page by copying the total page count into the page box, then reloads.
    ''' </summary>
    Private Sub bnMoveLastItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveLastItem.Click
        bnMoveLastItem.Enabled = False
        Try
            bnpage.Text = CInt(bntotalPages.Text)

            uiMstWorkSchemaMonth_Retrieve()
        Catch ex As Exception
        Finally
            bnMoveLastItem.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Jumps back to page 1 and reloads.
    ''' </summary>
    Private Sub bnMoveFirstItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveFirstItem.Click

        bnMoveFirstItem.Enabled = False
        Try
            bnpage.Text = 1

            uiMstWorkSchemaMonth_Retrieve()
        Catch ex As Exception
        Finally
            bnMoveFirstItem.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the current page with the current filter and page size.
    ''' </summary>
    Private Sub bnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnRefresh.Click

        uiMstWorkSchemaMonth_Retrieve()
    End Sub

    ''' <summary>
    ''' Handling DataError, even with an empty body, stops the grid from showing its default error
    ''' dialog for cell values it cannot format or parse.
    ''' </summary>
    Private Sub DgvMstWorkschemamonthdetail_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DgvMstWorkschemamonthdetail.DataError

    End Sub
End Class
