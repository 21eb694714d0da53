' Windows Forms screen for browsing and editing area master records, built on uiBase, whose
' toolbar click overrides route into the uiMstArea_ functions below. Tab 0 shows one page of
' records in DgvMstArea, filled into tbl_MstArea by uiMstArea_Retrieve through DataFillPage. Tab 1
' edits a single record held in tbl_MstArea_Temp, which the text boxes are bound to, plus detail
' rows in tbl_MstAreadetail. A record is fetched on a worker thread that hands its dataset back
' through receiveThread while the UI thread polls. Saves go to a web service from the toolbar, or
' through an OleDb transaction when a pending edit is confirmed before a move; both then patch the
' list table so the grid shows the saved row.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic
Public Class uiMstArea
    Inherits uiBase
    ''' <summary>
    ''' Caption used for the save, delete and validation message boxes.
    ''' </summary>
    Private Const mUiName As String = "Master Area"
    Private Const SHOW_SAVE_CONFIRMATION As Boolean = True
#Region "Event Declaration"
    ''' <summary>
    ''' Private events raised around opening, saving, creating and deleting a record; being Private,
    ''' only this class could subscribe. The id is passed ByRef, so a handler may change the
    ''' caller's variable.
    ''' </summary>
    Private Event FormBeforeOpenRow(ByRef id As Object)
    Private Event FormAfterOpenRow(ByRef id As Object)
    Private Event FormBeforeSave(ByRef id As Object)
    Private Event FormAfterSave(ByRef id As Object, ByVal result As uiBase.FormSaveResult)
    Private Event FormBeforeNew()
    Private Event FormBeforeDelete(ByRef id As Object)
    Private Event FormAfterDelete(ByRef id As Object)
#End Region

    'Form Mode
    Private FILTER_QUERY_MODE As Boolean
    ''' <summary>
    ''' When True, record navigation on the edit tab skips the save prompt and moves straight away.
    ''' </summary>
    Private DATA_ISLOCKED As Boolean

    'Data Model
    Private objFormError As New ErrorProvider
    ''' <summary>
    ''' Baseline sizes used to decide whether the user changed anything. The header baseline is
    ''' taken in both uiMstArea_NewData and uiMstArea_OpenRowMaster; the detail baseline only in
    ''' uiMstArea_NewData.
    ''' </summary>
    Private tbl_MstArea_Temp_Size As Long
    Private tbl_MstAreadetail_Size As Long
    ''' <summary>
    ''' tbl_MstArea holds the list page shown in DgvMstArea. tbl_MstArea_Temp holds the single
    ''' record under edit and is the source of the text-box bindings, so it is cleared and merged in
    ''' place rather than replaced, which would leave the bindings on the old object.
    ''' </summary>
    Private tbl_MstArea As DataTable = CreateTblMstArea()
    Private tbl_MstArea_Temp As DataTable = CreateTblMstArea()
    ''' <summary>
    ''' Detail rows for the edit tab. Unlike the header table, this one is replaced in
    ''' uiMstArea_NewData, so its grid DataSource and BindingContext lookups must go through the
    ''' field after that point.
    ''' </summary>
    Private tbl_MstAreadetail As DataTable = CreateTblMstAreadetail()


    'Web Services
    Friend wsDataset As New wsHRMSdtl.wsHRMSdtl
    ''' <summary>
    ''' Shown while uiMstArea_OpenRow waits for the worker thread, and hidden in its Finally block.
    ''' </summary>
    Public WithEvents fLoadingIndicator As New frmLoading
    'Thread Handling
    Private bolcancelnewdialog As Boolean = True
    Private bolconfirmsavebeforemove As Boolean = True
    ''' <summary>
    ''' Fields shared between the polling loop in uiMstArea_OpenRowMaster and receiveThread:
    ''' mdataset carries the result and finish ends the wait.
    ''' </summary>
    Private objThreadClass As clsThread_OpenRowArea
    Private objNewThread As System.Threading.Thread
    Private mdataset As DataSet
    Private worker As Boolean = True
    Private finish As Boolean = False
    ''' <summary>
    ''' Rows per page. It is read from the saved setting in uiMstArea_Load, shown in bnrow, and read
    ''' back from bnrow by uiMstArea_Retrieve.
    ''' </summary>
    Friend Page As Integer
    ''' <summary>
    ''' Start-up parameters. The defaults stand unless uiMstArea_Load finds a Browser and reads them
    ''' from Parameter; the two channel flags enable the channel search controls.
    ''' </summary>
    Private _PROGID As String = ""
    Private _SESSIONID As String = ""
    Private _CHANNEL As String = "BR"
    Private _CHANNEL_CANBE_CHANGED As Boolean = False
    Private _CHANNEL_CANBE_BROWSED As Boolean = False

    ''' <summary>
    ''' Callback for the worker started in uiMstArea_OpenRowMaster. It stores the dataset before
    ''' finish, so by the time the polling loop sees finish as True the result is already in
    ''' mdataset. It replaces the DataSet created before the thread started.
    ''' </summary>
    Public Sub receiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        mdataset = mds
        finish = mfinish
        worker = mworker
    End Sub

    ''' <summary>
    ''' Fetches the record's header through clsThread_OpenRowArea on a worker thread, waits until
    ''' receiveThread reports it, and loads it into tbl_MstArea_Temp as the unchanged state.
    ''' </summary>
    Private Function uiMstArea_OpenRowMaster(ByVal id As String, ByVal dbConn As OleDb.OleDbConnection) As Boolean
        ' Reset before the thread starts: a finish left True by an earlier open would end the wait
        ' at once with stale data.
        mdataset = New DataSet
        finish = False
        objThreadClass = New clsThread_OpenRowArea(id, mdataset, ServiceUrl, Me, _CHANNEL, proxy, proxyip, proxyport, UserName, UserPassword)
        objNewThread = New System.Threading.Thread(AddressOf objThreadClass.StartThreadOpenRowMaster)
        objNewThread.Start()
        ' Polls rather than joining the thread, so the form keeps painting; DoEvents also lets
        ' other clicks and events run during the wait. The loop ends only when receiveThread sets
        ' finish to True.
        While Not finish
            Application.DoEvents()
            System.Threading.Thread.Sleep(10)
        End While
        ' A missing or table-less result becomes an exception, which uiMstArea_OpenRow reports in
        ' a message box.
        If mdataset Is Nothing OrElse mdataset.Tables.Count = 0 Then
            Throw New Exception("Cannot open record " & id)
        End If
        ' Clear followed by Merge keeps the same DataTable instance, so the text boxes bound in
        ' BindingStart show the newly fetched record.
        tbl_MstArea_Temp.Clear()
        tbl_MstArea_Temp.Merge(mdataset.Tables(0))
        tbl_MstArea_Temp.AcceptChanges()
        ' Retaking the header baseline here means an opened record counts as unchanged, as far as
        ' the header goes, until the user edits it.
        tbl_MstArea_Temp_Size = clsUtil.GetDataTableSize(tbl_MstArea_Temp)
        Return True
    End Function

