' Maintains PKP master records with a paged list tab (index 0) bound to tbl_MstPkp and a
' data-entry tab (index 1) whose text boxes are bound to the one-record buffer tbl_MstPkp_Temp,
' plus a detail grid on tbl_MstPkpdetail. Toolbar overrides route to the uiMstPkp_* routines.
' Retrieve fills a page through DataFillPage, OpenRow loads one record on a worker thread, and
' Save sends changed header rows to the wsHRMSdtl web service. Navigation, New and tab switches
' first call uiMstPkp_ConfirmSaveBeforeMove, which compares the buffers against sizes recorded
' when they were last reset. A Yes answer there saves through OLE DB stored procedures in a
' transaction. After a save of an added or modified record, the buffer is merged into the list
' table so the grid shows it without a reload.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports System.DBNull
Imports System.Math




Public Class uiMstPkp
#Region "Deklarasi Variable program & Property Internal"

    ''' <summary>
    ''' Used as the caption of every message box this form shows.
    ''' </summary>
    Private Const mUiName As String = "Master PKP"
    Private Const SHOW_SAVE_CONFIRMATION As Boolean = True

    ''' <summary>
    ''' Raised around opening, saving, starting and deleting a record, so handlers can hook into
    ''' each of those steps.
    ''' </summary>
    Private Event FormBeforeOpenRow(ByRef id As Object)
    Private Event FormAfterOpenRow(ByRef id As Object)
    Private Event FormBeforeSave(ByRef id As Object)
    Private Event FormAfterSave(ByRef id As Object, ByVal result As uiBase.FormSaveResult)
    Private Event FormBeforeNew()
    Private Event FormBeforeDelete(ByRef id As Object)
    Private Event FormAfterDelete(ByRef id As Object)

    ''' <summary>
    ''' Kept in step with the search panel's visibility by btnQuery_Click.
    ''' </summary>
    Dim FILTER_QUERY_MODE As Boolean
    ''' <summary>
    ''' When True, the four navigation routines move straight away and never ask to save pending
    ''' changes.
    ''' </summary>
    Dim DATA_ISLOCKED As Boolean
    ''' <summary>
    ''' Shows error icons next to fields rejected by uiMstPkp_FormError; it is cleared on load and
    ''' whenever a new record is started.
    ''' </summary>
    Dim objFormError As New ErrorProvider
    ''' <summary>
    ''' Baseline sizes from clsUtil.GetDataTableSize, taken right after the buffers are reset.
    ''' uiMstPkp_ConfirmSaveBeforeMove compares against them to catch added or removed rows that
    ''' GetChanges(Modified) does not report.
    ''' </summary>
    Dim tbl_MstPkp_Temp_Size As Long
    Dim tbl_MstPkpdetail_Size As Long
    ''' <summary>
    ''' tbl_MstPkp holds the current list page, and tbl_MstPkp_Temp is the single-record edit
    ''' buffer. Keeping them apart means edits on the data tab never touch the list until a save
    ''' merges the buffer back.
    ''' </summary>
    Dim tbl_MstPkp As DataTable = clsDataset.CreateTblMstPkp
    Dim tbl_MstPkp_Temp As DataTable = clsDataset.CreateTblMstPkp
    ''' <summary>
    ''' Replaced with a fresh table by uiMstPkp_NewData, so any reference to the old object stops
    ''' tracking the grid after that call.
    ''' </summary>
    Dim tbl_MstPkpdetail As DataTable = clsDataset.CreateTblMstPkpdetail
    ''' <summary>
    ''' Web service proxy for paging saves and deletes; its Url is set in uiMstPkp_Load before any
    ''' call is made.
    ''' </summary>
    Friend wsDataset As New wsHRMSdtl.wsHRMSdtl
    ''' <summary>
    ''' Shown while uiMstPkp_OpenRow waits for a record and hidden in its Finally block.
    ''' </summary>
    Public WithEvents fLoadingIndicator As New frmLoading
    ''' <summary>
    ''' Rows per page. It is loaded from the "page" setting or from bnrow, and it is also the
    ''' divisor when computing the total page count.
    ''' </summary>
    Friend Page As Integer
    Dim bolcancelnewdialog As Boolean = True
    Dim bolconfirmsavebeforemove As Boolean = True

    ''' <summary>
    ''' Created anew for each record opened; the thread runs
    ''' clsThread_OpenRowPKP.StartThreadOpenRowMaster.
    ''' </summary>
    Private objThreadClass As clsThread_OpenRowPKP
    Private objNewThread As System.Threading.Thread
    ''' <summary>
    ''' Written by receiveThread. uiMstPkp_OpenRowMaster polls finish and then reads mdataset.
    ''' </summary>
    Private mdataset As DataSet
    Private worker As Boolean = True
    Private finish As Boolean = False

    ''' <summary>
    ''' Filled from the host's parameter collection in uiMstPkp_Load, but only when Browser is set.
    ''' _CHANNEL is not read from the parameters; it is passed to DataFillPage and to the open-row
    ''' thread exactly as initialised.
    ''' </summary>
    Private _PROGID As String = ""
    Private _SESSIONID As String = ""
    Private _Company As String = "BR"
    Private _CHANNEL As String = "BR"
    Private _Company_CANBE_CHANGED As Boolean = False
    Private _Company_CANBE_BROWSED As Boolean = False

#End Region

    ''' <summary>
    ''' Toggles the search panel and mirrors its visibility in both FILTER_QUERY_MODE and the Query
    ''' button's check state.
    ''' </summary>
    Public Overrides Function btnQuery_Click() As Boolean
        PnlDfSearch.Visible = Not PnlDfSearch.Visible
        If PnlDfSearch.Visible Then
            Me.FILTER_QUERY_MODE = True
            tbtnQuery.CheckState = CheckState.Checked
        Else
            Me.FILTER_QUERY_MODE = False
            tbtnQuery.CheckState = CheckState.Unchecked
        End If

        Return MyBase.btnQuery_Click()
    End Function

    ''' <summary>
    ''' Starts a blank record on the data tab. Returns without calling the base class when the user
    ''' cancels the save prompt or the prompted save fails.
    ''' </summary>
    Public Overrides Function btnNew_Click() As Boolean

        Dim id As String
        Dim confirm As Boolean

        Me.Cursor = Cursors.WaitCursor

        ' Setting the index raises the tab-change handlers, which open the current grid row or
        ' start a new record. The blank record below then replaces whatever they loaded.
        If Me.ftabMain.SelectedIndex = 0 Then
            Me.ftabMain.SelectedIndex = 1

        Else
            id = "Data has been changed. " & vbCrLf & _
           "Save data changes ?"
            ' False means Cancel or a failed save, so the current record stays and the cursor is
            ' restored before leaving.
            confirm = Me.uiMstPkp_ConfirmSaveBeforeMove(id)
            If Not confirm Then

                Me.Cursor = Cursors.Arrow
                Exit Function
            End If
        End If

        ' Row add and delete buttons stay off for a new record, which matches what the tab-change
        ' handler sets on the data tab.
        Me.uiMstPkp_NewData()
        Me.tbtnRowAdd.Enabled = False
        Me.tbtnRowDel.Enabled = False
        Me.Cursor = Cursors.Arrow

        Return MyBase.btnNew_Click()
    End Function
    ''' <summary>
    ''' Reloads the list page shown in bnpage using the current search settings.
    ''' </summary>
    Public Overrides Function btnLoad_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstPkp_Retrieve()
        Me.Cursor = Cursors.Arrow

        Return MyBase.btnLoad_Click()

    End Function

    Public Overrides Function btnSave_Click() As Boolean

        ' On any validation failure, the method returns True without saving and without calling
        ' the base handler.
        If Me.uiMstPkp_FormError() Then
            Return True
        End If

        Me.Cursor = Cursors.WaitCursor
        uiMstPkp_Save()
        Me.Cursor = Cursors.Arrow

        Return MyBase.btnSave_Click()
    End Function
    Public Overrides Function btnPrint_Click() As Boolean

        Me.Cursor = Cursors.WaitCursor
        uiMstPkp_Print()
        Me.Cursor = Cursors.Arrow

        Return MyBase.btnPrint_Click()
    End Function

    ''' <summary>
    ''' Deletes the record under the grid's current row on the server, then opens a neighbouring
    ''' row.
    ''' </summary>
    Public Overrides Function btnDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstPkp_Delete() 'Call delete row in datagridview
        Me.Cursor = Cursors.Arrow

        Return MyBase.btnDel_Click()
    End Function

    Public Overrides Function btnRowAdd_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstPkp_RowDetilAdd()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnRowDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstPkp_RowDetilDelete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnFirst_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstPkp_First()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()

    End Function
    Public Overrides Function btnPrev_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstPkp_Prev()
        Me.Cursor = Cursors.Arrow

        Return MyBase.btnPrev_Click
    End Function
    Public Overrides Function btnNext_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstPkp_Next()
        Me.Cursor = Cursors.Arrow

        Return MyBase.btnNext_Click
    End Function
    Public Overrides Function btnLast_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstPkp_Last()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLast_Click
    End Function

    ''' <summary>
    ''' Builds the list grid's fixed columns from scratch. With AutoGenerateColumns off, only these
    ''' columns appear even though the bound table may carry more, such as the "rows" count.
    ''' </summary>
    Private Function FormatDgvMstPkp(ByRef objDgv As DataGridView) As Boolean
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "pkp_modifydate", "pkp_modifydate", "pkp_modifydate", 100)
        'Format datagridview -- header
        objDgv.Columns.Clear()
        ' Clearing first lets this method run more than once without duplicating columns.
        objDgv.Columns.AddRange( _
                                        Me.CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "pkp_id", "ID", "pkp_id", 100), _
                                        Me.CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "pkp_name", "Name", "pkp_name", 100), _
                                        Me.CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "pkp_description", "Description", "pkp_description", 100), _
                                        Me.CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "pkp_min", "Min", "pkp_min", 100), _
                                        Me.CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "pkp_max", "Max", "pkp_max", 100), _
                                        Me.CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "pkp_percentage", "Percentage", "pkp_percentage", 100), _
                                        Me.CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "pkp_amount", "Amount", "pkp_amount", 100), _
                                        Me.CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "pkp_createby", "Create By", "pkp_createby", 100), _
                                        Me.CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "pkp_createdate", "Create Date", "pkp_createdate", 100), _
                                        Me.CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "pkp_modifyby", "Modify By", "pkp_modifyby", 100), _
                                        Me.CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "pkp_modifydate", "Modify Date", "pkp_modifydate", 100) _
                                        )
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False
        objDgv.AutoGenerateColumns = False
        ' The list is browse-only; records are edited through the bound text boxes on the data
        ' tab.
        objDgv.ReadOnly = True
        objDgv.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        ' Refresh, print and preview are switched off here; uiMstPkp_Print has no body.
        Me.tbtnRefresh.Enabled = False

        Me.tbtnPrintPreview.Enabled = False
        Me.tbtnPrint.Enabled = False
    End Function
    ''' <summary>
    ''' Sets toolbar captions, anchoring and docking, hides the search panel and formats the list
    ''' grid. Called once from uiMstPkp_Load.
    ''' </summary>
    Private Function InitLayoutUI() As Boolean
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

        'ANCHOR di Form Data
        ftabMain.Anchor = AnchorStyles.Bottom
        ' AnchorStyles values are distinct bit flags (Top 1, Bottom 2, Left 4, Right 8), so adding
        ' each once works like Or: 2+1+8+4 = 15, anchoring all four edges. Adding any flag twice
        ' would produce a wrong value.
        ftabMain.Anchor += AnchorStyles.Top
        ftabMain.Anchor += AnchorStyles.Right
        ftabMain.Anchor += AnchorStyles.Left

        'ANCHOR di Sub Form
        ftabDataDetil.Anchor = AnchorStyles.Bottom
        ftabDataDetil.Anchor += AnchorStyles.Top
        ftabDataDetil.Anchor += AnchorStyles.Right
        ftabDataDetil.Anchor += AnchorStyles.Left

        'Form Data - Warna Background
        ftabMain.TabPages(1).BackColor = Color.Gainsboro

        '---PANEL DF - LIST - Search criteria 
        'Move Down the Criteria Panel
        PnlDfSearch.Dock = DockStyle.Top
        ' The search panel starts hidden; btnQuery_Click toggles it.
        PnlDfSearch.Visible = False

        '-DATAGRIDVIEW 
        PnlDfMain.Dock = DockStyle.Fill
        DgvMstPkp.Dock = DockStyle.Fill
        'Format datagridview header
        Me.FormatDgvMstPkp(DgvMstPkp)

        ' The row buttons are made visible here, but their Enabled state is set separately by
        ' load, new-record and tab-change code.
        Me.tbtnRowAdd.Visible = True
        Me.tbtnRowDel.Visible = True
        Me.ToolStripSeparator4.Visible = True
    End Function
    ''' <summary>
    ''' Clears any existing bindings so BindingStart can add them again. WinForms throws if a second
    ''' binding is added for the same Text property.
    ''' </summary>
    Private Function BindingStop() As Boolean
        'Header
        obj_Pkp_id.DataBindings.Clear()
        obj_Company_id.DataBindings.Clear()
        obj_Pkp_name.DataBindings.Clear()
        obj_Pkp_description.DataBindings.Clear()
        obj_Pkp_min.DataBindings.Clear()
        obj_Pkp_max.DataBindings.Clear()
        obj_Pkp_percentage.DataBindings.Clear()
        obj_Pkp_amount.DataBindings.Clear()
        obj_Pkp_createby.DataBindings.Clear()
        obj_Pkp_createdate.DataBindings.Clear()
        obj_Pkp_modifyby.DataBindings.Clear()
        obj_Pkp_modifydate.DataBindings.Clear()

        Return True
    End Function
    ''' <summary>
    ''' Binds every header field to tbl_MstPkp_Temp through the form's BindingContext. The currency
    ''' manager for that table therefore decides which row the text boxes show, and its AddNew in
    ''' uiMstPkp_NewData produces the blank record.
    ''' </summary>
    Private Function BindingStart() As Boolean
        'Binding Object With DataSource
        obj_Pkp_id.DataBindings.Add(New System.Windows.Forms.Binding("Text", tbl_MstPkp_Temp, "pkp_id"))
        obj_Company_id.DataBindings.Add(New System.Windows.Forms.Binding("Text", tbl_MstPkp_Temp, "company_id"))
        obj_Pkp_name.DataBindings.Add(New System.Windows.Forms.Binding("Text", tbl_MstPkp_Temp, "pkp_name"))
        obj_Pkp_description.DataBindings.Add(New System.Windows.Forms.Binding("Text", tbl_MstPkp_Temp, "pkp_description"))
        obj_Pkp_min.DataBindings.Add(New System.Windows.Forms.Binding("Text", tbl_MstPkp_Temp, "pkp_min"))
        obj_Pkp_max.DataBindings.Add(New System.Windows.Forms.Binding("Text", tbl_MstPkp_Temp, "pkp_max"))
        obj_Pkp_percentage.DataBindings.Add(New System.Windows.Forms.Binding("Text", tbl_MstPkp_Temp, "pkp_percentage"))
        obj_Pkp_amount.DataBindings.Add(New System.Windows.Forms.Binding("Text", tbl_MstPkp_Temp, "pkp_amount"))
        obj_Pkp_createby.DataBindings.Add(New System.Windows.Forms.Binding("Text", tbl_MstPkp_Temp, "pkp_createby"))
        obj_Pkp_createdate.DataBindings.Add(New System.Windows.Forms.Binding("Text", tbl_MstPkp_Temp, "pkp_createdate"))
        obj_Pkp_modifyby.DataBindings.Add(New System.Windows.Forms.Binding("Text", tbl_MstPkp_Temp, "pkp_modifyby"))
        obj_Pkp_modifydate.DataBindings.Add(New System.Windows.Forms.Binding("Text", tbl_MstPkp_Temp, "pkp_modifydate"))

        Return True
    End Function
    ''' <summary>
    ''' Resets the header buffer to one blank row and the detail grid to an empty table. It then
    ''' records both sizes as the new "unchanged" baseline.
    ''' </summary>
    Private Function uiMstPkp_NewData() As Boolean
        RaiseEvent FormBeforeNew()
        tbl_MstPkp_Temp.Clear()   'tabel header ----> colek ( tbl_MstPkp_Temp )
        Me.objFormError.Clear()

        'TABEL COLOK DETAIL DATA GRID VIEW (tabel dibawahnya)
        '==================================================================
        tbl_MstPkpdetail.Clear()

        ' A new table object needs a new currency manager, so the grid is re-pointed to it below.
        ' Later BindingContext(tbl_MstPkpdetail) calls then refer to this object.
        tbl_MstPkpdetail = clsDataset.CreateTblMstPkpdetail

        ' New detail rows default to a pkp_id of 0 until a header key exists.
        tbl_MstPkpdetail.Columns("pkp_id").DefaultValue = 0

        tbl_MstPkpdetail.Columns("pkpdetail_line").DefaultValue = DBNull.Value
        ' Line numbers are generated as 10, 20, 30 and so on for each new detail row, leaving gaps
        ' for rows inserted between them.
        tbl_MstPkpdetail.Columns("pkpdetail_line").AutoIncrement = True
        tbl_MstPkpdetail.Columns("pkpdetail_line").AutoIncrementSeed = 10
        tbl_MstPkpdetail.Columns("pkpdetail_line").AutoIncrementStep = 10

        'Set data grid view data source -----> tabel dibawahnya

        Me.DgvMstPkpdetail.DataSource = tbl_MstPkpdetail


        '==================================================================

        Me.BindingContext(tbl_MstPkp_Temp).EndCurrentEdit()
        ' AddNew appends a blank Added row to the header buffer, and EndCurrentEdit commits it
        ' into the table so it counts in the size and in GetChanges.
        Try
            Me.BindingContext(tbl_MstPkp_Temp).AddNew()
            Me.BindingContext(tbl_MstPkp_Temp).EndCurrentEdit
            Me.BindingContext(tbl_MstPkpdetail).EndCurrentEdit()

            'Size of data table after add new record
            Me.tbl_MstPkp_Temp_Size = clsUtil.GetDataTableSize(tbl_MstPkp_Temp)
            Me.tbl_MstPkpdetail_Size = clsUtil.GetDataTableSize(tbl_MstPkpdetail)

        Catch ex As Exception
            ' Only the exception's Source is shown, not its message.
            MessageBox.Show(ex.Source)

        End Try
    End Function

    ''' <summary>
    ''' Fills tbl_MstPkp with one page from the "gcMstPkp_SelectWS" procedure via DataFillPage,
    ''' optionally filtered by the search panel. It then sets the total-page label and refreshes the
    ''' pager buttons. Any failure is shown in a message box and leaves the list empty.
    ''' </summary>
    Private Function uiMstPkp_Retrieve() As Boolean
        Dim intRows As Integer
        Dim methodName As String = ""
        Dim CountRow As Integer = 0
        Dim strParserName As String = ""
        Dim strFilter As String = ""
        Dim searchingCategory As String

        'Category
        searchingCategory = Me.cboCategories.SelectedItem
        methodName = strFilter

        'Make Header Data Table to Blank
        tbl_MstPkp.Clear()

        Try
            ' Page size comes from the bnrow text. A non-numeric value fails the conversion and
            ' lands in the Catch block below.
            Page = Me.bnrow.Text

            ' Zero or negative page sizes stop here with an empty list, which also keeps the Mod
            ' and division below away from zero.
            If Page <= 0 Then
                Exit Function
            End If

            'pencarian
            If Me.chkCategories.Checked Then
                If searchingCategory = "ID" Then
                    strParserName = clsUtil.RefParser("pkp_id", txtSearchID)
                    If strFilter = "" Then
                        strFilter = " (" & strParserName & ") "
                    Else
                        strFilter = strFilter & " AND  (" & strParserName & ") "
                    End If
                End If

                If searchingCategory = "DESCRIPTION" Then
                    strParserName = clsUtil.RefParserLike("pkp_description", txtSearchID)
                    If strFilter = "" Then
                        strFilter = " (" & strParserName & ") "
                    Else
                        strFilter = strFilter & " AND  (" & strParserName & ") "
                    End If
                End If

                If searchingCategory = "NAME" Then
                    strParserName = clsUtil.RefParserLike("pkp_name", txtSearchID)
                    If strFilter = "" Then
                        strFilter = " (" & strParserName & ") "
                    Else
                        strFilter = strFilter & " AND  (" & strParserName & ") "
                    End If
                End If

            End If

            methodName = strFilter
            ' Passes the filter text, the page number typed in bnpage, the page size and _CHANNEL.
            Me.DataFillPage(tbl_MstPkp, "gcMstPkp_SelectWS", methodName, Me.bnpage.Text, Page, _CHANNEL)

            ' The total record count is read from the "rows" column of the first returned row. An
            ' empty page leaves intRows at 0, which gives 0 total pages.
            If tbl_MstPkp.Rows.Count > 0 Then
                intRows = tbl_MstPkp.Rows(0).Item("rows")
            End If

            Me.DgvMstPkp.DataSource = tbl_MstPkp
            ' Rounds up to whole pages. With 45 rows and 20 per page, 45 Mod 20 = 5 > 0, so
            ' Floor(2.25)+1 = 3. With 40 rows it is 40/20 = 2. IIf evaluates both branches, which
            ' is fine because Page is positive here.
            Me.bntotalPages.Text = IIf(intRows Mod Page > 0, Floor(intRows / Page) + 1, intRows / Page)

            ' Recomputes which pager buttons are enabled from the new page and total.
            Me.FormatToolbarList()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Saves the buffer through the web service. Detail changes only decide whether a save is
    ''' attempted; only the header changes are placed in dss. The outcome is reported to
    ''' FormAfterSave as SaveSuccess, SaveError or Nochanges.
    ''' </summary>
    Private Function uiMstPkp_Save() As Boolean
        Dim dbConn As New OleDbConnection(DSN)
        Dim dss As DataSet
        Dim i As Integer
        Dim MasterDataState As DataRowState
        Dim key As Object = New Object
        i = 0

        Dim retVal As Boolean
        Dim res As FormSaveResult

        dss = New DataSet
        Me.Cursor = Cursors.WaitCursor
        ' Raised with a placeholder key; the real pkp_id is read into key later, before
        ' FormAfterSave.
        RaiseEvent FormBeforeSave(key)

        ' Pushes a pending text-box edit into the row before GetChanges. Without it, the last
        ' typed value would be missed.
        Me.BindingContext(tbl_MstPkp_Temp).EndCurrentEdit()
        Dim tbl_MstPkp_Temp_Changes As DataTable = tbl_MstPkp_Temp.GetChanges()
        ' Commits an in-progress grid cell edit first, then ends the currency manager edit, so
        ' detail changes are visible to GetChanges.
        Me.DgvMstPkpdetail.EndEdit()
        Me.BindingContext(tbl_MstPkpdetail).EndCurrentEdit()
        Dim tbl_MstPkpdetail_Changes As DataTable = tbl_MstPkpdetail.GetChanges()


        ' Either table having changes is enough to attempt a save; with neither, the user is told
        ' everything is already saved.
        If Not tbl_MstPkp_Temp_Changes Is Nothing Or Not tbl_MstPkpdetail_Changes Is Nothing Then
            Try

                ' The buffer holds one record, so row 0 supplies both the key and whether it is
                ' new or edited. An empty buffer throws here and is reported as SaveError.
                MasterDataState = tbl_MstPkp_Temp.Rows(0).RowState
                key = tbl_MstPkp_Temp.Rows(0)("pkp_id")

                If Not tbl_MstPkp_Temp_Changes Is Nothing Then
                    dss.Tables.Add(tbl_MstPkp_Temp_Changes)
                    ' Renamed so the returned table can be read back from dss by this name after
                    ' the call.
                    dss.Tables(dss.Tables.Count - 1).TableName = "tbl_pkp_Temp"

                End If

                ' A False result is turned into an exception so it follows the same error path as
                ' a thrown failure.
                retVal = Me.wsDataset.uiMstPKP_Save(dss, key, Me.UserName)
                If retVal = False Then
                    Throw New Exception("Cannot Save Master Data")
                End If

                If Not tbl_MstPkp_Temp_Changes Is Nothing Then
                    ' Replaces the buffer with the rows the service sent back and marks them
                    ' unchanged, so the next confirm check finds no pending edits.
                    tbl_MstPkp_Temp.Clear()
                    tbl_MstPkp_Temp.Merge(dss.Tables("tbl_pkp_Temp"))
                    tbl_MstPkp_Temp.AcceptChanges()
                End If

                ' A new record is appended to the list page and the list position moves to the
                ' end, where the merged row sits.
                If MasterDataState = DataRowState.Added Then 'ns for new record
                    tbl_MstPkp.Merge(tbl_MstPkp_Temp)
                    Me.BindingContext(tbl_MstPkp).Position = Me.BindingContext(tbl_MstPkp).Count
                Else
                    If MasterDataState = DataRowState.Modified Then 'ns for edit record
                        ' Removes the list row at the current list position, then merges the
                        ' updated copy. This relies on the list position still being on the record
                        ' that was opened.
                        Dim rowIndex As Integer = Me.BindingContext(tbl_MstPkp).Position
                        tbl_MstPkp.Rows.Remove(tbl_MstPkp.DefaultView(rowIndex).Row)
                        tbl_MstPkp.Merge(tbl_MstPkp_Temp)
                        Me.BindingContext(tbl_MstPkp).Position = Me.BindingContext(tbl_MstPkp).Count
                    End If
                End If
                res = uiBase.FormSaveResult.SaveSuccess
                MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Catch ex As Exception
                res = uiBase.FormSaveResult.SaveError
                MessageBox.Show("Data Cannot Be Saved" & vbCrLf & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)

            Finally
            End Try
        Else
            res = uiBase.FormSaveResult.Nochanges
            MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        ' Raised for every outcome, including when there were no changes.
        RaiseEvent FormAfterSave(key, res)
        Me.Cursor = Cursors.Arrow
    End Function
    ''' <summary>
    ''' Writes the changed header rows through an OleDbDataAdapter inside the caller's transaction.
    ''' The adapter runs gcMstPkp_Insert for Added rows and gcMstPkp_Update for Modified ones.
    ''' Deleted rows cannot be handled, because the adapter has no DeleteCommand and throws for
    ''' them. The saved pkp_id is returned through pkp_id.
    ''' </summary>
    Private Function uiMstPkp_SaveMaster(ByRef dbConn As OleDbConnection, ByRef dbTrans As OleDbTransaction, ByRef pkp_id As Object, ByVal objTbl As DataTable, _
        ByVal MasterDataState As DataRowState) As Boolean

        Dim dbCmd_Insert As OleDbCommand
        Dim dbCmd_Update As OleDbCommand

        '====================================================================================================================================
        'KHUSUS UNTUK NEW DATA
        dbCmd_Insert = New OleDbCommand("gcMstPkp_Insert", dbConn)
        dbCmd_Insert.CommandType = CommandType.StoredProcedure
        ' Each parameter maps to a source column of the same name. OLE DB binds stored-procedure
        ' parameters by position, so the order here must match the procedure's parameter list; the
        ' names are not used for matching.
        dbCmd_Insert.Parameters.Add(New OleDbParameter("@pkp_id", OleDbType.VarWChar, 50, "pkp_id"))
        dbCmd_Insert.Parameters.Add(New OleDbParameter("@company_id", OleDbType.VarWChar, 4, "company_id"))
        dbCmd_Insert.Parameters.Add(New OleDbParameter("@pkp_name", OleDbType.VarWChar, 50, "pkp_name"))
        dbCmd_Insert.Parameters.Add(New OleDbParameter("@pkp_description", OleDbType.VarWChar, 200, "pkp_description"))
        dbCmd_Insert.Parameters.Add(New OleDbParameter("@pkp_min", OleDbType.Integer, 4, "pkp_min"))
        dbCmd_Insert.Parameters.Add(New OleDbParameter("@pkp_max", OleDbType.Integer, 4, "pkp_max"))
        dbCmd_Insert.Parameters.Add(New OleDbParameter("@pkp_percentage", OleDbType.Integer, 4, "pkp_percentage"))
        dbCmd_Insert.Parameters.Add(New OleDbParameter("@pkp_amount", OleDbType.Integer, 4, "pkp_amount"))

        dbCmd_Insert.Parameters.Add(New OleDbParameter("@pkp_createby", OleDbType.VarWChar, 100, "pkp_createby"))
        dbCmd_Insert.Parameters.Add(New OleDbParameter("@pkp_createdate", OleDbType.DBTimeStamp, 8, "pkp_createdate"))
        dbCmd_Insert.Parameters.Add(New OleDbParameter("@pkp_modifyby", OleDbType.VarWChar, 100, "pkp_modifyby"))
        dbCmd_Insert.Parameters.Add(New OleDbParameter("@pkp_modifydate", OleDbType.DBTimeStamp, 8, "pkp_modifydate"))
        '====================================================================================================================================

        '====================================================================================================================================
        'KHUSUS UNTUK EDIT DATA
        dbCmd_Update = New OleDbCommand("gcMstPkp_Update", dbConn)
        dbCmd_Update.CommandType = CommandType.StoredProcedure

        dbCmd_Update.Parameters.Add(New OleDbParameter("@pkp_id", OleDbType.VarWChar, 50, "pkp_id"))
        dbCmd_Update.Parameters.Add(New OleDbParameter("@company_id", OleDbType.VarWChar, 4, "company_id"))
        dbCmd_Update.Parameters.Add(New OleDbParameter("@pkp_name", OleDbType.VarWChar, 50, "pkp_name"))
        dbCmd_Update.Parameters.Add(New OleDbParameter("@pkp_description", OleDbType.VarWChar, 200, "pkp_description"))
        dbCmd_Update.Parameters.Add(New OleDbParameter("@pkp_min", OleDbType.Integer, 4, "pkp_min"))
        dbCmd_Update.Parameters.Add(New OleDbParameter("@pkp_max", OleDbType.Integer, 4, "pkp_max"))
        dbCmd_Update.Parameters.Add(New OleDbParameter("@pkp_percentage", OleDbType.Integer, 4, "pkp_percentage"))
        dbCmd_Update.Parameters.Add(New OleDbParameter("@pkp_amount", OleDbType.Integer, 4, "pkp_amount"))

        dbCmd_Update.Parameters.Add(New OleDbParameter("@pkp_createby", OleDbType.VarWChar, 100, "pkp_createby"))
        dbCmd_Update.Parameters.Add(New OleDbParameter("@pkp_createdate", OleDbType.DBTimeStamp, 8, "pkp_createdate"))
        dbCmd_Update.Parameters.Add(New OleDbParameter("@pkp_modifyby", OleDbType.VarWChar, 100, "pkp_modifyby"))
        dbCmd_Update.Parameters.Add(New OleDbParameter("@pkp_modifydate", OleDbType.DBTimeStamp, 8, "pkp_modifydate"))
        '====================================================================================================================================

        dbCmd_Insert.Transaction = dbTrans
        dbCmd_Update.Transaction = dbTrans

        Dim dbDat As New OleDbDataAdapter
        dbDat.UpdateCommand = dbCmd_Update
        dbDat.InsertCommand = dbCmd_Insert

        Try
            ' The adapter picks the insert or update command per row from its RowState.
            dbDat.Update(objTbl)
            ' Returns the key of the first saved row to the caller through the ByRef parameter.
            pkp_id = objTbl.Rows(0)("pkp_id")
            'update local buffer
            tbl_MstPkp_Temp.Clear()
            tbl_MstPkp_Temp.Merge(objTbl)

        Catch odbEx As OleDbException
            ' Errors are rethrown with the method name added, so the caller can roll back the
            ' transaction and show a single message.
            Throw New Exception("Error Saving Data at Me.uiMstPkp_SaveMaster(tbl_MstPkp_Temp_Changes)" & vbCrLf & _
                    "OLE DB Error: " + odbEx.Message)

        Catch ex As Exception
            Throw New Exception("Error Saving Data at Me.uiMstPkp_SaveMaster(tbl_MstPkp_Temp_Changes)" & vbCrLf & _
                        ex.Message)
        End Try

        Return True
    End Function

    Private Function uiMstPkp_Print() As Boolean

    End Function

    ''' <summary>
    ''' Asks for confirmation and deletes the grid's current record. FormBeforeDelete and
    ''' FormAfterDelete are raised even when no row is selected or the user answers No.
    ''' </summary>
    Private Function uiMstPkp_Delete() As Boolean
        Dim result As String = ""
        Dim key As Object = New Object

        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeDelete(key)
        Me.Cursor = Cursors.WaitCursor

        If Not Me.DgvMstPkp.CurrentRow Is Nothing Then
            ' The DialogResult is stored as a String. DialogResult.Yes and MsgBoxResult.Yes share
            ' the value 6, so the comparison below still matches a Yes answer.
            result = MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If result = MsgBoxResult.Yes Then
                'Call delete row function
                Me.uiMstPkp_DeleteRow(DgvMstPkp.CurrentRow.Index)
            End If
        End If

        RaiseEvent FormAfterDelete(key)
        Me.Cursor = Cursors.Arrow
    End Function

    ''' <summary>
    ''' Deletes on the server first, then opens a neighbour and drops the row locally. If the server
    ''' call throws, the local rows are left as they were.
    ''' </summary>
    Private Function uiMstPkp_DeleteRow(ByVal rowIndex As Integer) As Boolean
        ' DataGridView column lookup by name is case-insensitive, so "PKP_id" finds the pkp_id
        ' column.
        Dim CurRowId As String = DgvMstPkp.Rows(rowIndex).Cells("PKP_id").Value
        Dim newRowIndex As Integer

        Try
            'code delete data ke server
            wsDataset.uiMstPKP_DeleteRow(CurRowId)
            ' For 5 rows, deleting index 0 opens index 1 before removal. Deleting index 4 opens
            ' index 3 before removal. Deleting index 2 removes it first, so reopening index 2
            ' opens the row that was at index 3. A lone row just clears the buffer.
            If Me.DgvMstPkp.Rows.Count > 1 Then
                If rowIndex = 0 Then 'delete first row
                    newRowIndex = rowIndex + 1
                    Me.uiMstPkp_OpenRow(newRowIndex)
                    ' DefaultView maps the grid index to the underlying row in view order,
                    ' matching what the grid displays.
                    Me.tbl_MstPkp.Rows.Remove(Me.tbl_MstPkp.DefaultView(rowIndex).Row)
                ElseIf rowIndex = Me.DgvMstPkp.Rows.Count - 1 Then 'delete last row
                    newRowIndex = rowIndex - 1
                    Me.uiMstPkp_OpenRow(newRowIndex)
                    Me.tbl_MstPkp.Rows.Remove(Me.tbl_MstPkp.DefaultView(rowIndex).Row)
                Else        'delete row after first and before last
                    Me.tbl_MstPkp.Rows.Remove(Me.tbl_MstPkp.DefaultView(rowIndex).Row)
                    Me.uiMstPkp_OpenRow(rowIndex)
                End If
            Else
                Me.tbl_MstPkp_Temp.Clear()
                Me.tbl_MstPkp.Rows.RemoveAt(rowIndex)
            End If
        Catch odbEx As OleDbException
            MessageBox.Show(odbEx.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
        End Try
    End Function

    ''' <summary>
    ''' Reads the key from the grid row at rowIndex, shows the loading form and fills the buffer
    ''' through uiMstPkp_OpenRowMaster. Errors are reported in a message box, and True is returned
    ''' either way.
    ''' </summary>
    Private Function uiMstPkp_OpenRow(ByVal rowIndex As Integer) As Boolean
        Dim dbConn As New OleDbConnection(DSN)
        Dim key As String = Me.DgvMstPkp.Rows(rowIndex).Cells("pkp_id").Value
        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeOpenRow(key)

        Me.fLoadingIndicator.Show() ' Call Form of Loading

        Try
            'load data grid master
            Me.uiMstPkp_OpenRowMaster(key, dbConn)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Master PKP: uiMstPkp_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally

            ' Hidden in Finally, so the indicator does not stay up after a failed open.
            Me.fLoadingIndicator.Hide() ' Call Form of Loading
        End Try

        RaiseEvent FormAfterOpenRow(key)

        Me.Cursor = Cursors.Arrow
        Return True
    End Function

    ''' <summary>
    ''' Appends a row to the detail table through its currency manager; it receives the next line
    ''' number and a pkp_id of 0.
    ''' </summary>
    Private Function uiMstPkp_RowDetilAdd() As Boolean
        Me.BindingContext(tbl_MstPkpdetail).AddNew()

    End Function

    Private Function uiMstPkp_RowDetilDelete() As Boolean
        Dim cell As DataGridViewCell = Nothing
        Try
            ' SelectedCells(0) throws when nothing is selected, and that case exits quietly.
            cell = Me.DgvMstPkpdetail.SelectedCells(0)
        Catch ex As Exception
            Exit Function
        End Try

        If Not Me.DgvMstPkpdetail.CurrentRow Is Nothing Then
            ' The grid's placeholder new row cannot be removed, so it is skipped.
            If Not Me.DgvMstPkpdetail.CurrentRow.IsNewRow Then
                Me.DgvMstPkpdetail.Rows.Remove(Me.DgvMstPkpdetail.CurrentRow)
            End If
        End If
    End Function

    ''' <summary>
    ''' The four navigation routines share one pattern. On the data tab, unless DATA_ISLOCKED, they
    ''' ask to save first, and a False answer blocks the move. They then set the grid's current cell
    ''' in column 1 of the target row, and uiMstPkp_RefreshPosition reopens that record on the data
    ''' tab.
    ''' </summary>
    Private Function uiMstPkp_First() As Boolean
        Dim Message As String = "Data has been changed. " & vbCrLf & _
            "Save data changes before move to first record ?"
        Dim tabIndex As Integer = Me.ftabMain.SelectedIndex
        Dim confirm As Boolean

        'If current tab is form tab then
        'ask for saving changes before current position moved to the first data row

        If Me.DgvMstPkp.Rows.Count > 0 Then
            If tabIndex = 1 Then
                If Me.DATA_ISLOCKED Then
                    confirm = True
                Else
                    confirm = Me.uiMstPkp_ConfirmSaveBeforeMove(Message)
                End If
            Else
                confirm = True
            End If
            If confirm Then
                Me.DgvMstPkp.CurrentCell = Me.DgvMstPkp.Item(1, 0)
                Me.uiMstPkp_RefreshPosition()
            End If
        End If
    End Function

    Private Function uiMstPkp_Prev() As Boolean
        Dim Message As String = "Data has been changed. " & vbCrLf & _
            "Save data changes before move to previous record ?"
        Dim tabIndex As Integer = Me.ftabMain.SelectedIndex
        Dim confirm As Boolean

        'If current tab is form tab then
        'ask for saving changes before current position moved to previous data row 
        If Me.DgvMstPkp.Rows.Count > 0 Then
            If tabIndex = 1 Then
                If Me.DATA_ISLOCKED Then
                    confirm = True
                Else
                    confirm = Me.uiMstPkp_ConfirmSaveBeforeMove(Message)
                End If

            Else
                confirm = True

            End If
            If confirm Then
                ' Already on the first row, so nothing moves.
                If Me.DgvMstPkp.CurrentCell.RowIndex > 0 Then
                    Me.DgvMstPkp.CurrentCell = Me.DgvMstPkp.Item(1, Me.DgvMstPkp.CurrentCell.RowIndex - 1)
                    Me.uiMstPkp_RefreshPosition()

                End If
            End If
        End If
    End Function
    Private Function uiMstPkp_Next() As Boolean

        Dim Message As String = "Data has been changed. " & vbCrLf & _
    "Save data changes before move to next record ?"

        'If current tab is in the datagrid tab then don't ask for saving changes
        'before current position move to next data row 
        Dim tabIndex As Integer = Me.ftabMain.SelectedIndex

        Dim confirm As Boolean
        If Me.DgvMstPkp.Rows.Count > 0 Then
            If tabIndex = 1 Then
                If Me.DATA_ISLOCKED Then
                    confirm = True
                Else
                    confirm = Me.uiMstPkp_ConfirmSaveBeforeMove(Message)
                End If
            Else
                confirm = True
            End If
            If confirm Then
                ' Already on the last row, so nothing moves.
                If Me.DgvMstPkp.CurrentCell.RowIndex < Me.DgvMstPkp.Rows.Count - 1 Then
                    Me.DgvMstPkp.CurrentCell = Me.DgvMstPkp.Item(1, Me.DgvMstPkp.CurrentCell.RowIndex + 1)
                    Me.uiMstPkp_RefreshPosition()

                End If
            End If
        End If
    End Function

    Private Function uiMstPkp_Last() As Boolean
        Dim Message As String = "Data has been changed. " & vbCrLf & _
        "Save data changes before move to next record ?"

        Dim tabIndex As Integer = Me.ftabMain.SelectedIndex
        Dim confirm As Boolean

        If Me.DgvMstPkp.Rows.Count > 0 Then
            If tabIndex = 1 Then
                If Me.DATA_ISLOCKED Then
                    confirm = True
                Else
                    confirm = Me.uiMstPkp_ConfirmSaveBeforeMove(Message)
                End If
            Else
                confirm = True
            End If
            If confirm Then
                ' Rows.Count - 1 is the last row; the outer check guarantees at least one.
                Me.DgvMstPkp.CurrentCell = Me.DgvMstPkp.Item(1, Me.DgvMstPkp.Rows.Count - 1)
                Me.uiMstPkp_RefreshPosition()

            End If
        End If
    End Function

    ''' <summary>
    ''' The list tab only needs the grid selection to move; the data tab must reload its bound
    ''' fields for the new current row.
    ''' </summary>
    Private Function uiMstPkp_RefreshPosition() As Boolean
        Dim tabIndex As Integer = Me.ftabMain.SelectedIndex

        If tabIndex = 1 Then
            Me.uiMstPkp_OpenRow(Me.DgvMstPkp.CurrentRow.Index)
        End If
    End Function

    ''' <summary>
    ''' Returns True when the caller may move on and False to stay. True covers no changes, a No
    ''' answer and a successful save. False covers Cancel and a failed save. A Yes saves the header
    ''' through uiMstPkp_SaveMaster inside an OLE DB transaction.
    ''' </summary>
    Private Function uiMstPkp_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean
        Dim dbConn As New OleDbConnection(DSN)
        Dim dbTrans As OleDbTransaction
        Dim MasterDataState As DataRowState
        Dim i As Integer = 0
        Dim key As Object = New Object
        Dim res As Boolean = True
        Dim detilChanged As Boolean = False

        Dim retVal As Boolean
        Dim result As FormSaveResult

        BindingContext(tbl_MstPkp_Temp).EndCurrentEdit()
        BindingContext(tbl_MstPkpdetail).EndCurrentEdit()
        'check if data has been changed or not
        'because BindingContext.EndCurrentEdit sometime is not good enough
        'to detect changes ??
        If clsUtil.GetDataTableSize(tbl_MstPkp_Temp) = tbl_MstPkp_Temp_Size And tbl_MstPkp_Temp.GetChanges(DataRowState.Modified) Is Nothing And _
                clsUtil.GetDataTableSize(tbl_MstPkpdetail) = tbl_MstPkpdetail_Size And tbl_MstPkpdetail.GetChanges(DataRowState.Modified) Is Nothing Then
            ' Both sizes still match the baseline taken in uiMstPkp_NewData and no row is
            ' Modified, so the move goes ahead with no prompt and nothing is saved.
            detilChanged = False
            Return True
        Else
            detilChanged = True
        End If

        ' Reached only after detilChanged has been set to True, so this block always runs.
        If Not Me.DgvMstPkp.CurrentCell Is Nothing Or detilChanged Then
            Me.BindingContext(tbl_MstPkp_Temp).EndCurrentEdit()
            Dim tbl_MstPkp_Temp_Changes As DataTable = tbl_MstPkp_Temp.GetChanges()

            Me.DgvMstPkpdetail.EndEdit()
            Me.BindingContext(tbl_MstPkpdetail).EndCurrentEdit()
            Dim tbl_MstPkpdetail_Changes As DataTable = tbl_MstPkpdetail.GetChanges()

            ' GetChanges without a state filter also counts Added and Deleted rows. If even that
            ' finds nothing, the move goes ahead.
            If Not tbl_MstPkp_Temp_Changes Is Nothing Or Not tbl_MstPkpdetail_Changes Is Nothing Then
                ' No proceeds without reverting anything; the unsaved values stay in the buffers
                ' until the next open or new record replaces them.
                Dim drslt As DialogResult = MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Select Case drslt
                    Case Windows.Forms.DialogResult.Yes
                        RaiseEvent FormBeforeSave(key)
                        dbConn.Open()
                        dbTrans = dbConn.BeginTransaction

                        Try

                            MasterDataState = tbl_MstPkp_Temp.Rows(0).RowState
                            key = tbl_MstPkp_Temp.Rows(0)("pkp_id")

                            ' Only the header is written here; detail rows are not saved on this
                            ' path.
                            If Not tbl_MstPkp_Temp_Changes Is Nothing Then
                                retVal = Me.uiMstPkp_SaveMaster(dbConn, dbTrans, key, tbl_MstPkp_Temp_Changes, MasterDataState)
                                If retVal = False Then
                                    Throw New Exception("Cannot Save Master Data")
                                End If
                                ' Accepted before the commit. A later commit failure is still
                                ' rolled back on the server, but the buffer stays marked as saved.
                                tbl_MstPkp_Temp.AcceptChanges()
                            End If

                            dbTrans.Commit()

                            If MasterDataState = DataRowState.Added Then    'ns for new record
                                tbl_MstPkp.Merge(tbl_MstPkp_Temp)
                                Me.BindingContext(tbl_MstPkp).Position = Me.BindingContext(tbl_MstPkp).Count
                            Else
                                If MasterDataState = DataRowState.Modified Then     'ns for edit record
                                    Dim rowIndex As Integer = Me.BindingContext(tbl_MstPkp).Position
                                    tbl_MstPkp.Rows.Remove(tbl_MstPkp.DefaultView(rowIndex).Row)
                                    tbl_MstPkp.Merge(tbl_MstPkp_Temp)
                                    Me.BindingContext(tbl_MstPkp).Position = Me.BindingContext(tbl_MstPkp).Count
                                End If
                            End If
                            result = uiBase.FormSaveResult.SaveSuccess
                            MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            res = True


                        Catch ex As Exception
                            ' Rolls back and returns False, so the caller keeps the user on the
                            ' current record.
                            dbTrans.Rollback()
                            result = uiBase.FormSaveResult.SaveError
                            MessageBox.Show("Data Cannot Be Saved" & vbCrLf & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            res = False
                        Finally
                            ' The connection is closed in Finally on both the success and failure
                            ' paths.
                            dbConn.Close()
                        End Try
                        RaiseEvent FormAfterSave(key, result)

                    Case Windows.Forms.DialogResult.No
                        res = True
                    Case Windows.Forms.DialogResult.Cancel
                        res = False
                End Select
            Else
                res = True
            End If
        End If
        Return res
    End Function

    ''' <summary>
    ''' Returns True after showing the first failed rule; otherwise it falls through with the
    ''' default False. Name is required, min must be present and numeric, and max and percentage
    ''' must be numeric and not "0". Text is compared as strings, so "0" is rejected while "00"
    ''' passes the zero check.
    ''' </summary>
    Private Function uiMstPkp_FormError() As Boolean
        Try
            Dim sError As String = ""
            Dim bError As Boolean = False

            'Cek Nama Pkp
            If obj_Pkp_name.Text = "" Then
                sError = "PKP Name Can't be Empty!!!"
                Me.objFormError.SetError(obj_Pkp_name, sError)
                Throw New Exception(sError)
            Else
                Me.objFormError.SetError(obj_Pkp_name, "")
            End If

            'Cek Min
            If obj_Pkp_min.Text = "" Then
                sError = "PKP Minimal Can't be Empty!!!"
                Me.objFormError.SetError(obj_Pkp_min, sError)
                Throw New Exception(sError)
            Else
                If Not IsNumeric(obj_Pkp_min.Text) Then
                    sError = "Minimal Must be a Number"
                    Me.objFormError.SetError(obj_Pkp_min, sError)
                    Throw New Exception(sError)
                Else
                    Me.objFormError.SetError(obj_Pkp_min, "")
                End If
            End If

            'Cek Max
            If obj_Pkp_max.Text = "0" Then
                sError = "PKP Maximal Can't be Zero!!!"
                Me.objFormError.SetError(obj_Pkp_max, sError)
                Throw New Exception(sError)
            Else
                If Not IsNumeric(obj_Pkp_max.Text) Then
                    sError = "Maximal Must be a Number"
                    Me.objFormError.SetError(obj_Pkp_max, sError)
                    Throw New Exception(sError)
                Else
                    Me.objFormError.SetError(obj_Pkp_max, "")
                End If
            End If

            'Cek Max
            If obj_Pkp_max.Text = "" Then
                sError = "PKP Maximal Can't be Empty!!!"
                Me.objFormError.SetError(obj_Pkp_max, sError)
                Throw New Exception(sError)
            Else
                If Not IsNumeric(obj_Pkp_max.Text) Then
                    sError = "Maximal Must be a Number"
                    Me.objFormError.SetError(obj_Pkp_max, sError)
                    Throw New Exception(sError)
                Else
                    Me.objFormError.SetError(obj_Pkp_max, "")
                End If
            End If

            'Cek Percentage
            If obj_Pkp_percentage.Text = "0" Then
                sError = "PKP Percentage Can't be Zero!!!"
                Me.objFormError.SetError(obj_Pkp_percentage, sError)
                Throw New Exception(sError)
            Else
                If Not IsNumeric(obj_Pkp_percentage.Text) Then
                    sError = "Percentage Must be a Number"
                    Me.objFormError.SetError(obj_Pkp_percentage, sError)
                    Throw New Exception(sError)
                Else
                    Me.objFormError.SetError(obj_Pkp_percentage, "")
                End If
            End If

            If obj_Pkp_percentage.Text = "" Then
                sError = "Percentage PKP Can't be Empty!!!!"
                Me.objFormError.SetError(obj_Pkp_percentage, sError)
                Throw New Exception(sError)
            Else
                If Not IsNumeric(obj_Pkp_percentage.Text) Then
                    sError = "Percentage Must be a Number"
                    Me.objFormError.SetError(obj_Pkp_percentage, sError)
                    Throw New Exception(sError)
                Else
                    Me.objFormError.SetError(obj_Pkp_percentage, "")
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return True
        Finally
        End Try
    End Function


    ''' <summary>
    ''' Reads host parameters, sets the service URL and page size, builds the layout and bindings,
    ''' starts a blank record and sets the buttons for the list tab.
    ''' </summary>
    Private Sub uiMstPkp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim objparscol As New Collection
        Me.objFormError.Clear()
#Region "Define public property setting for component"
        'Step 1 : Set Initial All Property of  (You Must Change This Part)
        If Not Me.Browser Is Nothing Then

            ' Parameters are read only when hosted inside a Browser; otherwise the field defaults
            ' stay.
            objparscol = Me.GetParameterCollection(Me.Parameter)
            _PROGID = Me.GetValueFromParameter(objparscol, "PROGID")
            _SESSIONID = Me.GetValueFromParameter(objparscol, "SESSIONID")
            _Company = Me.GetValueFromParameter(objparscol, "Company")

            _Company_CANBE_CHANGED = Me.GetBolValueFromParameter(objparscol, "COMPANY_CANBE_CHANGED")
            _Company_CANBE_BROWSED = Me.GetBolValueFromParameter(objparscol, "Company_CANBE_BROWSED")
        End If

        Me.DgvMstPkp.DataSource = tbl_MstPkp

        'Get Public Value From Program Setting

        'If this program can access from transbrowser then program setting will be searched from TransBrowser Program Setting

        If ((Not Browser Is Nothing) And (Me.Name = "MainControl")) Or ((Browser Is Nothing) And (Not Application.ProductName = "TransBrowser")) Then
            MergeProgramSetting(_PROGID)
        End If

        ' Must be set before any call through wsDataset, including the open-row thread, which is
        ' given ServiceUrl directly.
        Me.wsDataset.Url = Me.ServiceUrl

        'Initialize Grid Menu and Screen Layout
        Me.FormatToolbarList()

        If ((Not Browser Is Nothing) And (Me.Name = "MainControl")) Or ((Browser Is Nothing) And (Not Application.ProductName = "TransBrowser")) Then
            ' Outside those two hosting cases, Page stays 0. bnrow then shows 0, and
            ' uiMstPkp_Retrieve loads nothing until a positive page size is entered.
            Page = Me.GetSetting("page")

        End If

        Me.bnrow.Text = Page

        Call InitLayoutUI()

        'Grid Binding Data Source
        Call BindingStop()
        Call BindingStart()

        ' Also records the buffer sizes that the first confirm check compares against.
        Me.uiMstPkp_NewData()
        Me.tbtnSave.Enabled = False
        Me.tbtnDel.Enabled = False
        Me.tbtnLoad.Enabled = True
        Me.tbtnRowAdd.Enabled = False
        Me.tbtnRowDel.Enabled = False
        Me.tbtnQuery.Enabled = True

        ' The company search controls follow the two permission parameters read above.
        Me.chkSearchCompany.Enabled = _Company_CANBE_CHANGED
        Me.cboSearchCompany.Enabled = _Company_CANBE_BROWSED

        If ((Not Browser Is Nothing) And (Me.Name = "MainControl")) Or ((Browser Is Nothing) And (Not Application.ProductName = "TransBrowser")) Then

        End If
#End Region
    End Sub

    ''' <summary>
    ''' Tab 0 is the list and tab 1 is the data form. Entering the data form opens the grid's
    ''' current row, or starts a new record when the grid has no current row.
    ''' </summary>
    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged
        'Data Form Tab
        Select Case Me.ftabMain.SelectedIndex

            Case 0
                Me.tbtnSave.Enabled = False
                Me.tbtnDel.Enabled = False
                Me.tbtnLoad.Enabled = True
                Me.tbtnQuery.Enabled = True
                Me.tbtnRowAdd.Enabled = False
                Me.tbtnRowDel.Enabled = False

                Me.ftabMain.TabPages(0).BackColor = Color.WhiteSmoke
                Me.ftabMain.TabPages(1).BackColor = Color.Gainsboro
                'Data

            Case 1

                Me.tbtnSave.Enabled = True
                Me.tbtnDel.Enabled = True
                Me.tbtnLoad.Enabled = False
                Me.tbtnQuery.Enabled = False
                Me.tbtnRowAdd.Enabled = False
                Me.tbtnRowDel.Enabled = False

                Me.ftabMain.TabPages(0).BackColor = Color.Gainsboro
                Me.ftabMain.TabPages(1).BackColor = Color.WhiteSmoke
                'Data

                If Not Me.DgvMstPkp.CurrentRow Is Nothing Then

                    Me.uiMstPkp_OpenRow(Me.DgvMstPkp.CurrentRow.Index)

                Else

                    Me.uiMstPkp_NewData()

                End If


        End Select
    End Sub
    ''' <summary>
    ''' During Selecting, SelectedIndex already holds the tab being switched to. Case 0 therefore
    ''' means returning to the list, and the save prompt runs then; a False answer cancels the
    ''' switch and keeps the data tab.
    ''' </summary>
    Private Sub ftabMain_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles ftabMain.Selecting
        Dim Message As String
        Dim confirm As Boolean
        Select Case Me.ftabMain.SelectedIndex

            'Form Data Tab
            '=============
            Case 0
                'Data for tab at index=1 will only be processed
                'when current tab at index=0 is clicked
                Message = "Data has been changed. " & vbCrLf & _
                "Save data changes ?"
                confirm = Me.uiMstPkp_ConfirmSaveBeforeMove(Message)
                If Not confirm Then e.Cancel = True

                'Data Grid Tab
                '=============
            Case 1

        End Select
    End Sub
    ''' <summary>
    ''' Header cells report -1 indexes and are ignored. Otherwise the switch to the data tab opens
    ''' the row through ftabMain_SelectedIndexChanged.
    ''' </summary>
    Private Sub DgvMstPkp_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstPkp.CellDoubleClick
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then
            Exit Sub
        End If

        If Not Me.DgvMstPkp.CurrentRow Is Nothing Then
            Me.ftabMain.SelectedIndex = 1
        End If

    End Sub
    ''' <summary>
    ''' These handlers only warn; e.Cancel is not set, so focus can still leave. uiMstPkp_FormError
    ''' enforces the rule at save time.
    ''' </summary>
    Private Sub obj_Pkp_min_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles obj_Pkp_min.Validating
        If Not IsNumeric(obj_Pkp_min.Text) Then
            MsgBox("Minimal Must be a Number")
        End If
    End Sub

    Private Sub obj_Pkp_max_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles obj_Pkp_max.Validating
        If Not IsNumeric(obj_Pkp_max.Text) Then
            MsgBox("Maximal Must be a Number")
        End If
    End Sub

    Private Sub obj_Pkp_percent_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles obj_Pkp_percentage.Validating
        If Not IsNumeric(obj_Pkp_percentage.Text) Then
            MsgBox("Percentage Must be a Number")
        End If
    End Sub

   
    ''' <summary>
    ''' Receives the open-row result from the worker. Setting finish to True ends the wait loop in
    ''' uiMstPkp_OpenRowMaster.
    ''' </summary>
    Public Sub receiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        Me.mdataset = mds
        Me.finish = mfinish
        Me.worker = mworker
    End Sub

    ''' <summary>
    ''' Fetches the record's header through clsThread_OpenRowPKP on a worker thread, waits until
    ''' receiveThread reports it, and loads it into tbl_MstPkp_Temp as the unchanged state.
    ''' </summary>
    Private Function uiMstPkp_OpenRowMaster(ByVal id As String, ByVal dbConn As OleDb.OleDbConnection) As Boolean
        ' Reset before the thread starts, so a completion flag left from an earlier open cannot
        ' end this wait early.
        mdataset = New DataSet
        finish = False
        objThreadClass = New clsThread_OpenRowPKP(id, mdataset, ServiceUrl, Me, _CHANNEL, proxy, proxyip, proxyport, UserName, UserPassword)
        objNewThread = New System.Threading.Thread(AddressOf objThreadClass.StartThreadOpenRowMaster)
        objNewThread.Start()
        ' DoEvents keeps the window, including the loading form, painting while the worker runs;
        ' the 10 ms sleep keeps the loop from spinning a core.
        While Not finish
            Application.DoEvents()
            System.Threading.Thread.Sleep(10)
        End While
        ' A missing or empty dataset becomes an exception, which uiMstPkp_OpenRow shows to the
        ' user.
        If mdataset Is Nothing OrElse mdataset.Tables.Count = 0 Then
            Throw New Exception("Cannot open record " & id)
        End If
        tbl_MstPkp_Temp.Clear()
        tbl_MstPkp_Temp.Merge(mdataset.Tables(0))
        ' Accepting the loaded rows and re-measuring the buffer makes the opened record the
        ' unchanged baseline for the next confirm check.
        tbl_MstPkp_Temp.AcceptChanges()
        tbl_MstPkp_Temp_Size = clsUtil.GetDataTableSize(tbl_MstPkp_Temp)
        Return True
    End Function

    ''' <summary>
    ''' Enables the pager buttons from the current page and total. With a total of 3, page 3
    ''' disables Next and Last, and page 1 disables Previous and First.
    ''' </summary>
    Private Function FormatToolbarList() As Boolean

        Me.bnList.Visible = True

        Me.bnpage.Enabled = True
        Me.bntotalPages.Enabled = True

        Me.bnRefresh.Enabled = True

        ' A page number of 0 is corrected to 1 before the comparisons below.
        If Me.bnList.Items.Item("bnpage").Text = 0 Then
            Me.bnList.Items.Item("bnpage").Text = 1
        End If

        ' With an empty result the total is 0 and the page is 1, so Next stays enabled; its click
        ' handler then stops because 1 >= 0.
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
    ''' <summary>
    ''' The button is disabled while the page loads to absorb repeated clicks. Conversion errors are
    ''' swallowed, and Finally re-enables the button.
    ''' </summary>
    Private Sub bnMoveNextItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveNextItem.Click
        Me.bnMoveNextItem.Enabled = False
        Try
            If CInt(Me.bnpage.Text) >= CInt(Me.bntotalPages.Text) Then
                Exit Sub
            Else

                Me.bnpage.Text = CStr(CInt(Me.bnpage.Text) + 1)
                Me.uiMstPkp_Retrieve()

            End If

        Catch ex As Exception

        Finally
            Me.bnMoveNextItem.Enabled = True
        End Try
    End Sub

    Private Sub bnMovePreviousItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMovePreviousItem.Click
        Me.bnMovePreviousItem.Enabled = False
        Try
            If CInt(Me.bnpage.Text) <= 1 Then
                Exit Sub
            Else
                ' Page 1 is the lower bound, checked above, so the number never drops below 1
                ' here.
                Me.bnpage.Text = CStr(CInt(Me.bnpage.Text) - 1)
                Me.uiMstPkp_Retrieve()

            End If

        Catch ex As Exception

        Finally
            Me.bnMovePreviousItem.Enabled = True
        End Try
    End Sub

    Private Sub bnMoveLastItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveLastItem.Click
        Me.bnMoveLastItem.Enabled = False
        Try
            ' Jumps straight to the total shown in bntotalPages and reloads that page.
            Me.bnpage.Text = CStr(CInt(Me.bntotalPages.Text))
            Me.uiMstPkp_Retrieve()

        Catch ex As Exception

        Finally
            Me.bnMoveLastItem.Enabled = True
        End Try
    End Sub

    Private Sub bnMoveFirstItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveFirstItem.Click
        Me.bnMoveFirstItem.Enabled = False
        Try
            Me.bnpage.Text = CStr(1)
            Me.uiMstPkp_Retrieve()

        Catch ex As Exception

        Finally
            Me.bnMoveFirstItem.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the current page with the current page size and search settings.
    ''' </summary>
    Private Sub bnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnRefresh.Click
        Me.uiMstPkp_Retrieve()
    End Sub


End Class
