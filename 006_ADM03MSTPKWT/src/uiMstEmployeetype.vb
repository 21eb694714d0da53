' Maintains employee types and their detail lines in a two-tab form: tab 0 lists one page of
' header records fetched through DataFillPage, and tab 1 edits one header in bound text boxes with
' its detail lines in a grid. Opening a record fills tbl_MstEmployeetype_Temp on a worker thread,
' which reports back through receiveThread, and then replaces tbl_MstEmployeetypedetail with rows
' from the wsDataset web service. Saving puts the changed rows of both tables into one DataSet and
' sends it to wsDataset in a single call, then merges the saved header back into the list table.
' On tab 1, moving to another record or starting a new one first goes through
' uiMstEmployeetype_ConfirmSaveBeforeMove. That method compares the tables with size snapshots
' taken when the record was loaded to decide whether to ask about saving.
Imports System.Data.OleDb

Public Class uiMstEmployeetype

    ''' <summary>
    ''' Caption for the save, delete and validation message boxes shown by this form.
    ''' </summary>
    Const mUiName As String = "Master Employee Type"
    Const SHOW_SAVE_CONFIRMATION As Boolean = True

#Region "Public Event Declaration"

    ''' <summary>
    ''' Private hooks raised around open, save, new and delete. The id is passed ByRef, so a handler
    ''' can replace the caller's variable.
    ''' </summary>
    Private Delegate Sub FormBeforeOpenRowEventHandler(ByRef id As Object)
    Private Event FormBeforeOpenRow As FormBeforeOpenRowEventHandler

    Private Delegate Sub FormAfterOpenRowEventHandler(ByRef id As Object)
    Private Event FormAfterOpenRow As FormAfterOpenRowEventHandler

    Private Delegate Sub FormBeforeSaveEventHandler(ByRef id As Object)
    Private Event FormBeforeSave As FormBeforeSaveEventHandler

    ''' <summary>
    ''' Carries the FormSaveResult chosen in uiMstEmployeetype_Save: SaveSuccess, SaveError or
    ''' Nochanges.
    ''' </summary>
    Private Delegate Sub FormAfterSaveEventHandler(ByRef id As Object, ByVal result As FormSaveResult)
    Private Event FormAfterSave As FormAfterSaveEventHandler

    Private Delegate Sub FormBeforeNewEventHandler()
    Private Event FormBeforeNew As FormBeforeNewEventHandler

    Private Delegate Sub FormBeforeDeleteEventHandler(ByRef id As Object)
    Private Event FormBeforeDelete As FormBeforeDeleteEventHandler

    Private Delegate Sub FormAfterDeleteEventHandler(ByRef id As Object)
    Private Event FormAfterDelete As FormAfterDeleteEventHandler
#End Region

    ''' <summary>
    ''' Mirrors whether the search panel is open; only btnQuery_Click changes it.
    ''' </summary>
    Dim FILTER_QUERY_MODE As Boolean
    ''' <summary>
    ''' When True, the navigation methods leave a record on tab 1 without asking to save.
    ''' </summary>
    Dim DATA_ISLOCKED As Boolean
    Dim objFormError As New ErrorProvider

    ''' <summary>
    ''' Byte-size snapshots from clsUtil.GetDataTableSize, taken after a new record is created or a
    ''' header is loaded. uiMstEmployeetype_ConfirmSaveBeforeMove compares current sizes with them
    ''' to detect added or removed rows.
    ''' </summary>
    Dim tbl_MstEmployeetype_Temp_Size, tbl_MstEmployeetypedetail_Size As Long
    ''' <summary>
    ''' Holds one page of headers for the list grid on tab 0. Each returned row also carries the
    ''' total match count in a "rows" column.
    ''' </summary>
    Dim tbl_MstEmployeetype As DataTable = clsDataset.CreateTblMstEmployeetype()
    ''' <summary>
    ''' Holds the single header being edited and is the source of every text-box binding made in
    ''' BindingStart. It is only cleared and merged, never reassigned, so those bindings keep
    ''' pointing at it.
    ''' </summary>
    Dim tbl_MstEmployeetype_Temp As DataTable = clsDataset.CreateTblMstEmployeetype()
    ''' <summary>
    ''' Holds the open record's detail lines. Unlike the header table it is reassigned on each new
    ''' or opened record, and the detail grid's DataSource is reset each time.
    ''' </summary>
    Dim tbl_MstEmployeetypedetail As DataTable = clsDataset.CreateTblMstEmployeetypedetail()

    ''' <summary>
    ''' Web service proxy for the paged list, the save, the delete and the detail load; Load sets
    ''' its Url from ServiceUrl before any call.
    ''' </summary>
    Friend wsDataset As New wsHRMSdtl.wsHRMSdtl

    Public WithEvents fLoadingIndicator As New frmLoading

    ''' <summary>
    ''' Parsed from bnrow on every retrieve and used as the rows-per-page divisor for the page
    ''' count. Load fills it from the "page" setting.
    ''' </summary>
    Friend Page As Integer

    Dim bolcancelnewdialog As Boolean = True
    Dim bolconfirmsavebeforemove As Boolean = True

    ''' <summary>
    ''' Worker used to fetch a header record. mdataset, finish and worker are written by
    ''' receiveThread from that worker and polled by uiMstEmployeetype_OpenRowMaster.
    ''' </summary>
    Private objThreadClass As clsThread_OpenRowEmployeeType
    Private objNewThread As Threading.Thread

    Private mdataset As DataSet
    Dim worker As Boolean = True
    Dim finish As Boolean = False

    ''' <summary>
    ''' Filled from the host's parameter collection in Load when a Browser is present. _CHANNEL goes
    ''' to the paging call and to the open-row worker, and the two company flags enable the company
    ''' search controls.
    ''' </summary>
    Dim _PROGID As String = ""
    Dim _SESSIONID As String = "" 'Browser Session ID                      
    Dim _Company As String = "BR"

    Dim _CHANNEL As String = "BR"
    Dim _Company_CANBE_CHANGED As Boolean = False
    Dim _Company_CANBE_BROWSED As Boolean = False

    ''' <summary>
    ''' Toggles the search panel on tab 0 and keeps the Query button's checked state and
    ''' FILTER_QUERY_MODE in step with the panel's visibility.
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

    Public Overrides Function btnNew_Click() As Boolean

        Me.Cursor = Cursors.WaitCursor

        ' From the list tab no record is being edited, so the save prompt is skipped. Switching to
        ' tab 1 fires ftabMain_SelectedIndexChanged, which first opens the current list row or a
        ' new record; the uiMstEmployeetype_NewData call below then replaces that with a blank
        ' record.
        If Me.ftabMain.SelectedIndex = 0 Then
            ftabMain.SelectedIndex = 1
            GoTo L_NewData
        End If

        Dim msgSaveBeforeMove As String = "Data has been changed. " & Chr(13) & Chr(10) & "Save data changes ?"
        Dim B As Boolean = Me.uiMstEmployeetype_ConfirmSaveBeforeMove(msgSaveBeforeMove)

        ' Cancel in the save prompt leaves the current record in place and returns False without
        ' calling the base handler.
        If B = False Then
            Me.Cursor = Cursors.Arrow
            Exit Function
        End If

L_NewData:
        Me.tbtnRowAdd.Enabled = False
        Call Me.uiMstEmployeetype_NewData()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNew_Click()
    End Function

    ''' <summary>
    ''' Reruns the paged retrieve with the current page number, page size and search filter.
    ''' </summary>
    Public Overrides Function btnLoad_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call Me.uiMstEmployeetype_Retrieve()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLoad_Click()
    End Function

    Public Overrides Function btnSave_Click() As Boolean
        ' uiMstEmployeetype_FormError returns True when validation fails; the save and the base
        ' handler are then skipped.
        If uiMstEmployeetype_FormError() = True Then Return True
        Me.tbtnRowAdd.Enabled = True
        Me.Cursor = Cursors.WaitCursor
        Call Me.uiMstEmployeetype_Save()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnSave_Click()
    End Function

    Public Overrides Function btnPrint_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call Me.uiMstEmployeetype_Print()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrint_Click()
    End Function

    Public Overrides Function btnDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call Me.uiMstEmployeetype_Delete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnDel_Click()
    End Function

    Public Overrides Function btnRowAdd_Click() As Boolean
        ' Add Row is disabled here and enabled again only by btnSave_Click or by entering tab 1.
        ' Until one of those happens, no further blank detail row can be added.
        tbtnRowAdd.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Call Me.uiMstEmployeetype_RowDetilAdd()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnRowDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call Me.uiMstEmployeetype_RowDetilDelete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    ''' <summary>
    ''' Each navigation button delegates to uiMstEmployeetype_First, Prev, Next or Last. These move
    ''' the list grid's current cell and reopen the record when tab 1 is showing.
    ''' </summary>
    Public Overrides Function btnFirst_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call Me.uiMstEmployeetype_First()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnPrev_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call Me.uiMstEmployeetype_Prev()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrev_Click()
    End Function

    Public Overrides Function btnNext_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call Me.uiMstEmployeetype_Next()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNext_Click()
    End Function

    Public Overrides Function btnLast_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call Me.uiMstEmployeetype_Last()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLast_Click()
    End Function

    ''' <summary>
    ''' Rebuilds the list grid's columns. With AutoGenerateColumns off, only these seven show, not
    ''' the extra "rows" total column. The column name employeetype_id is the one
    ''' uiMstEmployeetype_OpenRow reads to get the record id.
    ''' </summary>
    Private Function FormatDgvMstEmployeetype(ByRef objDgv As DataGridView) As Boolean
        Dim mDataGridViewColumn As DataGridViewColumn

        mDataGridViewColumn = CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeetype_modifydate", "employeetype_modifydate", "employeetype_modifydate", 100)
        objDgv.Columns.Clear()
        objDgv.Columns.AddRange(New DataGridViewColumn() {CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeetype_id", "ID", "employeetype_id", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeetype_name", "Name", "employeetype_name", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeetype_description", "Description", "employeetype_description", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeetype_createby", "Create By", "employeetype_createby", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeetype_createdate", "Create Date", "employeetype_createdate", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeetype_modifyby", "Modify By", "employeetype_modifyby", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeetype_modifydate", "Modify Date", "employeetype_modifydate", 100)})

        ' The list is view-only, and full-row selection makes the current row the unit that
        ' navigation, double-click and delete act on.
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False
        objDgv.AutoGenerateColumns = False
        objDgv.ReadOnly = True

        objDgv.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        ' Refresh, Preview and Print on the main toolbar are disabled whenever the list grid is
        ' formatted.
        tbtnRefresh.Enabled = False
        tbtnPrintPreview.Enabled = False
        tbtnPrint.Enabled = False

    End Function

    ''' <summary>
    ''' Keeps both id columns in the detail grid but hides them. Name and description stay editable
    ''' in place, while rows can only be added or removed through the Add Row and Del Row buttons.
    ''' </summary>
    Private Function FormatDgvMstEmployeetypedetail(ByRef objDgv As DataGridView) As Boolean
        Dim mDataGridViewColumn As DataGridViewColumn

        mDataGridViewColumn = CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeetypedetail_description", "employeetypedetail_description", "employeetypedetail_description", 100)
        objDgv.Columns.Clear()
        objDgv.Columns.AddRange(New DataGridViewColumn() { _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeetypedetail_id", "ID", "employeetypedetail_id", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeetype_id", "employeetype_id", "employeetype_id", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeetypedetail_name", "Name", "employeetypedetail_name", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeetypedetail_description", "Description", "employeetypedetail_description", 100)})
        objDgv.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.Columns("employeetypedetail_id").Visible = False
        objDgv.Columns("employeetype_id").Visible = False

    End Function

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

        ' Anchoring to all four sides makes both tab controls stretch with the form. Adding the
        ' values works because each AnchorStyles flag is a separate bit.
        ftabMain.Anchor = AnchorStyles.Bottom
        ftabMain.Anchor += AnchorStyles.Top
        ftabMain.Anchor += AnchorStyles.Right
        ftabMain.Anchor += AnchorStyles.Left
        ftabDataDetil.Anchor = AnchorStyles.Bottom
        ftabDataDetil.Anchor += AnchorStyles.Top
        ftabDataDetil.Anchor += AnchorStyles.Right
        ftabDataDetil.Anchor += AnchorStyles.Left

        ' Starts tab 1 in the inactive colour, matching the colours ftabMain_SelectedIndexChanged
        ' sets for tab 0.
        ftabMain.TabPages(1).BackColor = Color.Gainsboro

        'Tabpage mainlist
        Me.PnlDfSearch.Dock = DockStyle.Top
        Me.PnlDfSearch.Visible = False
        Me.PnlDfMain.Dock = DockStyle.Fill
        Me.DgvMstEmployeetype.Dock = DockStyle.Fill

        Me.FormatDgvMstEmployeetype(Me.DgvMstEmployeetype)

        'Tabpage maindata
        Me.FormatDgvMstEmployeetypedetail(Me.DgvMstEmployeetypedetail)
        Me.tbtnRowAdd.Visible = True
        Me.tbtnRowDel.Visible = True
        Me.ToolStripSeparator4.Visible = True


    End Function

    ''' <summary>
    ''' Removes the header text-box bindings. Load calls this before BindingStart because adding a
    ''' second binding for the same Text property throws.
    ''' </summary>
    Private Function BindingStop() As Boolean

        obj_Employeetype_id.DataBindings.Clear()
        obj_Employeetype_name.DataBindings.Clear()
        obj_Employeetype_description.DataBindings.Clear()
        obj_Employeetype_createby.DataBindings.Clear()
        obj_Employeetype_createdate.DataBindings.Clear()
        obj_Employeetype_modifyby.DataBindings.Clear()
        obj_Employeetype_modifydate.DataBindings.Clear()

        Return True
    End Function

    ''' <summary>
    ''' Binds each header text box's Text to the matching column of tbl_MstEmployeetype_Temp. The
    ''' boxes show the row under that table's currency manager, which is its only row after NewData
    ''' or OpenRowMaster.
    ''' </summary>
    Private Function BindingStart() As Boolean

        obj_Employeetype_id.DataBindings.Add(New Binding("Text", tbl_MstEmployeetype_Temp, "employeetype_id"))
        obj_Employeetype_name.DataBindings.Add(New Binding("Text", tbl_MstEmployeetype_Temp, "employeetype_name"))
        obj_Employeetype_description.DataBindings.Add(New Binding("Text", tbl_MstEmployeetype_Temp, "employeetype_description"))
        obj_Employeetype_createby.DataBindings.Add(New Binding("Text", tbl_MstEmployeetype_Temp, "employeetype_createby"))
        obj_Employeetype_createdate.DataBindings.Add(New Binding("Text", tbl_MstEmployeetype_Temp, "employeetype_createdate"))
        obj_Employeetype_modifyby.DataBindings.Add(New Binding("Text", tbl_MstEmployeetype_Temp, "employeetype_modifyby"))
        obj_Employeetype_modifydate.DataBindings.Add(New Binding("Text", tbl_MstEmployeetype_Temp, "employeetype_modifydate"))

        Return True
    End Function

    Private Function uiMstEmployeetype_NewData() As Boolean
        RaiseEvent FormBeforeNew()
        tbl_MstEmployeetype_Temp.Clear()
        objFormError.Clear()

        tbtnRowAdd.Enabled = False
        tbtnRowDel.Enabled = False

        ' Replaces the detail table so no lines of the previous record remain. New lines get
        ' employeetype_id 0 until save stamps the header id. Detail ids count up from 10 in steps
        ' of 10, so the first three added rows get 10, 20 and 30.
        tbl_MstEmployeetypedetail.Clear()
        tbl_MstEmployeetypedetail = clsDataset.CreateTblMstEmployeetypedetail()

        tbl_MstEmployeetypedetail.Columns("employeetype_id").DefaultValue() = 0
        tbl_MstEmployeetypedetail.Columns("employeetypedetail_id").DefaultValue() = System.DBNull.Value
        tbl_MstEmployeetypedetail.Columns("employeetypedetail_id").AutoIncrement = True
        tbl_MstEmployeetypedetail.Columns("employeetypedetail_id").AutoIncrementSeed = 10
        tbl_MstEmployeetypedetail.Columns("employeetypedetail_id").AutoIncrementStep = 10
        DgvMstEmployeetypedetail.DataSource = tbl_MstEmployeetypedetail

        ' Ends any edit on the previous header row first. AddNew followed by EndCurrentEdit then
        ' commits a blank header row, which the bound text boxes show as an Added row.
        Me.BindingContext(tbl_MstEmployeetype_Temp).EndCurrentEdit()
        Try
            Me.BindingContext(tbl_MstEmployeetype_Temp).AddNew()
            Me.BindingContext(tbl_MstEmployeetype_Temp).EndCurrentEdit()
            Me.BindingContext(tbl_MstEmployeetypedetail).EndCurrentEdit()
            ' The snapshots are taken after the blank row exists, so an untouched new record
            ' matches them. ConfirmSaveBeforeMove then treats it as unchanged, because an Added
            ' row is not returned by GetChanges(DataRowState.Modified).
            tbl_MstEmployeetype_Temp_Size = clsUtil.GetDataTableSize(tbl_MstEmployeetype_Temp)
            tbl_MstEmployeetypedetail_Size = clsUtil.GetDataTableSize(tbl_MstEmployeetypedetail)
        Catch ex As Exception
            ' Only the exception's Source is shown, not its message.
            MessageBox.Show(ex.Source)
        End Try

    End Function

    ''' <summary>
    ''' Reloads one page of headers into tbl_MstEmployeetype, passing the search filter, the page
    ''' number from bnpage, Page and _CHANNEL to DataFillPage. It then sets the total page count and
    ''' the paging button states.
    ''' </summary>
    Private Function uiMstEmployeetype_Retrieve() As Boolean
        Dim TotalRow As Integer
        Dim ContentLike As String = ""
        Dim Total_page As Integer = 0
        Dim search As String = ""
        Dim filter As String = ""
        Dim findCategory As String = CStr(cboCategories.SelectedItem)
        search = filter
        ' The list is emptied before anything is parsed, so an invalid page size or a failed fetch
        ' leaves the grid empty.
        tbl_MstEmployeetype.Clear()

        Try
            Page = CInt(bnrow.Text)
            ' Stops here with the list cleared when the page size is 0 or less. That is the case
            ' when Load did not read the "page" setting and bnrow still shows 0.
            If Page <= 0 Then Exit Function

            ' Only the selected category adds a condition, and every category searches with the
            ' text in txtSearchID. ID uses clsUtil.RefParser, while Name and Description use
            ' clsUtil.RefParserLike.
            If chkCategories.Checked = True Then

                If findCategory = "ID" Then
                    ContentLike = clsUtil.RefParser("employeetype_id", Me.txtSearchID)
                    If filter = "" Then
                        filter = " (" + ContentLike + ") "
                    Else
                        filter = filter + " AND  (" + ContentLike + ") "
                    End If
                End If

                If findCategory = "DESCRIPTION" Then
                    ContentLike = clsUtil.RefParserLike("employeetype_description", Me.txtSearchID)
                    If filter = "" Then
                        filter = " (" + ContentLike + ") "
                    Else
                        filter = filter + " AND  (" + ContentLike + ") "
                    End If
                End If

                If findCategory = "NAME" Then
                    ContentLike = clsUtil.RefParserLike("employeetype_name", Me.txtSearchID)
                    If filter = "" Then
                        filter = " (" + ContentLike + ") "
                    Else
                        filter = filter + " AND  (" + ContentLike + ") "
                    End If
                End If

            End If
            search = filter

            DataFillPage(tbl_MstEmployeetype, "gcMstEmployeetype_SelectWS", search, CInt(bnpage.Text), Page, _CHANNEL)

            ' The first row's "rows" value is the total number of matching records. An empty page
            ' leaves TotalRow at 0.
            If tbl_MstEmployeetype.Rows.Count > 0 Then
                TotalRow = CInt(tbl_MstEmployeetype.Rows(0)("rows"))
            End If

            DgvMstEmployeetype.DataSource = tbl_MstEmployeetype
            ' Total pages is TotalRow / Page rounded up. With 10 rows per page, 25 rows give 25
            ' Mod 10 = 5, so Floor(2.5) + 1 = 3; 20 rows give 20 / 10 = 2; and 0 rows give 0.
            bntotalPages.Text = CStr(IIf(TotalRow Mod Page > 0, Math.Floor(TotalRow / Page) + 1, TotalRow / Page))

            FormatToolbarList()

        Catch ex As Exception
            Dim errmessage As String = ex.Message
            MsgBox(errmessage)
        End Try

    End Function

    ''' <summary>
    ''' Sends the edited header and detail changes to the web service in one call, then refreshes
    ''' tbl_MstEmployeetype_Temp from the returned table, merges the saved header into the list and
    ''' reloads the details. FormBeforeSave and FormAfterSave are raised around the whole operation
    ''' whatever its outcome.
    ''' </summary>
    Private Function uiMstEmployeetype_Save() As Boolean
        Dim dbConn As New OleDbConnection(DSN)
        Dim Tempid As Object = New Object
        Dim _recState As Integer = 0
        Dim ds As New DataSet
        Dim MasterDataState As DataRowState
        Dim SaveResult As FormSaveResult
        Dim MasterBool As Boolean

        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeSave(Tempid)

        ' Pending text-box and grid-cell edits are pushed into their rows first. Without that, the
        ' last typed value would be missing from GetChanges.
        Me.BindingContext(tbl_MstEmployeetype_Temp).EndCurrentEdit()
        Dim tbl_MstEmployeetype_Changes As DataTable = tbl_MstEmployeetype_Temp.GetChanges()

        DgvMstEmployeetypedetail.EndEdit()
        Me.BindingContext(tbl_MstEmployeetypedetail).EndCurrentEdit()
        Dim tbl_MstEmployeetypedetail_Changes As DataTable = tbl_MstEmployeetypedetail.GetChanges

        ' When neither table has changes nothing is sent; the user is told everything is saved and
        ' the result is Nochanges.
        If tbl_MstEmployeetype_Changes IsNot Nothing Or tbl_MstEmployeetypedetail_Changes IsNot Nothing Then
            Try
                ' Rows(0) is the single header row that NewData or OpenRowMaster sets up. Its
                ' state before sending decides below whether the list gains a row or has one
                ' replaced.
                MasterDataState = tbl_MstEmployeetype_Temp.Rows(0).RowState
                Tempid = tbl_MstEmployeetype_Temp.Rows(0).Item("employeetype_id")
                If Not tbl_MstEmployeetype_Changes Is Nothing Then
                    ds.Tables.Add(tbl_MstEmployeetype_Changes)
                    ' The same table name is used below to read the header rows back out of ds
                    ' after the service call.
                    ds.Tables(ds.Tables.Count - 1).TableName = "tbl_Employeetype_Temp"
                End If
                If Not tbl_MstEmployeetypedetail_Changes Is Nothing Then

                    ' Every detail row in the live table that is still in Added state gets the
                    ' header id taken from Rows(0).
                    For _recState = 0 To tbl_MstEmployeetypedetail.Rows.Count - 1
                        If tbl_MstEmployeetypedetail.Rows(_recState).RowState = DataRowState.Added Then
                            tbl_MstEmployeetypedetail.Rows(_recState)("employeetype_id") = Tempid
                        End If
                    Next
                    ds.Tables.Add(tbl_MstEmployeetypedetail_Changes)
                    ds.Tables(ds.Tables.Count - 1).TableName = "tbl_EmployeetypeDetil_Temp"
                End If

                ' The service receives the whole change set, the header id and UserName. A False
                ' result is turned into an exception, so the catch below reports it like any other
                ' failure.
                MasterBool = wsDataset.uiMstEmployeeType_Save(ds, CStr(Tempid), UserName)
                If MasterBool = False Then
                    Throw New Exception("Cannot Save Data")
                End If

                ' The returned header table replaces the local one. AcceptChanges makes it the new
                ' unchanged baseline, so later change checks start from the saved values.
                If Not tbl_MstEmployeetype_Changes Is Nothing Then
                    tbl_MstEmployeetype_Temp.Clear()
                    tbl_MstEmployeetype_Temp.Merge(ds.Tables("tbl_Employeetype_Temp"))
                    tbl_MstEmployeetype_Temp.AcceptChanges()
                End If

                ' A newly created header is merged into the list as an extra row, and the list's
                ' binding position is moved to the end.
                If MasterDataState = DataRowState.Added Then
                    tbl_MstEmployeetype.Merge(tbl_MstEmployeetype_Temp)
                    Me.BindingContext(tbl_MstEmployeetype).Position = Me.BindingContext(tbl_MstEmployeetype).Count
                ElseIf MasterDataState = DataRowState.Modified Then
                    ' For an edited record, the list row at the list's current binding position is
                    ' removed and the saved copy merged in. This relies on that position still
                    ' being the record that was opened on tab 1.
                    Dim rowindex As Integer = Me.BindingContext(tbl_MstEmployeetype).Position
                    tbl_MstEmployeetype.Rows.Remove(tbl_MstEmployeetype.DefaultView(rowindex).Row)
                    tbl_MstEmployeetype.Merge(tbl_MstEmployeetype_Temp)
                    Me.BindingContext(tbl_MstEmployeetype).Position = Me.BindingContext(tbl_MstEmployeetype).Count
                End If
                SaveResult = FormSaveResult.SaveSuccess
                MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Reloads the detail lines from the service so the grid shows what was stored.
                If DgvMstEmployeetypedetail.Rows.Count > 0 Then
                    Call Me.uiMstEmployeetype_OpenRowDetil(CStr(Tempid), dbConn)
                End If

            Catch ex As Exception
                ' Any failure, including a False result from the service, ends in SaveError and a
                ' message that carries the exception text.
                SaveResult = FormSaveResult.SaveError
                MessageBox.Show("Data Cannot Be Saved" + Chr(13) + Chr(10) + ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
            End Try
        Else
            SaveResult = FormSaveResult.Nochanges
            MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        RaiseEvent FormAfterSave(Tempid, SaveResult)
        Me.Cursor = Cursors.Arrow

    End Function

    ''' <summary>
    ''' Writes a header change table through an OleDbDataAdapter inside the caller's transaction,
    ''' using insert and update stored procedures. Each parameter takes its value from the column of
    ''' the same name. Added rows go to the insert procedure and Modified rows to the update. The
    ''' adapter has no delete command, so a Deleted row makes Update throw.
    ''' </summary>
    Private Function uiMstEmployeetype_SaveMaster(ByRef dbConn As OleDbConnection, ByRef dbTrans As OleDbTransaction, ByRef employeetype_id As Object, ByVal objTbl As DataTable, ByVal MasterDataState As DataRowState) As Boolean

        Dim insertSQLString As String = "gcMstEmployeetype_Insert"
        Dim dbInsertComm As New OleDbCommand(insertSQLString, dbConn)
        dbInsertComm.CommandType = CommandType.StoredProcedure
        dbInsertComm.Parameters.Add(New OleDbParameter("@employeetype_id", OleDbType.VarWChar, 100, "employeetype_id"))
        dbInsertComm.Parameters.Add(New OleDbParameter("@employeetype_name", OleDbType.VarWChar, 50, "employeetype_name"))
        dbInsertComm.Parameters.Add(New OleDbParameter("@employeetype_description", OleDbType.VarWChar, 200, "employeetype_description"))
        dbInsertComm.Parameters.Add(New OleDbParameter("@employeetype_createby", OleDbType.VarWChar, 50, "employeetype_createby"))
        dbInsertComm.Parameters.Add(New OleDbParameter("@employeetype_createdate", OleDbType.DBTimeStamp, 8, "employeetype_createdate"))
        dbInsertComm.Parameters.Add(New OleDbParameter("@employeetype_modifyby", OleDbType.VarWChar, 50, "employeetype_modifyby"))
        dbInsertComm.Parameters.Add(New OleDbParameter("@employeetype_modifydate", OleDbType.DBTimeStamp, 8, "employeetype_modifydate"))


        Dim updateSQLString As String = "gcMstEmployeetype_Update"
        Dim dbUpdateComm As New OleDbCommand(updateSQLString, dbConn)
        dbUpdateComm.CommandType = CommandType.StoredProcedure
        dbUpdateComm.Parameters.Add(New OleDbParameter("@employeetype_id", OleDbType.VarWChar, 100, "employeetype_id"))
        dbUpdateComm.Parameters.Add(New OleDbParameter("@employeetype_name", OleDbType.VarWChar, 50, "employeetype_name"))
        dbUpdateComm.Parameters.Add(New OleDbParameter("@employeetype_description", OleDbType.VarWChar, 200, "employeetype_description"))
        dbUpdateComm.Parameters.Add(New OleDbParameter("@employeetype_createby", OleDbType.VarWChar, 50, "employeetype_createby"))
        dbUpdateComm.Parameters.Add(New OleDbParameter("@employeetype_createdate", OleDbType.DBTimeStamp, 8, "employeetype_createdate"))
        dbUpdateComm.Parameters.Add(New OleDbParameter("@employeetype_modifyby", OleDbType.VarWChar, 50, "employeetype_modifyby"))
        dbUpdateComm.Parameters.Add(New OleDbParameter("@employeetype_modifydate", OleDbType.DBTimeStamp, 8, "employeetype_modifydate"))


        dbInsertComm.Transaction = dbTrans
        dbUpdateComm.Transaction = dbTrans

        Dim dbDataAdapter As New OleDbDataAdapter
        dbDataAdapter.UpdateCommand = dbUpdateComm
        dbDataAdapter.InsertCommand = dbInsertComm

        Try
            dbDataAdapter.Update(objTbl) ' update table to database
            ' After the write, the first row's id is returned through the ByRef parameter, and
            ' tbl_MstEmployeetype_Temp is refilled from the written table.
            employeetype_id = objTbl.Rows(0)("employeetype_id")
            tbl_MstEmployeetype_Temp.Clear()
            tbl_MstEmployeetype_Temp.Merge(objTbl)
        Catch errOLEDb As OleDb.OleDbException
            ' Both handlers rethrow with this method's name in front of the original message, so
            ' the caller's message box shows where the write failed.
            Throw New Exception("Error Saving Data at Me.uiMstEmployeetype_SaveMaster(tbl_MstEmployeetype_Temp_Changes)" + Chr(13) + Chr(10) + "OLE DB Error: " + errOLEDb.Message)
        Catch err As Exception
            Throw New Exception("Error Saving Data at Me.uiMstEmployeetype_SaveMaster(tbl_MstEmployeetype_Temp_Changes)" + Chr(13) + Chr(10) + err.Message)
        End Try

        Return True
    End Function

    Private Function uiMstEmployeetype_SaveDetil(ByRef dbConn As OleDbConnection, ByRef dbTrans As OleDbTransaction, ByRef employeetype_id As Object, ByVal objTbl As DataTable, ByVal MasterDataState As DataRowState) As Boolean

        Dim mRecord As Integer
        Dim insertSQLString As String = "gcMstEmployeetypedetail_Insert"
        Dim dbInsertComm As New OleDbCommand(insertSQLString, dbConn)
        dbInsertComm.CommandType = CommandType.StoredProcedure

        ' add parameters to command, which will be passed to the stored procedure
        dbInsertComm.Parameters.Add(New OleDbParameter("@employeetypedetail_id", OleDbType.VarWChar, 100, "employeetypedetail_id"))
        dbInsertComm.Parameters.Add(New OleDbParameter("@employeetype_id", OleDbType.VarWChar, 100))
        dbInsertComm.Parameters.Add(New OleDbParameter("@employeetypedetail_name", OleDbType.VarWChar, 50, "employeetypedetail_name"))
        dbInsertComm.Parameters.Add(New OleDbParameter("@employeetypedetail_description", OleDbType.VarWChar, 255, "employeetypedetail_description"))

        dbInsertComm.Parameters("@employeetype_id").Value = CStr(employeetype_id)

        Dim updateSQLString As String = "gcMstEmployeetypedetail_Update"
        Dim dbUpdateComm As New OleDbCommand(updateSQLString, dbConn)
        dbUpdateComm.CommandType = CommandType.StoredProcedure
        ' add parameters to command, which will be passed to the stored procedure
        dbUpdateComm.Parameters.Add(New OleDbParameter("@employeetypedetail_id", OleDbType.VarWChar, 100, "employeetypedetail_id"))
        dbUpdateComm.Parameters.Add(New OleDbParameter("@employeetype_id", OleDbType.VarWChar, 100))
        dbUpdateComm.Parameters.Add(New OleDbParameter("@employeetypedetail_name", OleDbType.VarWChar, 50, "employeetypedetail_name"))
        dbUpdateComm.Parameters.Add(New OleDbParameter("@employeetypedetail_description", OleDbType.VarWChar, 255, "employeetypedetail_description"))

        dbUpdateComm.Parameters("@employeetype_id").Value = CStr(employeetype_id)

        Dim deleteSQLString As String = "gcMstEmployeetypedetail_Delete"
        Dim dbDeleteComm As New OleDbCommand(deleteSQLString, dbConn)
        dbDeleteComm.CommandType = CommandType.StoredProcedure
        ' add parameters to command, which will be passed to the stored procedure
        dbDeleteComm.Parameters.Add(New OleDbParameter("@employeetypedetail_id", OleDbType.VarWChar, 100, "employeetypedetail_id"))
        dbDeleteComm.Parameters.Add(New OleDbParameter("@employeetype_id", OleDbType.VarWChar, 100))
        dbDeleteComm.Parameters.Add(New OleDbParameter("@employeetypedetail_name", OleDbType.VarWChar, 50, "employeetypedetail_name"))
        dbDeleteComm.Parameters.Add(New OleDbParameter("@employeetypedetail_description", OleDbType.VarWChar, 255, "employeetypedetail_description"))

        dbDeleteComm.Parameters("@employeetype_id").Value = CStr(employeetype_id)

        dbInsertComm.Transaction = dbTrans
        dbUpdateComm.Transaction = dbTrans
        dbDeleteComm.Transaction = dbTrans

        Dim dbDataAdapter As New OleDbDataAdapter
        dbDataAdapter.UpdateCommand = dbUpdateComm
        dbDataAdapter.InsertCommand = dbInsertComm
        dbDataAdapter.DeleteCommand = dbDeleteComm

        Try
            ' The adapter sends Added rows to the insert procedure, Modified rows to the update
            ' and Deleted rows to the delete.
            dbDataAdapter.Update(objTbl) ' update table to database

        Catch errOLEDb As OleDb.OleDbException
            Throw New Exception("Error Saving Data at Me.uiMstEmployeetype_SaveDetil(tbl_MstEmployeetypedetail_Changes)" + Chr(13) + Chr(10) + "OLE DB Error: " + errOLEDb.Message)
        Catch err As Exception
            Throw New Exception("Error Saving Data at Me.uiMstEmployeetype_SaveDetil(tbl_MstEmployeetypedetail_Changes)" + Chr(13) + Chr(10) + err.Message)
        End Try

        Return True
    End Function

    Private Function uiMstEmployeetype_Print() As Boolean
    End Function

    ''' <summary>
    ''' Deletes the list grid's current row after a Yes/No confirmation. When no row is current,
    ''' only the before and after events are raised.
    ''' </summary>
    Private Function uiMstEmployeetype_Delete() As Boolean
        Dim tempID As Object = New Object
        Dim Msg As String = ""
        Dim SaveResult As FormSaveResult
        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeDelete(tempID)

        Me.Cursor = Cursors.WaitCursor
        If Not DgvMstEmployeetype.CurrentRow Is Nothing Then
            ' The dialog result is turned into a string and back into a number, and is then
            ' compared with DialogResult.Yes.
            Msg = CStr(CInt(MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)))
            If CDbl(Msg) = Windows.Forms.DialogResult.Yes Then
                uiMstEmployeetype_DeleteRow(DgvMstEmployeetype.CurrentRow.Index)
            End If
        End If
        RaiseEvent FormAfterDelete(tempID)

        Me.Cursor = Cursors.Arrow
    End Function

    ''' <summary>
    ''' Deletes the record through the service first. Only if that call returns without throwing is
    ''' the local list row removed and a neighbouring record loaded into the edit tables.
    ''' </summary>
    Private Function uiMstEmployeetype_DeleteRow(ByVal rowIndex As Integer) As Boolean
        Dim objRowView As DataGridViewRow
        Dim id As String
        objRowView = DgvMstEmployeetype.Rows(rowIndex)
        id = CStr(objRowView.Cells("Employeetype_id").Value)
        Try
            wsDataset.uiMstEmployeeType_DeleteRow(id)
            ' Grid row i is DefaultView row i, because a grid bound to a DataTable shows its
            ' DefaultView. With five rows: deleting index 0 opens index 1 before the removal
            ' shifts it to 0, and deleting index 4 opens index 3. Deleting index 2 removes first,
            ' so the old index 3 moves to 2 and is opened there.
            If DgvMstEmployeetype.Rows.Count > 1 Then
                Dim iRowIndex As Integer
                If rowIndex = 0 Then
                    iRowIndex = rowIndex + 1
                    uiMstEmployeetype_OpenRow(iRowIndex)
                    tbl_MstEmployeetype.Rows.Remove(tbl_MstEmployeetype.DefaultView(rowIndex).Row)
                ElseIf rowIndex = DgvMstEmployeetype.Rows.Count - 1 Then
                    iRowIndex = rowIndex - 1
                    uiMstEmployeetype_OpenRow(iRowIndex)
                    tbl_MstEmployeetype.Rows.Remove(tbl_MstEmployeetype.DefaultView(rowIndex).Row)
                Else
                    tbl_MstEmployeetype.Rows.Remove(tbl_MstEmployeetype.DefaultView(rowIndex).Row)
                    uiMstEmployeetype_OpenRow(rowIndex)
                End If
            Else
                ' When the last remaining row is deleted, the header edit table is emptied and no
                ' other record is opened.
                tbl_MstEmployeetype_Temp.Clear()
                tbl_MstEmployeetype.Rows.Remove(tbl_MstEmployeetype.DefaultView(rowIndex).Row)
            End If

        Catch errOle As OleDbException
            MessageBox.Show(errOle.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch errOle As Exception
            MessageBox.Show(errOle.Message)
        Finally
        End Try
    End Function

    ''' <summary>
    ''' Loads the header and detail lines of the list row at rowIndex into the edit tables while the
    ''' loading indicator is shown. A failure in either step is shown in a message box, and
    ''' FormAfterOpenRow is raised either way.
    ''' </summary>
    Private Function uiMstEmployeetype_OpenRow(ByVal rowIndex As Integer) As Boolean
        Dim dbConn As New OleDbConnection(DSN)
        Dim objRowView As DataGridViewRow
        Dim id As String
        objRowView = DgvMstEmployeetype.Rows(rowIndex)
        id = CStr(objRowView.Cells("employeetype_id").Value)
        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeOpenRow(id)
        fLoadingIndicator.Show()

        Try
            Me.uiMstEmployeetype_OpenRowMaster(id, dbConn)
            Me.uiMstEmployeetype_OpenRowDetil(id, dbConn)

        Catch err As Exception
            MessageBox.Show(err.Message, "Master Employee Type: uiMstEmployeetype_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Hiding the indicator in Finally means it closes even when the load fails.
            fLoadingIndicator.Hide()
        End Try

        RaiseEvent FormAfterOpenRow(id)
        Me.Cursor = Cursors.Arrow
        Return True
    End Function

    ''' <summary>
    ''' The header id must parse as an Integer for the service call; a non-numeric id throws and is
    ''' rethrown with this method's name in front. The service's table named
    ''' tbl_MstEmployeetypedetail replaces the field and is bound to the grid.
    ''' </summary>
    Private Function uiMstEmployeetype_OpenRowDetil(ByVal employeetype_id As String, ByVal dbConn As OleDbConnection) As Boolean

        Dim resultds As New DataSet
        fLoadingIndicator.SetMessage("Loading Open Data Master")
        fLoadingIndicator.Refresh()

        tbl_MstEmployeetypedetail.Clear()
        Try
            wsDataset.uiMstEmployeeType_OpenRowDetil(resultds, CInt(employeetype_id))
            tbl_MstEmployeetypedetail = resultds.Tables("tbl_MstEmployeetypedetail")
            DgvMstEmployeetypedetail.DataSource = tbl_MstEmployeetypedetail
        Catch err As Exception
            Throw New Exception("Master Employee Type: uiMstEmployeetype_OpenRowDetil()" _
            & Chr(13) & Chr(10) & err.Message)
        End Try
    End Function

    ''' <summary>
    ''' Adds the row through the detail table's currency manager, so it appears in the grid. When
    ''' the table was created by NewData, the row takes its defaults: employeetype_id 0 and the next
    ''' auto-increment id.
    ''' </summary>
    Private Function uiMstEmployeetype_RowDetilAdd() As Boolean
        Me.BindingContext(tbl_MstEmployeetypedetail).AddNew()
    End Function

    ''' <summary>
    ''' SelectedCells(0) throws when nothing is selected, which ends the method without deleting
    ''' anything. Removing a bound grid row deletes its DataRow: a loaded line is marked Deleted and
    ''' sent on the next save, while a line added since the last load just disappears.
    ''' </summary>
    Private Function uiMstEmployeetype_RowDetilDelete() As Boolean
        Dim DgvMstEmployeetypedetailCell As DataGridViewCell
        Try
            DgvMstEmployeetypedetailCell = DgvMstEmployeetypedetail.SelectedCells(0)
        Catch err As Exception
            Exit Function
        End Try

        If Not DgvMstEmployeetypedetail.CurrentRow Is Nothing AndAlso Not DgvMstEmployeetypedetail.CurrentRow.IsNewRow() Then
            DgvMstEmployeetypedetail.Rows.Remove(DgvMstEmployeetypedetail.CurrentRow)
        End If

    End Function

    ''' <summary>
    ''' On tab 1 a move asks about saving first unless DATA_ISLOCKED is set; on the list tab it
    ''' moves without asking. Cancel in that prompt leaves the current cell where it is.
    ''' </summary>
    Private Function uiMstEmployeetype_First() As Boolean
        Dim msgSaveBeforeMove As String = "Data has been changed. " & Chr(13) & Chr(10) & "Save data changes before move to first record ?"
        Dim FormAction As Integer = Me.ftabMain.SelectedIndex
        Dim B As Boolean
        If Me.DgvMstEmployeetype.Rows.Count > 0 Then
            If FormAction = 1 Then
                If DATA_ISLOCKED = True Then
                    B = True
                Else
                    B = Me.uiMstEmployeetype_ConfirmSaveBeforeMove(msgSaveBeforeMove)
                End If
            Else
                B = True
            End If

            If B = True Then
                ' Puts the current cell in column 1 of the first row.
                ' uiMstEmployeetype_RefreshPosition then reloads that record if tab 1 is showing.
                Me.DgvMstEmployeetype.CurrentCell = Me.DgvMstEmployeetype.Item(1, 0)
                Call Me.uiMstEmployeetype_RefreshPosition()
            End If
        End If

    End Function

    Private Function uiMstEmployeetype_Prev() As Boolean
        Dim msgSaveBeforeMove As String = "Data has been changed. " & Chr(13) & Chr(10) & "Save data changes before move to previous record ?"
        Dim FormAction As Integer = Me.ftabMain.SelectedIndex
        Dim B As Boolean
        If Me.DgvMstEmployeetype.Rows.Count > 0 Then
            If FormAction = 1 Then
                If DATA_ISLOCKED = True Then
                    B = True
                Else
                    B = Me.uiMstEmployeetype_ConfirmSaveBeforeMove(msgSaveBeforeMove)
                End If
            Else
                B = True
            End If

            If B = True Then
                ' Does nothing when the current row is already the first one.
                If Me.DgvMstEmployeetype.CurrentCell.RowIndex > 0 Then
                    Me.DgvMstEmployeetype.CurrentCell = Me.DgvMstEmployeetype.Item(1, Me.DgvMstEmployeetype.CurrentCell.RowIndex - 1)
                    Call Me.uiMstEmployeetype_RefreshPosition()
                End If
            End If
        End If
    End Function

    Private Function uiMstEmployeetype_Next() As Boolean
        Dim msgSaveBeforeMove As String = "Data has been changed. " & Chr(13) & Chr(10) & "Save data changes before move to next record ?"
        Dim FormAction As Integer = Me.ftabMain.SelectedIndex
        Dim B As Boolean
        If Me.DgvMstEmployeetype.Rows.Count > 0 Then
            If FormAction = 1 Then
                If DATA_ISLOCKED = True Then
                    B = True
                Else
                    B = Me.uiMstEmployeetype_ConfirmSaveBeforeMove(msgSaveBeforeMove)
                End If
            Else
                B = True
            End If

            If B = True Then
                ' Does nothing when the current row is already the last one.
                If Me.DgvMstEmployeetype.CurrentCell.RowIndex < (Me.DgvMstEmployeetype.Rows.Count - 1) Then
                    Me.DgvMstEmployeetype.CurrentCell = Me.DgvMstEmployeetype.Item(1, Me.DgvMstEmployeetype.CurrentCell.RowIndex + 1)
                    Call Me.uiMstEmployeetype_RefreshPosition()
                End If
            End If
        End If

    End Function

    Private Function uiMstEmployeetype_Last() As Boolean
        Dim msgSaveBeforeMove As String = "Data has been changed. " & Chr(13) & Chr(10) & "Save data changes before move to last record ?"
        Dim FormAction As Integer = Me.ftabMain.SelectedIndex
        Dim B As Boolean
        If Me.DgvMstEmployeetype.Rows.Count > 0 Then
            If FormAction = 1 Then
                If DATA_ISLOCKED = True Then
                    B = True
                Else
                    B = Me.uiMstEmployeetype_ConfirmSaveBeforeMove(msgSaveBeforeMove)
                End If
            Else
                B = True
            End If

            If B = True Then
                ' Jumps to the final row of the current page, not of the whole result set.
                Me.DgvMstEmployeetype.CurrentCell = Me.DgvMstEmployeetype.Item(1, Me.DgvMstEmployeetype.Rows.Count - 1)
                Call Me.uiMstEmployeetype_RefreshPosition()
            End If
        End If
    End Function

    ''' <summary>
    ''' Reopens the list's current row into the edit tables, but only while tab 1 is visible; on the
    ''' list tab moving the cursor is enough.
    ''' </summary>
    Private Function uiMstEmployeetype_RefreshPosition() As Boolean
        Dim FormAction As Integer = Me.ftabMain.SelectedIndex
        If FormAction = 1 Then
            Me.uiMstEmployeetype_OpenRow(DgvMstEmployeetype.CurrentRow.Index)
        End If
    End Function

    ''' <summary>
    ''' Returns True when the caller may leave the current record and False when it must stay. The
    ''' save dialog is shown only when a change is detected.
    ''' </summary>
    Private Function uiMstEmployeetype_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean

        Dim dbConn As New OleDbConnection(DSN)
        Dim tempEmployeetypeid As Object = New Object
        Dim rowIndex As Integer = 0
        Dim MasterDataState As DataRowState
        Dim B As Boolean = True
        Dim DataIsChanged As Boolean = False
        Dim SaveResult As FormSaveResult

        Me.BindingContext(tbl_MstEmployeetype_Temp).EndCurrentEdit()
        Me.BindingContext(tbl_MstEmployeetypedetail).EndCurrentEdit()

        ' ketemu metode lain untuk deteksi changes pada dataset
        If clsUtil.GetDataTableSize(tbl_MstEmployeetype_Temp) = tbl_MstEmployeetype_Temp_Size And tbl_MstEmployeetype_Temp.GetChanges(DataRowState.Modified) Is Nothing And _
            clsUtil.GetDataTableSize(tbl_MstEmployeetypedetail) = tbl_MstEmployeetypedetail_Size And tbl_MstEmployeetypedetail.GetChanges(DataRowState.Modified) Is Nothing Then
            ' Reached when both tables still match their size snapshots and neither has Modified
            ' rows. Size catches added or removed rows, GetChanges(Modified) catches edited
            ' values, and a blank Added header from NewData counts as neither, so the move goes
            ' ahead without a dialog.
            DataIsChanged = False
            Return True
        Else
            DataIsChanged = True
        End If

        If Not DgvMstEmployeetype.CurrentCell Is Nothing Or DataIsChanged = True Then
            Me.BindingContext(tbl_MstEmployeetype_Temp).EndCurrentEdit()
            ' GetChanges without a state filter also returns Added and Deleted rows. A new record
            ' that was typed into, or a detail list whose size changed, therefore leads to the
            ' prompt.
            Dim tbl_MstEmployeetype_Changes As DataTable = tbl_MstEmployeetype_Temp.GetChanges()
            DgvMstEmployeetypedetail.EndEdit()
            Me.BindingContext(tbl_MstEmployeetypedetail).EndCurrentEdit()
            Dim tbl_MstEmployeetypedetail_Changes As DataTable = tbl_MstEmployeetypedetail.GetChanges

            If tbl_MstEmployeetype_Changes IsNot Nothing Or tbl_MstEmployeetypedetail_Changes IsNot Nothing Then
                ' Yes saves through uiMstEmployeetype_Save and leaves B True, so the move
                ' continues. No also continues. Cancel returns False, and every caller then stays
                ' on the current record. The other results leave B True.
                Dim Result As DialogResult = MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Select Case Result
                    Case Windows.Forms.DialogResult.Yes
                        RaiseEvent FormBeforeSave(tempEmployeetypeid)
                        uiMstEmployeetype_Save()
                        RaiseEvent FormAfterSave(tempEmployeetypeid, SaveResult)
                    Case Windows.Forms.DialogResult.No
                        B = True
                    Case Windows.Forms.DialogResult.Cancel
                        B = False
                    Case Windows.Forms.DialogResult.Abort
                    Case Windows.Forms.DialogResult.Retry
                    Case Windows.Forms.DialogResult.Ignore
                End Select
            Else
                B = True
            End If
        End If

        Return B

    End Function

    ''' <summary>
    ''' Checks the header before saving, and only the name is required. A blank name puts the error
    ''' icon beside the field, shows a warning and returns True, so btnSave_Click skips the save; a
    ''' filled name clears the icon and returns False.
    ''' </summary>
    Private Function uiMstEmployeetype_FormError() As Boolean

        Try
            Dim strError As String = "", retVal As Boolean = False
            'Checking Name
            If obj_Employeetype_name.Text = "" Then
                strError = "Employee Type Name Can't be Empty!!!"
                objFormError.SetError(Me.obj_Employeetype_name, strError)
                Throw New Exception(strError)
            Else
                objFormError.SetError(Me.obj_Employeetype_name, "")
            End If

        Catch E As Exception
            MessageBox.Show(E.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return True
        End Try


        Return False
    End Function
    Private Sub uiMstEmployeetype_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim cltitemMyParam As New Collection

        objFormError.Clear()

        ' Host parameters are read only when a Browser is present; otherwise the fields keep their
        ' declared defaults.
        If Not Browser Is Nothing Then
            cltitemMyParam = Me.GetParameterCollection(Me.Parameter)
            _PROGID = Me.GetValueFromParameter(cltitemMyParam, "PROGID")
            _SESSIONID = Me.GetValueFromParameter(cltitemMyParam, "SESSIONID")
            _Company = Me.GetValueFromParameter(cltitemMyParam, "Company")
            _Company_CANBE_CHANGED = Me.GetBolValueFromParameter(cltitemMyParam, "COMPANY_CANBE_CHANGED")
            _Company_CANBE_BROWSED = Me.GetBolValueFromParameter(cltitemMyParam, "Company_CANBE_BROWSED")
        End If


        Me.DgvMstEmployeetype.DataSource = tbl_MstEmployeetype

        ' Program settings are merged only when the form is hosted in a Browser as the control
        ' named MainControl, or when it runs without a Browser in an application not named
        ' TransBrowser.
        If (Not Browser Is Nothing And Me.Name = "MainControl") Or (Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then
            Call Me.MergeProgramSetting(_PROGID)
        End If


        ' baca local settings        
        Me.wsDataset.Url = ServiceUrl

        Call Me.FormatToolbarList()

        If (Not Browser Is Nothing And Me.Name = "MainControl") Or (Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then
            ' Under the same hosting condition, the page size comes from the "page" setting.
            ' Otherwise Page stays 0 and retrieves do nothing until bnrow is changed.
            Me.Page = CInt(Me.GetSetting("page"))
        End If

        Me.bnrow.Text = CStr(Me.Page)
        Call InitLayoutUI()

        Call Me.BindingStop()
        Call Me.BindingStart()
        ' NewData gives the bound text boxes a blank header row and takes the size snapshots, so
        ' the form opens on a record that counts as unchanged.
        Call Me.uiMstEmployeetype_NewData()

        'Tabpage maindata
        Me.tbtnSave.Enabled = False
        ' The toolbar starts in list mode, matching the tab 0 case of
        ' ftabMain_SelectedIndexChanged.
        Me.tbtnDel.Enabled = False
        Me.tbtnLoad.Enabled = True
        Me.tbtnRowAdd.Enabled = False
        Me.tbtnRowDel.Enabled = False

        Me.tbtnQuery.Enabled = True
        ' The company search check box and combo are enabled from the host flags read above.
        Me.chkSearchCompany.Enabled = _Company_CANBE_CHANGED
        Me.cboSearchCompany.Enabled = _Company_CANBE_BROWSED

        If (Not Browser Is Nothing And Me.Name = "MainControl") Or (Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then
        End If

    End Sub

    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged
        ' Tab 0 is list mode: Load and Query are on and the edit buttons are off. Tab 1 is edit
        ' mode and loads the list's current row at once, or a blank record when the list has no
        ' current row.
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
            Case 1
                Me.tbtnSave.Enabled = True
                Me.tbtnDel.Enabled = True
                Me.tbtnLoad.Enabled = False
                Me.tbtnQuery.Enabled = False
                Me.tbtnRowAdd.Enabled = True
                Me.tbtnRowDel.Enabled = True
                Me.ftabMain.TabPages(0).BackColor = Color.Gainsboro
                Me.ftabMain.TabPages(1).BackColor = Color.WhiteSmoke

                If Not Me.DgvMstEmployeetype.CurrentRow Is Nothing Then
                    Me.uiMstEmployeetype_OpenRow(Me.DgvMstEmployeetype.CurrentRow.Index)
                Else
                    Me.uiMstEmployeetype_NewData()
                End If
        End Select

    End Sub

    Private Sub ftabMain_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles ftabMain.Selecting
        Select Case Me.ftabMain.SelectedIndex
            Case 0
            Case 1

        End Select
    End Sub
    Private Sub DgvMstEmployeetype_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstEmployeetype.CellDoubleClick

        ' Double-clicks on header cells report an index of -1 and are ignored. Otherwise switching
        ' to tab 1 opens the row through ftabMain_SelectedIndexChanged.
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then Exit Sub
        If Not DgvMstEmployeetype.CurrentRow Is Nothing Then
            Me.ftabMain.SelectedIndex = 1
        End If
    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub


    ''' <summary>
    ''' Called by the open-row worker to hand back its DataSet. Setting finish to True is what ends
    ''' the wait loop in uiMstEmployeetype_OpenRowMaster.
    ''' </summary>
    Public Sub receiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        mdataset = mds
        finish = mfinish
        worker = mworker
    End Sub

    ''' <summary>
    ''' Fetches the record's header through clsThread_OpenRowEmployeeType on a worker thread, waits until
    ''' receiveThread reports it, and loads it into tbl_MstEmployeetype_Temp as the unchanged state.
    ''' </summary>
    Private Function uiMstEmployeetype_OpenRowMaster(ByVal id As String, ByVal dbConn As OleDb.OleDbConnection) As Boolean
        mdataset = New DataSet
        ' finish is reset before the worker starts, so a True left over from an earlier open
        ' cannot end this wait early.
        finish = False
        objThreadClass = New clsThread_OpenRowEmployeeType(id, mdataset, ServiceUrl, Me, _CHANNEL, proxy, proxyip, proxyport, UserName, UserPassword)
        objNewThread = New System.Threading.Thread(AddressOf objThreadClass.StartThreadOpenRowMaster)
        objNewThread.Start()
        ' The loop pumps messages with Application.DoEvents every 10 ms so the form keeps
        ' painting, which also lets other clicks be handled during the wait. It ends only when
        ' receiveThread passes finish as True.
        While Not finish
            Application.DoEvents()
            System.Threading.Thread.Sleep(10)
        End While
        ' A missing or empty result throws, and uiMstEmployeetype_OpenRow reports the error.
        If mdataset Is Nothing OrElse mdataset.Tables.Count = 0 Then
            Throw New Exception("Cannot open record " & id)
        End If
        tbl_MstEmployeetype_Temp.Clear()
        ' Only the first table of the returned DataSet is used. AcceptChanges and the new size
        ' snapshot make the loaded header the unchanged baseline for ConfirmSaveBeforeMove.
        tbl_MstEmployeetype_Temp.Merge(mdataset.Tables(0))
        tbl_MstEmployeetype_Temp.AcceptChanges()
        tbl_MstEmployeetype_Temp_Size = clsUtil.GetDataTableSize(tbl_MstEmployeetype_Temp)
        Return True
    End Function

#Region "Toolbar List section"
    ''' <summary>
    ''' Sets the paging buttons from bnpage and bntotalPages, first correcting a page of 0 to 1.
    ''' With 3 total pages, page 3 disables Next and Last and page 1 disables Previous and First.
    ''' </summary>
    Private Function FormatToolbarList() As Boolean

        bnList.Visible = True
        bnpage.Enabled = True
        bntotalPages.Enabled = True
        bnRefresh.Enabled = True

        If CDbl(bnList.Items("bnpage").Text) = 0 Then
            bnList.Items("bnpage").Text = CStr(1)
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

    Private Sub bnMoveNextItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveNextItem.Click
        ' The button is disabled during the reload so repeat clicks are ignored, and Finally
        ' enables it again. Nothing happens at or past the last page, and errors caught here are
        ' not shown.
        bnMoveNextItem.Enabled = False
        Try
            If CInt(bnpage.Text) >= CInt(bntotalPages.Text) Then
                Exit Try
            End If
            bnpage.Text = CStr(CInt(bnpage.Text) + 1)
            Call Me.uiMstEmployeetype_Retrieve()
        Catch ex As Exception
            Dim errmessage As String = ex.Message
        Finally
            bnMoveNextItem.Enabled = True
        End Try
    End Sub

    Private Sub bnMovePreviousItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMovePreviousItem.Click
        ' Does nothing on page 1 or below. Otherwise it steps back one page and reloads.
        bnMovePreviousItem.Enabled = False

        Try
            If CInt(bnpage.Text) <= 1 Then
                Exit Try
            End If
            bnpage.Text = CStr(CInt(bnpage.Text) - 1)
            Call Me.uiMstEmployeetype_Retrieve()

        Catch ex As Exception
            Dim errmessage As String = ex.Message
        Finally
            bnMovePreviousItem.Enabled = True
        End Try
    End Sub

    Private Sub bnMoveLastItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveLastItem.Click
        ' Jumps to the page count worked out by the last retrieve and reloads that page.
        bnMoveLastItem.Enabled = False
        Try
            bnpage.Text = CStr(CInt(bntotalPages.Text))
            Call Me.uiMstEmployeetype_Retrieve()

        Catch ex As Exception
            Dim errmessage As String = ex.Message
        Finally
            bnMoveLastItem.Enabled = True
        End Try

    End Sub

    Private Sub bnMoveFirstItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveFirstItem.Click
        ' Returns to page 1 and reloads with the current filter.
        bnMoveFirstItem.Enabled = False
        Try
            bnpage.Text = CStr(1)
            Call Me.uiMstEmployeetype_Retrieve()

        Catch ex As Exception
            Dim errmessage As String = ex.Message
        Finally
            bnMoveFirstItem.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the current page with the current page size and filter.
    ''' </summary>
    Private Sub bnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnRefresh.Click
        Call Me.uiMstEmployeetype_Retrieve()
    End Sub


#End Region

End Class