#Region "uiMstArea Functions"
    ''' <summary>
    ''' Toggles the search panel; the toolbar button's check state and FILTER_QUERY_MODE follow the
    ''' new visibility before the base handler runs.
    ''' </summary>
    Public Overrides Function btnQuery_Click() As Boolean
        PnlDfSearch.Visible = Not PnlDfSearch.Visible
        If PnlDfSearch.Visible Then
            FILTER_QUERY_MODE = True
            tbtnQuery.CheckState = CheckState.Checked
        Else
            FILTER_QUERY_MODE = False
            tbtnQuery.CheckState = CheckState.Unchecked
        End If
        Return MyBase.btnQuery_Click()
    End Function
    ''' <summary>
    ''' From the list tab, switching to tab 1 fires ftabMain_Selecting and SelectedIndexChanged
    ''' first, which run the save check and open the current row or a blank one; uiMstArea_NewData
    ''' then blanks the form. From the edit tab, the save prompt runs directly, and Cancel or a
    ''' failed save returns False without touching the record or calling the base handler.
    ''' </summary>
    Public Overrides Function btnNew_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        If ftabMain.SelectedIndex = 0 Then
            ftabMain.SelectedIndex = 1
        Else
            Dim Message As String = "Data has been changed. " & vbCrLf & "Save data changes ?"
            Dim bolEscape As Boolean
            bolEscape = uiMstArea_ConfirmSaveBeforeMove(Message)
            If Not bolEscape Then
                Me.Cursor = Cursors.Arrow
                Exit Function
            End If
        End If
        uiMstArea_NewData()
        ' The detail row buttons stay off for a new record.
        tbtnRowAdd.Enabled = False
        tbtnRowDel.Enabled = False
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNew_Click()
    End Function
    Public Overrides Function btnLoad_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstArea_Retrieve()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLoad_Click()
    End Function
    ''' <summary>
    ''' A validation failure returns True at once, without saving or calling the base handler.
    ''' </summary>
    Public Overrides Function btnSave_Click() As Boolean
        If uiMstArea_FormError() Then Return True
        Me.Cursor = Cursors.WaitCursor
        Call uiMstArea_Save()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnSave_Click()
    End Function
    Public Overrides Function btnPrint_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstArea_Print()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrint_Click()
    End Function
    Public Overrides Function btnDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstArea_Delete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnDel_Click()
    End Function
    Public Overrides Function btnRowAdd_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstArea_RowDetilAdd()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnRowDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstArea_RowDetilDelete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function
    ''' <summary>
    ''' Each navigation override wraps the matching uiMstArea_ move in a wait cursor before calling
    ''' the base handler.
    ''' </summary>
    Public Overrides Function btnFirst_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstArea_First()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function
    Public Overrides Function btnPrev_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstArea_Prev()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrev_Click()
    End Function
    Public Overrides Function btnNext_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstArea_Next()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNext_Click()
    End Function
    Public Overrides Function btnLast_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstArea_Last()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLast_Click()
    End Function
    ''' <summary>
    ''' Defines the list grid's columns by hand; with AutoGenerateColumns off, only these seven
    ''' appear. uiMstArea_OpenRow and uiMstArea_DeleteRow read cells by the name "area_id", so that
    ''' column must keep that name.
    ''' </summary>
    Private Function FormatDgvMstArea(ByRef objDgv As DataGridView) As Boolean
        Dim objColumn As DataGridViewColumn

        objColumn = CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "company_id", "company_id", "company_id", 100)
        objDgv.Columns.Clear()
        objDgv.Columns.AddRange(New DataGridViewColumn() _
        {CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "area_id", "ID", "area_id", 100), _
         CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "area_name", "Name", "area_name", 100), _
         CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "area_description", "Description", "area_description", 100), _
         CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "area_createby", "Create By", "area_createby", 100), _
         CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "area_createdate", "Create Date", "area_createdate", 100), _
         CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "area_modifyby", "Modify By", "area_modifyby", 100), _
         CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "area_modifydate", "Modify Date", "area_modifydate", 100)})

        ' Read-only with full-row selection: the grid is a picker, and editing happens on tab 1.
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False
        objDgv.AutoGenerateColumns = False
        objDgv.ReadOnly = True
        objDgv.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        ' The refresh and print buttons are turned off whenever the grid is formatted.
        tbtnRefresh.Enabled = False
        tbtnPrintPreview.Enabled = False
        tbtnPrint.Enabled = False
    End Function
    ''' <summary>
    ''' Sets toolbar captions, anchoring and docking once at load, then formats the list grid.
    ''' </summary>
    Private Function InitLayoutUI() As Boolean
        'Text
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

        'Anchoring
        ftabMain.Anchor = AnchorStyles.Bottom
        ftabMain.Anchor += AnchorStyles.Top
        ftabMain.Anchor += AnchorStyles.Right
        ftabMain.Anchor += AnchorStyles.Left
        ftabDataDetil.Anchor = AnchorStyles.Bottom
        ftabDataDetil.Anchor += AnchorStyles.Top
        ftabDataDetil.Anchor += AnchorStyles.Right
        ftabDataDetil.Anchor += AnchorStyles.Left


        'tab background color
        Me.ftabMain.TabPages(1).BackColor = System.Drawing.Color.Gainsboro

        'Panel Search Dock style
        PnlDfSearch.Dock = DockStyle.Top
        ' The search panel starts hidden; btnQuery_Click toggles it.
        PnlDfSearch.Visible = False
        PnlDfMain.Dock = DockStyle.Fill
        DgvMstArea.Dock = DockStyle.Fill
        FormatDgvMstArea(DgvMstArea)


        tbtnRowAdd.Visible = True
        tbtnRowDel.Visible = True
        ToolStripSeparator4.Visible = True

    End Function
    ''' <summary>
    ''' Removes the edit controls' bindings. BindingStart adds them again, and adding a second Text
    ''' binding to a control that already has one throws, so the two run as a pair.
    ''' </summary>
    Private Function BindingStop() As Boolean
        obj_Area_id.DataBindings.Clear()
        obj_Area_name.DataBindings.Clear()
        obj_Area_description.DataBindings.Clear()
        obj_Area_createby.DataBindings.Clear()
        obj_Area_createdate.DataBindings.Clear()
        obj_Area_modifyby.DataBindings.Clear()
        obj_Area_modifydate.DataBindings.Clear()
        Return True
    End Function

    ''' <summary>
    ''' Binds each text box to a column of tbl_MstArea_Temp; the controls show whichever row that
    ''' table's currency manager is positioned on.
    ''' </summary>
    Private Function BindingStart() As Boolean
        obj_Area_id.DataBindings.Add(New Binding("Text", tbl_MstArea_Temp, "area_id"))
        obj_Area_name.DataBindings.Add(New Binding("Text", tbl_MstArea_Temp, "area_name"))
        obj_Area_description.DataBindings.Add(New Binding("Text", tbl_MstArea_Temp, "area_description"))
        obj_Area_createby.DataBindings.Add(New Binding("Text", tbl_MstArea_Temp, "area_createby"))
        obj_Area_createdate.DataBindings.Add(New Binding("Text", tbl_MstArea_Temp, "area_createdate"))
        obj_Area_modifyby.DataBindings.Add(New Binding("Text", tbl_MstArea_Temp, "area_modifyby"))
        obj_Area_modifydate.DataBindings.Add(New Binding("Text", tbl_MstArea_Temp, "area_modifydate"))
        Return True
    End Function

    ''' <summary>
    ''' Blanks the edit tab for a new record. It empties the header table, rebuilds the detail
    ''' table, appends one committed blank header row and retakes both size baselines, so an
    ''' untouched new record counts as unchanged.
    ''' </summary>
    Private Function uiMstArea_NewData() As Boolean
        RaiseEvent FormBeforeNew()

        tbl_MstArea_Temp.Clear()
        objFormError.Clear()

        tbl_MstAreadetail.Clear()
        ' A fresh detail table replaces the old one, so the grid is re-pointed at it below. Its
        ' area_id auto-increments from 10 by 10, so added detail rows read 10, 20, 30 until a save
        ' stamps them with the header's id.
        tbl_MstAreadetail = CreateTblMstAreadetail()
        tbl_MstAreadetail.Columns("area_id").DefaultValue = 0
        tbl_MstAreadetail.Columns("area_id").DefaultValue = System.DBNull.Value
        tbl_MstAreadetail.Columns("area_id").AutoIncrement = True
        tbl_MstAreadetail.Columns("area_id").AutoIncrementSeed = 10
        tbl_MstAreadetail.Columns("area_id").AutoIncrementStep = 10

        DgvMstAreadetail.DataSource = tbl_MstAreadetail


        ' AddNew followed by EndCurrentEdit leaves one blank row in the Added state;
        ' uiMstArea_Save reads that state to decide whether to append to the list or replace a
        ' row.
        Me.BindingContext(tbl_MstArea_Temp).EndCurrentEdit()
        Try
            Me.BindingContext(tbl_MstArea_Temp).AddNew()
            Me.BindingContext(tbl_MstArea_Temp).EndCurrentEdit()
            Me.BindingContext(tbl_MstAreadetail).EndCurrentEdit()

            ' The baselines are taken after the blank row exists, so the size test does not count
            ' the blank row itself as a change.
            tbl_MstArea_Temp_Size = GetDataTableSize(tbl_MstArea_Temp)
            tbl_MstAreadetail_Size = GetDataTableSize(tbl_MstAreadetail)

        Catch ex As Exception
            ' Only the exception's Source is shown.
            MessageBox.Show(ex.Source)
        End Try

    End Function
    ''' <summary>
    ''' Loads one page of the list into tbl_MstArea. The page size comes from bnrow, the page number
    ''' from bnpage, and an optional filter from the chosen category and the text in txtSearchID.
    ''' The server returns the total match count in the "rows" column, which sets the total-page
    ''' count.
    ''' </summary>
    Private Function uiMstArea_Retrieve() As Boolean
        Dim RowCount As Integer
        Dim SearchCriteria As String = ""
        Dim introw As Integer = 0
        Dim TMPSrchStr As String = ""
        Dim SearchCategories As String
        Dim TMPSearchStr As String = ""
        SearchCategories = cboCategories.SelectedItem
        'becareful with serching data, it can be become hevy work
        SearchCriteria = TMPSearchStr
        ' The list is cleared before the page-size check, so a page size of zero or less leaves
        ' the grid empty and the total pages unchanged.
        tbl_MstArea.Clear()
        Try
            Me.Page = bnrow.Text
            If Me.Page <= 0 Then
                Exit Function
            End If
            ' The selected item can match only one category, so at most one clause is built and
            ' the AND branches are not reached. ID uses RefParser; the name and description
            ' categories use RefParserLike.
            If chkCategories.Checked Then
                If SearchCategories = "ID" Then
                    TMPSrchStr = RefParser("area_id", txtSearchID)
                    If TMPSearchStr = "" Then
                        TMPSearchStr = " (" & TMPSrchStr & ") "
                    Else
                        TMPSearchStr = TMPSearchStr & " AND " & " (" & TMPSrchStr & ") "
                    End If
                End If
                If SearchCategories = "DESCRIPTION" Then
                    TMPSrchStr = RefParserLike("area_description", txtSearchID)
                    If TMPSearchStr = "" Then
                        TMPSearchStr = " (" & TMPSrchStr & ") "
                    Else
                        TMPSearchStr = TMPSearchStr & " AND " & " (" & TMPSrchStr & ") "
                    End If
                End If
                If SearchCategories = "NAME" Then
                    TMPSrchStr = RefParserLike("area_name", txtSearchID)
                    If TMPSearchStr = "" Then
                        TMPSearchStr = " (" & TMPSrchStr & ") "
                    Else
                        TMPSearchStr = TMPSearchStr & " AND " & " (" & TMPSrchStr & ") "
                    End If
                End If
            End If

            ' An empty string here fetches the page without a filter.
            SearchCriteria = TMPSearchStr

            ' Passes the page number from bnpage and the page size from Me.Page, together with the
            ' filter and the channel.
            DataFillPage(tbl_MstArea, "gcMstArea_SelectWS", SearchCriteria, CInt(bnpage.Text), Me.Page, _CHANNEL)

            ' The total comes from the first row; an empty page leaves RowCount at 0.
            If tbl_MstArea.Rows.Count > 0 Then
                RowCount = tbl_MstArea.Rows(0).Item("rows")
            End If


            DgvMstArea.DataSource = tbl_MstArea
            ' Ceiling division of the total by the page size. For 45 matches at 20 per page, 45
            ' Mod 20 = 5, so Floor(2.25) + 1 = 3 pages; 40 matches give 40 / 20 = 2 pages; zero
            ' matches give 0.
            bntotalPages.Text = IIf((RowCount Mod Me.Page > 0), Math.Floor(RowCount / Me.Page) + 1, RowCount / Me.Page)
            ' The navigator buttons are re-enabled to suit the new page and total.
            FormatToolbarList()

        Catch ex As Exception
            ' Any failure, including non-numeric text in bnrow or bnpage, ends in this message
            ' box.
            MsgBox(ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Saves the edited record through the web service and patches the list to match.
    ''' EndCurrentEdit and EndEdit push pending text-box and grid edits into the tables first;
    ''' without them, GetChanges would miss the field being typed in. It sends only the header's
    ''' changed rows, and FormAfterSave receives the outcome in every case.
    ''' </summary>
    Private Function uiMstArea_Save() As Boolean
        Dim dbDset As New DataSet

        Dim area_id As Object
        area_id = New Object
        Dim counter As Integer = 0

        Dim tbl_MstArea_Temp_State As DataRowState
        Dim FormSaveResult As FormSaveResult
        Dim result As Boolean

        Me.Cursor = Cursors.WaitCursor

        RaiseEvent FormBeforeSave(area_id)

        Me.BindingContext(tbl_MstArea_Temp).EndCurrentEdit()
        Dim tbl_MstArea_Temp_Changes As DataTable
        tbl_MstArea_Temp_Changes = tbl_MstArea_Temp.GetChanges()
        DgvMstAreadetail.EndEdit()

        Me.BindingContext(tbl_MstAreadetail).EndCurrentEdit()
        Dim tbl_MstAreadetail_Changes As DataTable
        tbl_MstAreadetail_Changes = tbl_MstAreadetail.GetChanges()

        ' Or evaluates both sides; changes in either table are enough to attempt a save.
        If Not (tbl_MstArea_Temp_Changes Is Nothing) Or Not (tbl_MstAreadetail_Changes Is Nothing) Then


            Try

                ' The row state is read before any AcceptChanges, because it decides below whether
                ' the list gets a new row or an updated one. An empty header table throws here and
                ' ends in the error message.
                tbl_MstArea_Temp_State = tbl_MstArea_Temp.Rows(0).RowState()
                area_id = tbl_MstArea_Temp.Rows(0).Item("area_id")
                If Not tbl_MstArea_Temp_Changes Is Nothing Then
                    ' The changes table is renamed so it can be found by name after the call.
                    dbDset.Tables.Add(tbl_MstArea_Temp_Changes)
                    dbDset.Tables(dbDset.Tables.Count - 1).TableName = "tbl_MstArea_Temp"
                End If

                ' A False result is turned into an exception so that it shares the error path.
                result = wsDataset.uiMstArea_Save(dbDset, area_id, UserName)
                If Not result Then Throw New Exception("Cannot Save Data")
                ' From here the temp table reports no pending changes; a refused save keeps them.
                tbl_MstArea_Temp.AcceptChanges()
                ' The header table is rebuilt from the changes table that was sent, leaving just
                ' the saved row, and that row is then marked Unchanged.
                If Not tbl_MstArea_Temp_Changes Is Nothing Then
                    tbl_MstArea_Temp.Clear()
                    tbl_MstArea_Temp.Merge(dbDset.Tables("tbl_MstArea_Temp"))
                    tbl_MstArea_Temp.AcceptChanges()
                End If
                ' New detail rows take the header's area_id in place of their auto-increment
                ' placeholder before the detail table is marked unchanged.
                For counter = 0 To tbl_MstAreadetail.Rows.Count - 1
                    If tbl_MstAreadetail.Rows(counter).RowState = DataRowState.Added Then
                        tbl_MstAreadetail.Rows(counter).Item("area_id") = area_id
                    End If
                Next
                tbl_MstAreadetail.AcceptChanges()
                ' For an Added row, the saved row is merged into the list and the list moves to
                ' its end. For a Modified row, the list row at the current position is removed and
                ' the saved version merged back, so it reappears as the last row. Setting Position
                ' to Count lands on the last row because the currency manager clamps positions
                ' past the end.
                If tbl_MstArea_Temp_State = DataRowState.Added Then
                    tbl_MstArea.Merge(tbl_MstArea_Temp)
                    Me.BindingContext(tbl_MstArea).Position = Me.BindingContext(tbl_MstArea).Count
                Else
                    If tbl_MstArea_Temp_State = DataRowState.Modified Then
                        Dim intPosition As Integer
                        intPosition = Me.BindingContext(tbl_MstArea).Position
                        tbl_MstArea.Rows.Remove(tbl_MstArea.DefaultView(intPosition).Row)
                        tbl_MstArea.Merge(tbl_MstArea_Temp)
                        Me.BindingContext(tbl_MstArea).Position = Me.BindingContext(tbl_MstArea).Count
                    End If
                End If
                FormSaveResult = uiBase.FormSaveResult.SaveSuccess
                MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                FormSaveResult = uiBase.FormSaveResult.SaveError
                MessageBox.Show("Data Cannot Be Saved" & vbCrLf & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally

            End Try

        Else
            ' Neither table has pending changes.
            FormSaveResult = uiBase.FormSaveResult.Nochanges
            MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        RaiseEvent FormAfterSave(area_id, FormSaveResult)

        Me.Cursor = Cursors.Arrow
    End Function
    ''' <summary>
    ''' Writes changed header rows through an OleDb adapter inside the caller's transaction, using
    ''' stored procedures for insert and update. OleDb passes parameters by position, so each Add
    ''' must follow the procedure's parameter order; each parameter takes its value from the named
    ''' source column of the row being written. No delete command is set, so objTbl should hold only
    ''' Added or Modified rows.
    ''' </summary>
    Private Function uiMstArea_SaveMaster(ByRef dbConn As OleDb.OleDbConnection, ByRef dbTrans As OleDb.OleDbTransaction, ByRef area_id As Object, ByVal objTbl As DataTable, ByVal MasterDataState As DataRowState) As Boolean
        'becare full with area_id, you should call area_id by reference

        Dim insMstAreaCmd As New OleDb.OleDbCommand("gcMstArea_Insert", dbConn)
        insMstAreaCmd.CommandType = CommandType.StoredProcedure
        insMstAreaCmd.Parameters.Add(New OleDb.OleDbParameter("@area_id", OleDb.OleDbType.VarWChar, 100, "area_id"))
        insMstAreaCmd.Parameters.Add(New OleDb.OleDbParameter("@area_name", OleDb.OleDbType.VarWChar, 50, "area_name"))
        insMstAreaCmd.Parameters.Add(New OleDb.OleDbParameter("@area_description", OleDb.OleDbType.VarWChar, 200, "area_description"))
        insMstAreaCmd.Parameters.Add(New OleDb.OleDbParameter("@area_isdisabled", OleDb.OleDbType.Boolean, 1, "area_isdisabled"))
        insMstAreaCmd.Parameters.Add(New OleDb.OleDbParameter("@area_isgroup", OleDb.OleDbType.Boolean, 1, "area_isgroup"))
        insMstAreaCmd.Parameters.Add(New OleDb.OleDbParameter("@area_createby", OleDb.OleDbType.VarWChar, 100, "area_createby"))
        insMstAreaCmd.Parameters.Add(New OleDb.OleDbParameter("@area_createdate", OleDb.OleDbType.DBTimeStamp, 8, "area_createdate"))
        insMstAreaCmd.Parameters.Add(New OleDb.OleDbParameter("@area_modifyby", OleDb.OleDbType.VarWChar, 100, "area_modifyby"))
        insMstAreaCmd.Parameters.Add(New OleDb.OleDbParameter("@area_modifydate", OleDb.OleDbType.DBTimeStamp, 8, "area_modifydate"))
        insMstAreaCmd.Parameters.Add(New OleDb.OleDbParameter("@company_id", OleDb.OleDbType.VarWChar, 100, "company_id"))

        Dim updMstAreaCmd As New OleDb.OleDbCommand("gcMstArea_Update", dbConn)
        updMstAreaCmd.CommandType = CommandType.StoredProcedure
        updMstAreaCmd.Parameters.Add(New OleDb.OleDbParameter("@area_id", OleDb.OleDbType.VarWChar, 100, "area_id"))
        updMstAreaCmd.Parameters.Add(New OleDb.OleDbParameter("@area_name", OleDb.OleDbType.VarWChar, 50, "area_name"))
        updMstAreaCmd.Parameters.Add(New OleDb.OleDbParameter("@area_description", OleDb.OleDbType.VarWChar, 200, "area_description"))
        updMstAreaCmd.Parameters.Add(New OleDb.OleDbParameter("@area_isdisabled", OleDb.OleDbType.Boolean, 1, "area_isdisabled"))
        updMstAreaCmd.Parameters.Add(New OleDb.OleDbParameter("@area_isgroup", OleDb.OleDbType.Boolean, 1, "area_isgroup"))
        updMstAreaCmd.Parameters.Add(New OleDb.OleDbParameter("@area_createby", OleDb.OleDbType.VarWChar, 100, "area_createby"))
        updMstAreaCmd.Parameters.Add(New OleDb.OleDbParameter("@area_createdate", OleDb.OleDbType.DBTimeStamp, 8, "area_createdate"))
        updMstAreaCmd.Parameters.Add(New OleDb.OleDbParameter("@area_modifyby", OleDb.OleDbType.VarWChar, 100, "area_modifyby"))
        updMstAreaCmd.Parameters.Add(New OleDb.OleDbParameter("@area_modifydate", OleDb.OleDbType.DBTimeStamp, 8, "area_modifydate"))
        updMstAreaCmd.Parameters.Add(New OleDb.OleDbParameter("@company_id", OleDb.OleDbType.VarWChar, 100, "company_id"))

        ' Both commands join the caller's transaction; the caller commits or rolls back.
        insMstAreaCmd.Transaction = dbTrans
        updMstAreaCmd.Transaction = dbTrans

        Dim MstAreaAdapter As New OleDb.OleDbDataAdapter
        MstAreaAdapter.UpdateCommand = updMstAreaCmd
        MstAreaAdapter.InsertCommand = insMstAreaCmd

        Try

            ' Update runs the insert or the update command for each row according to its RowState.
            MstAreaAdapter.Update(objTbl)
            ' area_id is ByRef, so the caller sees the value the first row holds after the adapter
            ' ran.
            area_id = objTbl.Rows(0).Item("area_id")
            ' Reloads the edit table from the rows just written.
            tbl_MstArea_Temp.Clear()
            tbl_MstArea_Temp.Merge(objTbl)
        Catch odbcex As OleDb.OleDbException
            ' Errors are rethrown with context so the caller's Catch can roll back and report
            ' them.
            Throw New Exception("Error Saving Data at Me.uiMstArea_SaveMaster(tbl_MstArea_Temp_Changes)" & vbCrLf & "OLE DB Error: " & odbcex.Message)
        Catch ex As Exception
            Throw New Exception("Error Saving Data at Me.uiMstArea_SaveMaster(tbl_MstArea_Temp_Changes)" & vbCrLf & ex.Message)
        Finally
        End Try

        uiMstArea_SaveMaster = True
    End Function

    Private Function uiMstArea_Print() As Boolean
    End Function
    ''' <summary>
    ''' Asks for confirmation and deletes the grid's current row; with no current row, only the two
    ''' events fire.
    ''' </summary>
    Private Function uiMstArea_Delete() As Boolean
        Dim DeleteMessage As String = ""
        Dim area_id As Object = New Object
        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeDelete(area_id)

        Me.Cursor = Cursors.WaitCursor
        If Not DgvMstArea.CurrentRow Is Nothing Then
            ' The DialogResult is stored as text and compared with vbYes; with Option Strict Off,
            ' both sides convert to the same number for Yes.
            DeleteMessage = (MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question))
            If DeleteMessage = vbYes Then
                uiMstArea_DeleteRow(DgvMstArea.CurrentRow.Index)
            End If
        End If


        RaiseEvent FormAfterDelete(area_id)

        Me.Cursor = Cursors.Arrow

    End Function

    ''' <summary>
    ''' Deletes the record on the server by the area_id in the grid row, then removes it from the
    ''' list and opens a neighbouring row. If it was the only row, the edit table is emptied
    ''' instead. A failed server call leaves the list untouched.
    ''' </summary>
    Private Function uiMstArea_DeleteRow(ByVal rowIndex As Integer) As Boolean
        Dim area_id As String = CStr(DgvMstArea.Rows(rowIndex).Cells("area_id").Value)


        Try
            wsDataset.uiMstArea_DeleteRow(area_id)
            ' The neighbour is opened by grid index, so order matters. For the first row, index 1
            ' is opened before row 0 is removed, because afterwards it would be index 0; for the
            ' last row, the row above is opened. For a middle row, removal comes first so that
            ' rowIndex then points at the following row: deleting index 2 of 5 opens what was
            ' index 3.
            If DgvMstArea.Rows.Count > 1 Then
                Dim SelectRow As Integer
                If rowIndex = 0 Then
                    SelectRow = rowIndex + 1
                    uiMstArea_OpenRow(SelectRow)
                    ' The grid is bound to tbl_MstArea through its DefaultView, so a grid index
                    ' maps to the same row in that view.
                    tbl_MstArea.Rows.Remove(tbl_MstArea.DefaultView(rowIndex).Row)
                ElseIf rowIndex = DgvMstArea.Rows.Count - 1 Then
                    SelectRow = rowIndex - 1
                    uiMstArea_OpenRow(SelectRow)
                    tbl_MstArea.Rows.Remove(tbl_MstArea.DefaultView(rowIndex).Row)
                Else
                    tbl_MstArea.Rows.Remove(tbl_MstArea.DefaultView(rowIndex).Row)
                    uiMstArea_OpenRow(rowIndex)    'retrieve the latest data of selected row
                End If
            Else
                tbl_MstArea_Temp.Clear()
                tbl_MstArea.Rows.Remove(tbl_MstArea.DefaultView(rowIndex).Row)
            End If

        Catch odbcex As OleDb.OleDbException
            MessageBox.Show(odbcex.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
        End Try

    End Function

    ''' <summary>
    ''' Opens the grid row's record into the edit tab: it reads the row's area_id, shows the loading
    ''' form and fetches through uiMstArea_OpenRowMaster. Failures are shown in a message box, and
    ''' the loading form is hidden in Finally. It returns True whether or not the fetch succeeded.
    ''' </summary>
    Private Function uiMstArea_OpenRow(ByVal rowIndex As Integer) As Boolean
        Dim dbConn As New OleDb.OleDbConnection(DSN)
        Dim area_id As String = CStr(DgvMstArea.Rows(rowIndex).Cells("area_id").Value)

        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeOpenRow(area_id)

        fLoadingIndicator.Show()

        Try
            uiMstArea_OpenRowMaster(area_id, dbConn)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Master Area: uiMstArea_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            fLoadingIndicator.Hide()
        End Try

        RaiseEvent FormAfterOpenRow(area_id)

        Me.Cursor = Cursors.Arrow

        Return True

    End Function

    ''' <summary>
    ''' Adds a row to the current detail table through its currency manager; the auto-increment set
    ''' up in uiMstArea_NewData gives the row the next multiple of 10.
    ''' </summary>
    Private Function uiMstArea_RowDetilAdd() As Boolean

        Me.BindingContext(tbl_MstAreadetail).AddNew()

    End Function


    ''' <summary>
    ''' SelectedCells(0) throws when nothing is selected, and the Catch turns that into an early
    ''' exit.
    ''' </summary>
    Private Function uiMstArea_RowDetilDelete() As Boolean
        Try
            Dim currentCell = DgvMstAreadetail.SelectedCells(0)
        Catch ex As Exception
            Exit Function
        End Try


        If Not DgvMstAreadetail.CurrentRow Is Nothing Then
            ' The grid's placeholder new row cannot be removed, so it is skipped.
            If Not DgvMstAreadetail.CurrentRow.IsNewRow Then
                DgvMstAreadetail.Rows.Remove(DgvMstAreadetail.CurrentRow)
            End If
        End If

    End Function
    ''' <summary>
    ''' Moves to the first list row. On the edit tab the save prompt runs first, unless
    ''' DATA_ISLOCKED is set, and Cancel or a failed save stops the move. The current cell is placed
    ''' in column 1, and uiMstArea_RefreshPosition then reopens the record if the edit tab is
    ''' showing.
    ''' </summary>
    Private Function uiMstArea_First() As Boolean
        Dim Message As String = "Data has been changed. " & vbCrLf & "Save data changes before move to first record ?"
        Dim bolEscape As Boolean
        Dim CurrentTab As Integer
        CurrentTab = ftabMain.SelectedIndex
        If DgvMstArea.Rows.Count > 0 Then
            If CurrentTab = 1 Then
                If DATA_ISLOCKED Then
                    bolEscape = True
                Else
                    bolEscape = uiMstArea_ConfirmSaveBeforeMove(Message)
                End If
            Else
                bolEscape = True
            End If
            If bolEscape Then
                DgvMstArea.CurrentCell = DgvMstArea.Item(1, 0)
                uiMstArea_RefreshPosition()
            End If
        End If

    End Function
    ''' <summary>
    ''' Same pattern, one row up; on the first row nothing moves.
    ''' </summary>
    Private Function uiMstArea_Prev() As Boolean
        Dim Message As String = "Data has been changed. " & vbCrLf & "Save data changes before move to previous record ?"
        Dim bolEscape As Boolean
        Dim CurrentTab As Integer
        CurrentTab = ftabMain.SelectedIndex
        If DgvMstArea.Rows.Count > 0 Then
            If CurrentTab = 1 Then
                If DATA_ISLOCKED Then
                    bolEscape = True
                Else
                    bolEscape = uiMstArea_ConfirmSaveBeforeMove(Message)
                End If
            Else
                bolEscape = True
            End If
            If bolEscape Then
                If DgvMstArea.CurrentCell.RowIndex > 0 Then
                    DgvMstArea.CurrentCell = DgvMstArea.Item(1, DgvMstArea.CurrentCell.RowIndex - 1)
                    uiMstArea_RefreshPosition()
                End If
            End If
        End If

    End Function

    ''' <summary>
    ''' Same pattern, one row down; on the last row nothing moves.
    ''' </summary>
    Private Function uiMstArea_Next() As Boolean
        Dim Message As String = "Data has been changed. " & vbCrLf & "Save data changes before move to next record ?"
        Dim bolEscape As Boolean
        Dim CurrentTab As Integer
        CurrentTab = ftabMain.SelectedIndex
        If DgvMstArea.Rows.Count > 0 Then
            If CurrentTab = 1 Then
                If DATA_ISLOCKED Then
                    bolEscape = True
                Else
                    bolEscape = uiMstArea_ConfirmSaveBeforeMove(Message)
                End If
            Else
                bolEscape = True
            End If
            If bolEscape Then
                If DgvMstArea.CurrentCell.RowIndex < DgvMstArea.Rows.Count - 1 Then
                    DgvMstArea.CurrentCell = DgvMstArea.Item(1, DgvMstArea.CurrentCell.RowIndex + 1)
                    uiMstArea_RefreshPosition()
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Same pattern, moving to the last row.
    ''' </summary>
    Private Function uiMstArea_Last() As Boolean
        Dim Message As String = "Data has been changed. " & vbCrLf & "Save data changes before move to next record ?"

        Dim bolEscape As Boolean
        Dim CurrentTab As Integer
        CurrentTab = ftabMain.SelectedIndex
        If DgvMstArea.Rows.Count > 0 Then
            If CurrentTab = 1 Then
                If DATA_ISLOCKED Then
                    bolEscape = True
                Else
                    bolEscape = uiMstArea_ConfirmSaveBeforeMove(Message)
                End If
            Else
                bolEscape = True
            End If
            If bolEscape Then
                DgvMstArea.CurrentCell = DgvMstArea.Item(1, DgvMstArea.Rows.Count - 1)
                uiMstArea_RefreshPosition()
            End If
        End If
    End Function

    ''' <summary>
    ''' Reopens the current row only when the edit tab is showing; on the list tab, moving the
    ''' selection is enough.
    ''' </summary>
    Private Function uiMstArea_RefreshPosition() As Boolean
        Dim CurrentTab As Integer
        CurrentTab = ftabMain.SelectedIndex
        If CurrentTab = 1 Then
            uiMstArea_OpenRow(DgvMstArea.CurrentRow.Index)
        End If

    End Function
    ''' <summary>
    ''' Decides whether a move may go ahead, returning True to proceed. With no detected change it
    ''' returns True without a prompt. Otherwise, if either table has pending changes, it asks
    ''' Yes/No/Cancel. Yes saves the header through uiMstArea_SaveMaster in an OleDb transaction on
    ''' DSN and returns True only if the transaction committed. No returns True and leaves the edits
    ''' in the tables until the next open or new record replaces them. Cancel returns False.
    ''' </summary>
    Private Function uiMstArea_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean

        Dim dbConn As New OleDb.OleDbConnection(DSN)
        Dim dbTrans As OleDb.OleDbTransaction
        Dim counter As Integer = 0
        Dim area_id As Object = New Object
        Dim tbl_MstArea_Temp_State As DataRowState
        Dim MstSaveResult As Boolean = True
        Dim FormSaveResult As FormSaveResult
        'trap for empty record
        Dim bolChange As Boolean = False

        Me.BindingContext(tbl_MstArea_Temp).EndCurrentEdit()
        Me.BindingContext(tbl_MstAreadetail).EndCurrentEdit()
        ' Change detection compares GetDataTableSize with the snapshots taken in
        ' uiMstArea_NewData, the only place here that sets them. Equal sizes with no Modified row
        ' count as unchanged, and the move goes ahead without a prompt.
        If GetDataTableSize(tbl_MstArea_Temp) = tbl_MstArea_Temp_Size And tbl_MstArea_Temp.GetChanges(DataRowState.Modified) Is Nothing And _
            GetDataTableSize(tbl_MstAreadetail) = tbl_MstAreadetail_Size And tbl_MstAreadetail.GetChanges(DataRowState.Modified) Is Nothing Then
            bolChange = False
            Return True
        Else
            bolChange = True
        End If
        ' bolChange is True whenever this point is reached, so this block always runs.
        If Not DgvMstArea.CurrentCell Is Nothing Or bolChange Then
            Me.BindingContext(tbl_MstArea_Temp).EndCurrentEdit()

            Dim MessageSave As DialogResult
            Dim tbl_MstArea_Temp_Changes As DataTable
            tbl_MstArea_Temp_Changes = tbl_MstArea_Temp.GetChanges()
            DgvMstAreadetail.EndEdit()

            Me.BindingContext(tbl_MstAreadetail).EndCurrentEdit()
            Dim tbl_MstAreadetail_Changes As DataTable
            tbl_MstAreadetail_Changes = tbl_MstAreadetail.GetChanges()
            ' The size test can flag a difference that GetChanges does not see; in that case the
            ' move goes ahead without a prompt.
            If Not (tbl_MstArea_Temp_Changes Is Nothing) Or Not (tbl_MstAreadetail_Changes Is Nothing) Then
                MessageSave = MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Select Case MessageSave
                    Case DialogResult.Yes
                        'save
                        RaiseEvent FormBeforeSave(area_id)
                        ' The connection opens only on Yes and is closed in Finally.
                        dbConn.Open()
                        dbTrans = dbConn.BeginTransaction
                        Try
                            tbl_MstArea_Temp_State = tbl_MstArea_Temp.Rows(0).RowState()
                            area_id = tbl_MstArea_Temp.Rows(0).Item("area_id")
                            If Not tbl_MstArea_Temp_Changes Is Nothing Then
                                ' Only the header's changes are written here.
                                MstSaveResult = uiMstArea_SaveMaster(dbConn, dbTrans, area_id, tbl_MstArea_Temp_Changes, tbl_MstArea_Temp_State)
                                If Not MstSaveResult Then
                                    Throw New Exception("Cannot Save Master Data")
                                End If
                                tbl_MstArea_Temp.AcceptChanges()
                            End If

                            ' After the commit, the list is patched the same way as in
                            ' uiMstArea_Save.
                            dbTrans.Commit()
                            If tbl_MstArea_Temp_State = DataRowState.Added Then
                                tbl_MstArea.Merge(tbl_MstArea_Temp)
                                Me.BindingContext(tbl_MstArea).Position = Me.BindingContext(tbl_MstArea).Count
                            Else
                                If tbl_MstArea_Temp_State = DataRowState.Modified Then
                                    Dim intPosition As Integer
                                    intPosition = Me.BindingContext(tbl_MstArea).Position
                                    tbl_MstArea.Rows.Remove(tbl_MstArea.DefaultView(intPosition).Row)
                                    tbl_MstArea.Merge(tbl_MstArea_Temp)
                                    Me.BindingContext(tbl_MstArea).Position = Me.BindingContext(tbl_MstArea).Count
                                End If
                            End If

                            FormSaveResult = uiBase.FormSaveResult.SaveSuccess
                            MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            uiMstArea_ConfirmSaveBeforeMove = True
                        Catch ex As Exception
                            ' Rollback undoes any partial write, and returning False stops the
                            ' move so the user keeps the edits.
                            dbTrans.Rollback()
                            FormSaveResult = uiBase.FormSaveResult.SaveError
                            MessageBox.Show("Data Cannot Be Saved" & vbCrLf & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            uiMstArea_ConfirmSaveBeforeMove = False
                        Finally
                            dbConn.Close()
                        End Try
                        RaiseEvent FormAfterSave(area_id, FormSaveResult)
                    Case DialogResult.No
                        uiMstArea_ConfirmSaveBeforeMove = True
                    Case DialogResult.Cancel
                        uiMstArea_ConfirmSaveBeforeMove = False
                        Exit Function
                End Select
            Else
                uiMstArea_ConfirmSaveBeforeMove = True
            End If
        End If
    End Function
    ''' <summary>
    ''' Returns True when the form is invalid. The only check is for a non-empty area name; the
    ''' exception carries the message to the warning box, and the error icon is cleared once a name
    ''' is filled in.
    ''' </summary>
    Private Function uiMstArea_FormError() As Boolean
        Try
            Dim strError As String = ""
            Dim EntryError As Boolean = False


            If obj_Area_name.Text = "" Then
                strError = "Area Name Can't be Empty!!!"
                objFormError.SetError(obj_Area_name, strError)
                Throw New Exception(strError)
            End If

            objFormError.SetError(obj_Area_name, "")

        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return True
        End Try

        Return False
    End Function


#End Region

    ''' <summary>
    ''' Reads start-up parameters when hosted in a Browser, binds the list grid, points the web
    ''' service at ServiceUrl, restores the page size, lays out the form and binds the edit
    ''' controls. The settings branches run when hosted as MainControl, or when not hosted and the
    ''' product name differs from the one tested.
    ''' </summary>
    Private Sub uiMstArea_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim TMPArea As New Collection
        objFormError.Clear()
        If Not Browser Is Nothing Then

            TMPArea = GetParameterCollection(Parameter)
            _PROGID = GetValueFromParameter(TMPArea, "PROGID")
            _SESSIONID = GetValueFromParameter(TMPArea, "SESSIONID")
            _CHANNEL = GetValueFromParameter(TMPArea, "CHANNEL")
            _CHANNEL_CANBE_CHANGED = GetBolValueFromParameter(TMPArea, "CHANNEL_CANBE_CHANGED")
            _CHANNEL_CANBE_BROWSED = GetBolValueFromParameter(TMPArea, "CHANNEL_CANBE_BROWSED")
        End If

        DgvMstArea.DataSource = tbl_MstArea


        If (Not Browser Is Nothing And Me.Name = "MainControl") Or (Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then
            MergeProgramSetting(_PROGID)
        End If
        wsDataset.Url = ServiceUrl
        FormatToolbarList()
        If (Not Browser Is Nothing And Me.Name = "MainControl") Or (Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then
            ' The page size comes from the saved setting and is shown in bnrow, where
            ' uiMstArea_Retrieve reads it back.
            Page = GetSetting("page")
        End If
        bnrow.Text = Page
        InitLayoutUI()
        ' Stop runs before Start so the bindings are added exactly once.
        BindingStop()
        BindingStart()

        ' The initial toolbar state matches the list tab: load and query on; save, delete and the
        ' detail row buttons off.
        tbtnSave.Enabled = False
        tbtnDel.Enabled = False
        tbtnLoad.Enabled = True
        tbtnRowAdd.Enabled = False
        tbtnRowDel.Enabled = False
        tbtnQuery.Enabled = True

        ' The channel search controls follow the start-up flags, which stay False when there is no
        ' Browser.
        chkSearchChannel.Enabled = _CHANNEL_CANBE_CHANGED
        cboSearchChannel.Enabled = _CHANNEL_CANBE_BROWSED

        If (Not Browser Is Nothing And Me.Name = "MainControl") Or (Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then
        End If
    End Sub

    ''' <summary>
    ''' Sets the toolbar for the newly selected tab. Entering the edit tab opens the list's current
    ''' row, or starts a blank record when the list has no current row.
    ''' </summary>
    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged
        Dim message As String
        Select Case ftabMain.SelectedIndex
            Case 0
                tbtnSave.Enabled = False
                tbtnDel.Enabled = False
                tbtnLoad.Enabled = True
                tbtnQuery.Enabled = True
                tbtnRowAdd.Enabled = False
                tbtnRowDel.Enabled = False
                Me.ftabMain.TabPages(0).BackColor = System.Drawing.Color.WhiteSmoke
                Me.ftabMain.TabPages(1).BackColor = System.Drawing.Color.Gainsboro
            Case 1

                tbtnSave.Enabled = True
                tbtnDel.Enabled = True
                tbtnLoad.Enabled = False
                tbtnQuery.Enabled = False
                tbtnRowAdd.Enabled = False
                tbtnRowDel.Enabled = False
                Me.ftabMain.TabPages(0).BackColor = System.Drawing.Color.Gainsboro
                Me.ftabMain.TabPages(1).BackColor = System.Drawing.Color.WhiteSmoke

                If Not DgvMstArea.CurrentRow Is Nothing Then
                    uiMstArea_OpenRow(DgvMstArea.CurrentRow.Index)
                Else
                    uiMstArea_NewData()
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Runs the save check while SelectedIndex still reads 0, and cancels the tab change when the
    ''' check returns False; nothing runs when it reads 1.
    ''' </summary>
    Private Sub ftabMain_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles ftabMain.Selecting
        Dim Message As String

        Select Case ftabMain.SelectedIndex

            Case 0
                Message = "Data has been changed. " & vbCrLf & "Save data changes ?"
                Dim bolEscape As Boolean
                bolEscape = uiMstArea_ConfirmSaveBeforeMove(Message)
                If Not bolEscape Then
                    e.Cancel = True
                End If
            Case 1
        End Select

    End Sub
    ''' <summary>
    ''' Double-clicks on a header or row header have a negative index and are ignored. A
    ''' double-click on a row switches to the edit tab, whose change handler opens that row.
    ''' </summary>
    Private Sub DgvMstArea_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstArea.CellDoubleClick
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then
            Exit Sub
        End If

        If Not DgvMstArea.CurrentRow Is Nothing Then
            ftabMain.SelectedIndex = 1
        End If

    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub


#Region " Default Page "
    ''' <summary>
    ''' Sets the page navigator for the current page and total. Next and last are enabled unless the
    ''' page equals the total; previous and first are enabled only above page 1. With 3 pages, page
    ''' 3 disables next and last, and page 1 disables previous and first. A page of 0 is first reset
    ''' to 1.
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
    ''' Each page button disables itself while loading to block repeat clicks. Finally turns it back
    ''' on, even after Exit Sub, and errors are dropped silently.
    ''' </summary>
    Private Sub bnMoveNextItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveNextItem.Click

        bnMoveNextItem.Enabled = False
        Try
            ' Does nothing when already on or past the last page.
            If CInt(bnpage.Text) >= CInt(bntotalPages.Text) Then
                Exit Sub
            Else
                bnpage.Text = CInt(bnpage.Text) + 1
                uiMstArea_Retrieve()
            End If
        Catch ex As Exception

        Finally
            bnMoveNextItem.Enabled = True
        End Try
    End Sub
    Private Sub bnMovePreviousItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMovePreviousItem.Click
        bnMovePreviousItem.Enabled = False
        Try
            ' Does nothing when already on page 1 or below.
            If CInt(bnpage.Text) <= 1 Then
                Exit Sub
            Else
                bnpage.Text = CInt(bnpage.Text) - 1
                uiMstArea_Retrieve()
            End If
        Catch ex As Exception

        Finally
            bnMovePreviousItem.Enabled = True
        End Try
    End Sub
    Private Sub bnMoveLastItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveLastItem.Click
        bnMoveLastItem.Enabled = False
        Try
            ' Jumps straight to the page count set by the last retrieve.
            bnpage.Text = CInt(bntotalPages.Text)
            uiMstArea_Retrieve()
        Catch ex As Exception

        Finally
            bnMoveLastItem.Enabled = True
        End Try
    End Sub
    Private Sub bnMoveFirstItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveFirstItem.Click
        bnMoveFirstItem.Enabled = False
        Try
            ' Goes back to page 1 and reloads.
            bnpage.Text = 1
            uiMstArea_Retrieve()
        Catch ex As Exception
        Finally
            bnMoveFirstItem.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the current page with the current filter.
    ''' </summary>
    Private Sub bnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnRefresh.Click
        uiMstArea_Retrieve()
    End Sub
#End Region

End Class
