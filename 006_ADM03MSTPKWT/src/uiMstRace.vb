''' <summary>
''' Maintains race master records in a two-tab form: tab 0 lists one page of records fetched into
''' tbl_MstRace, and tab 1 edits a single record held in tbl_MstRace_Temp, whose columns are bound
''' to the obj_ controls, next to a detail grid on tbl_MstRacedetail. The toolbar overrides hand off
''' to the uiMstRace_ procedures, which open a row on a worker thread, save through the web service
''' or an OleDb transaction, delete through the web service, and move between list rows. Before a
''' record is replaced, uiMstRace_ConfirmSaveBeforeMove compares the edit tables with the sizes
''' captured when they were last loaded or reset, and asks whether to save. The pager buttons change
''' bnpage and rerun the retrieval, while bnrow supplies the rows per page.
''' </summary>
Public Class uiMstRace

    ' ======================================= CLASS MEMBERS ==================================================

    'Overridable form behaviors
    Private Const mUiName As String = "Master Race"
    Private Const SHOW_SAVE_CONFIRMATION As Boolean = True

    'Form Event
    Private Event FormBeforeOpenRow(ByRef id As Object)
    ''' <summary>
    ''' Lifecycle events raised by the open, save, new and delete procedures below; being Private,
    ''' they can only be handled inside this class.
    ''' </summary>
    Private Event FormAfterOpenRow(ByRef id As Object)
    Private Event FormBeforeSave(ByRef id As Object)
    Private Event FormAfterSave(ByRef id As Object, ByVal result As FormSaveResult)
    Private Event FormBeforeNew()
    Private Event FormBeforeDelete(ByRef id As Object)
    Private Event FormAfterDelete(ByRef id As Object)

    'Query Filter Mode
    Private FILTER_QUERY_MODE As Boolean
    ''' <summary>
    ''' When True, the First, Prev, Next and Last procedures move without offering to save changes.
    ''' </summary>
    Private DATA_ISLOCKED As Boolean

    'Class Objects & Variables
    Private objFormError As New ErrorProvider
    ''' <summary>
    ''' Baseline sizes from GetDataTableSize, taken after a new record is prepared or a record is
    ''' opened; uiMstRace_ConfirmSaveBeforeMove treats a different current size as an unsaved
    ''' change.
    ''' </summary>
    Private tbl_MstRace_Temp_Size As Long
    Private tbl_MstRacedetail_Size As Long
    ''' <summary>
    ''' tbl_MstRace holds the current list page, while tbl_MstRace_Temp is the single-record edit
    ''' buffer bound to the edit controls, so edits go into a separate table from the list.
    ''' </summary>
    Private tbl_MstRace As DataTable = CreateTblMstRace()
    Private tbl_MstRace_Temp As DataTable = CreateTblMstRace()
    ''' <summary>
    ''' Replaced with a fresh table in uiMstRace_NewData, which is why the detail grid's DataSource
    ''' is reassigned there.
    ''' </summary>
    Private tbl_MstRacedetail As DataTable = CreateTblMstRacedetail()
    Friend wsDataset As New wsHRMSdtl.wsHRMSdtl

    Public WithEvents fLoadingIndicator As New frmLoading
    ''' <summary>
    ''' Rows per page: loaded from the "page" setting at startup, shown in bnrow and read back from
    ''' bnrow on each retrieval; while it is 0, retrieval does nothing.
    ''' </summary>
    Friend Page As Integer
    Private bolcancelnewdialog As Boolean = True
    Private bolconfirmsavebeforemove As Boolean = True
    ''' <summary>
    ''' Worker that fetches one record; it is handed this form and reports back through
    ''' receiveThread.
    ''' </summary>
    Private objThreadClass As clsThread_OpenRowRace
    Private objNewThread As System.Threading.Thread

    ''' <summary>
    ''' Written by receiveThread; finish ends the polling loop in uiMstRace_OpenRowMaster.
    ''' </summary>
    Private mdataset As DataSet
    Private worker As Boolean = True
    Private finish As Boolean = False

    'Program parameters
    Private _PROGID As String = ""
    Private _SESSIONID As String = ""
    ''' <summary>
    ''' Default channel, overwritten from the host parameters when a Browser is present; passed to
    ''' the list query and to the record-fetch worker.
    ''' </summary>
    Private _CHANNEL As String = "BR"
    Private _CHANNEL_CANBE_CHANGED As Boolean = False
    Private _CHANNEL_CANBE_BROWSED As Boolean = False
    '===================================== UI BEHAVIOR PROCEDURES ==========================================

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

    Public Overrides Function btnNew_Click() As Boolean
        Cursor = Cursors.WaitCursor

        'Confirmation Message before move to new data
        If ftabMain.SelectedIndex = 0 Then
            ' From the list tab, switching to the edit tab is the only step here; the tab events
            ' handle confirmation and open or reset a record before uiMstRace_NewData clears it.
            ftabMain.SelectedIndex = 1
        Else
            ' Already on the edit tab: the user may save, discard or cancel, and Cancel or a
            ' failed save leaves the current record in place.
            Dim msg As String = "Data has been changed. " & vbNewLine & "Save data changes ?"
            Dim Flag As Boolean = uiMstRace_ConfirmSaveBeforeMove(msg)
            If Flag = False Then
                Cursor = Cursors.Arrow
                ' Exit Function returns False without calling the base handler.
                Exit Function
            End If
        End If

        uiMstRace_NewData()
        Me.tbtnRowAdd.Enabled = False
        Me.tbtnRowDel.Enabled = False

        Cursor = Cursors.Arrow
        Return MyBase.btnNew_Click()
    End Function

    Public Overrides Function btnLoad_Click() As Boolean
        Cursor = Cursors.WaitCursor
        uiMstRace_Retrieve()
        Cursor = Cursors.Arrow
        Return MyBase.btnLoad_Click()
    End Function

    Public Overrides Function btnSave_Click() As Boolean
        'Validate Form
        If uiMstRace_FormError() = True Then
            ' Validation failed and its message has been shown, so return without saving or
            ' calling the base handler.
            Return True
        End If

        'Save
        Cursor = Cursors.WaitCursor
        uiMstRace_Save()
        Cursor = Cursors.Arrow
        Return MyBase.btnSave_Click()
    End Function

    Public Overrides Function btnPrint_Click() As Boolean
        Cursor = Cursors.WaitCursor
        uiMstRace_Print()
        Cursor = Cursors.Arrow
        Return MyBase.btnPrint_Click()
    End Function

    Public Overrides Function btnDel_Click() As Boolean
        Cursor = Cursors.WaitCursor
        uiMstRace_Delete()
        Cursor = Cursors.Arrow
        Return MyBase.btnDel_Click()
    End Function

    Public Overrides Function btnRowAdd_Click() As Boolean
        Cursor = Cursors.WaitCursor
        uiMstRace_RowDetilAdd()
        Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnRowDel_Click() As Boolean
        Cursor = Cursors.WaitCursor
        uiMstRace_RowDetilDelete()
        Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnFirst_Click() As Boolean
        Cursor = Cursors.WaitCursor
        uiMstRace_First()
        Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnPrev_Click() As Boolean
        Cursor = Cursors.WaitCursor
        uiMstRace_Prev()
        Cursor = Cursors.Arrow
        Return MyBase.btnPrev_Click()
    End Function

    Public Overrides Function btnNext_Click() As Boolean
        Cursor = Cursors.WaitCursor
        uiMstRace_Next()
        Cursor = Cursors.Arrow
        Return MyBase.btnNext_Click()
    End Function

    Public Overrides Function btnLast_Click() As Boolean
        Cursor = Cursors.WaitCursor
        uiMstRace_Last()
        Cursor = Cursors.Arrow
        Return MyBase.btnLast_Click()
    End Function

    ''' <summary>
    ''' Replaces the list grid's columns with seven race columns built by CreateDataGridViewColumn
    ''' and makes the grid a read-only, full-row-selection list.
    ''' </summary>
    Private Function FormatDgvMstRace(ByRef objDgv As DataGridView) As Boolean
        'Master Race
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "company_id", "company_id", "company_id", 100)

        'End Setting
        objDgv.Columns.Clear()
        ' The column collection is cleared just above, so rerunning this AddRange does not
        ' duplicate columns.
        objDgv.Columns.AddRange({ _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "race_id", "ID", "race_id", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "race_name", "Name", "race_name", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "race_description", "Description", "race_description", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "race_createby", "Create By", "race_createby", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "race_createdate", "Create Date", "race_createdate", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "race_modifyby", "Modify By", "race_modifyby", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "race_modifydate", "Modify Date", "race_modifydate", 100)})

        'Behaviour
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False
        ' With AutoGenerateColumns off, binding tbl_MstRace shows only the columns added above, so
        ' other table columns such as the flags and company_id stay hidden.
        objDgv.AutoGenerateColumns = False
        objDgv.ReadOnly = True
        objDgv.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        'Info
        tbtnRefresh.Enabled = False
        tbtnPrintPreview.Enabled = False
        tbtnPrint.Enabled = False
    End Function

    ''' <summary>
    ''' Sets toolbar captions, anchors both tab controls to all four edges, docks the search panel
    ''' above the list and formats the list grid; called once from uiMstRace_Load.
    ''' </summary>
    Private Function InitLayoutUI() As Boolean
        'External Layout form customization 
        'ToolBar Text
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
        'Tab Control Layout
        ftabMain.Anchor = AnchorStyles.Bottom
        ' AnchorStyles are bit flags, so adding each distinct value once builds Top, Bottom, Left
        ' and Right; adding Bottom (2) twice would give 4, which is Left.
        ftabMain.Anchor += AnchorStyles.Top
        ftabMain.Anchor += AnchorStyles.Right
        ftabMain.Anchor += AnchorStyles.Left

        ftabDataDetil.Anchor = AnchorStyles.Bottom
        ftabDataDetil.Anchor += AnchorStyles.Top
        ftabDataDetil.Anchor += AnchorStyles.Right
        ftabDataDetil.Anchor += AnchorStyles.Left
        '============================================================================== 
        ftabMain.TabPages(1).BackColor = Color.Gainsboro
        '============================================================================== 
        PnlDfSearch.Dock = DockStyle.Top
        ' The search panel starts hidden, and btnQuery_Click toggles it.
        PnlDfSearch.Visible = False
        PnlDfMain.Dock = DockStyle.Fill

        DgvMstRace.Dock = DockStyle.Fill
        Me.FormatDgvMstRace(DgvMstRace)
        tbtnRowAdd.Visible = True
        tbtnRowDel.Visible = True
        ToolStripSeparator4.Visible = True
    End Function

    ''' <summary>
    ''' Clears every binding that BindingStart adds; WinForms throws when a second binding targets
    ''' the same control property, so this must run before BindingStart.
    ''' </summary>
    Private Function BindingStop() As Boolean
        'Unbinding Controls
        obj_Race_id.DataBindings.Clear()
        obj_Race_name.DataBindings.Clear()
        obj_Race_description.DataBindings.Clear()
        obj_Race_isdisabled.DataBindings.Clear()
        obj_Race_isgroup.DataBindings.Clear()
        obj_Race_createby.DataBindings.Clear()
        obj_Race_createdate.DataBindings.Clear()
        obj_Race_modifyby.DataBindings.Clear()
        obj_Race_modifydate.DataBindings.Clear()
        obj_Company_id.DataBindings.Clear()
        Return True
    End Function

    ''' <summary>
    ''' Binds the edit controls to tbl_MstRace_Temp; the form's BindingContext currency manager for
    ''' that table decides which row they show, which is why the edit procedures call EndCurrentEdit
    ''' on the same context before reading changes.
    ''' </summary>
    Private Function BindingStart() As Boolean
        'Rebinding Controls
        obj_Race_id.DataBindings.Add(New Binding("Text", tbl_MstRace_Temp, "race_id"))
        obj_Race_name.DataBindings.Add(New Binding("Text", tbl_MstRace_Temp, "race_name"))
        obj_Race_description.DataBindings.Add(New Binding("Text", tbl_MstRace_Temp, "race_description"))
        ' The two flag columns bind to the check boxes' Checked property rather than Text.
        obj_Race_isdisabled.DataBindings.Add(New Binding("Checked", tbl_MstRace_Temp, "race_isdisabled"))
        obj_Race_isgroup.DataBindings.Add(New Binding("Checked", tbl_MstRace_Temp, "race_isgroup"))
        obj_Race_createby.DataBindings.Add(New Binding("Text", tbl_MstRace_Temp, "race_createby"))
        obj_Race_createdate.DataBindings.Add(New Binding("Text", tbl_MstRace_Temp, "race_createdate"))
        obj_Race_modifyby.DataBindings.Add(New Binding("Text", tbl_MstRace_Temp, "race_modifyby"))
        obj_Race_modifydate.DataBindings.Add(New Binding("Text", tbl_MstRace_Temp, "race_modifydate"))
        obj_Company_id.DataBindings.Add(New Binding("Text", tbl_MstRace_Temp, "company_id"))
        Return True
    End Function
    '===================================== UI MAIN PROCEDURES ==========================================
    Private Function uiMstRace_NewData() As Boolean
        ' Resets the edit tab to one blank master row and an empty detail table, then records
        ' their sizes as the baseline that uiMstRace_ConfirmSaveBeforeMove compares against.
        RaiseEvent FormBeforeNew()

        'Clear Data
        tbl_MstRace_Temp.Clear()
        objFormError.Clear()
        tbl_MstRacedetail.Clear()
        ' A fresh table replaces the cleared one, so the grid is rebound below; new detail rows
        ' get race_id 0 and racedetail_line 10, 20, 30 and so on from seed 10 and step 10.
        tbl_MstRacedetail = CreateTblMstRacedetail()
        tbl_MstRacedetail.Columns("race_id").DefaultValue = 0
        tbl_MstRacedetail.Columns("racedetail_line").DefaultValue = DBNull.Value
        tbl_MstRacedetail.Columns("racedetail_line").AutoIncrement = True
        tbl_MstRacedetail.Columns("racedetail_line").AutoIncrementSeed = 10
        tbl_MstRacedetail.Columns("racedetail_line").AutoIncrementStep = 10
        DgvMstRacedetail.DataSource = tbl_MstRacedetail

        'NewRow
        Me.BindingContext(tbl_MstRace_Temp).EndCurrentEdit()
        Try
            ' AddNew adds a row through the currency manager, and the following EndCurrentEdit
            ' commits it to the table as an Added row, so the baseline size includes it and a
            ' later save inserts it.
            Me.BindingContext(tbl_MstRace_Temp).AddNew()

            'Get Size
            Me.BindingContext(tbl_MstRace_Temp).EndCurrentEdit()
            Me.BindingContext(tbl_MstRacedetail).EndCurrentEdit()

            tbl_MstRace_Temp_Size = GetDataTableSize(tbl_MstRace_Temp)
            tbl_MstRacedetail_Size = GetDataTableSize(tbl_MstRacedetail)
        Catch ex As Exception
            ' Only the exception's Source is shown; if adding fails, the baseline sizes keep their
            ' earlier values.
            MessageBox.Show(ex.Source)
        End Try
    End Function

    ''' <summary>
    ''' Builds the WHERE clause from the search panel, fetches one page into tbl_MstRace through
    ''' DataFillPage with gcMstRace_SelectWS, and recomputes the page count from the "rows" value in
    ''' the first returned row.
    ''' </summary>
    Private Function uiMstRace_Retrieve() As Boolean
        Dim strWhere As String = ""
        Dim iRows As Integer
        Dim stcast As String
        Dim Categories As String
        Dim strSearch As String = ""
        Dim strString As String = ""


        ' The selected item can match only one of the three category tests, so at most one clause
        ' is wrapped in parentheses per call.
        Categories = cboCategories.SelectedItem

        strWhere = strSearch
        tbl_MstRace.Clear()
        Try
            ' bnrow.Text is converted to Integer here; non-numeric text throws and is reported by
            ' the Catch, and a value of 0 skips the query entirely.
            Page = bnrow.Text
            If Page > 0 Then
                ' Without the category check box, strWhere stays empty and the page is unfiltered.
                If Me.chkCategories.Checked = True Then
                    If Categories = "ID" Then
                        stcast = RefParser("race_id", txtSearchID)
                        If strString = "" Then
                            strString = " (" & stcast & ") "
                        Else
                            strString = strString & " AND " & " (" & stcast & ") "
                        End If
                    End If
                    If Categories = "DESCRIPTION" Then
                        stcast = RefParserLike("race_description", txtSearchID)
                        If strString = "" Then
                            strString = " (" & stcast & ") "
                        Else
                            strString = strString & " AND " & " (" & stcast & ") "
                        End If
                    End If
                    If Categories = "NAME" Then
                        stcast = RefParserLike("race_name", txtSearchID)
                        If strString = "" Then
                            strString = " (" & stcast & ") "
                        Else
                            strString = strString & " AND " & " (" & stcast & ") "
                        End If
                    End If
                End If
                strWhere = strString
                ' bnpage.Text is passed as the current page and Page as the page size that the
                ' total below is divided by, along with the channel.
                DataFillPage(tbl_MstRace, "gcMstRace_SelectWS", strWhere, CInt(bnpage.Text), Page, _CHANNEL)
                If tbl_MstRace.Rows.Count > 0 Then
                    ' The first returned row carries the total match count in its "rows" column;
                    ' with no rows, iRows stays 0 and the total page count becomes 0.
                    iRows = tbl_MstRace.Rows(0)("rows")
                End If
                DgvMstRace.DataSource = tbl_MstRace
                ' Ceiling division: with 25 rows at 10 per page, 25 Mod 10 = 5, so Floor(2.5) + 1
                ' = 3 pages; with 20 rows, 20 / 10 = 2.
                bntotalPages.Text = IIf(iRows Mod Page > 0, Math.Floor(iRows / Page) + 1, iRows / Page)
                FormatToolbarList()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Saves the edit tab through the web service: master changes travel in DsData as table
    ''' tbl_race_Temp, and on success the saved row is merged back into the edit buffer and into the
    ''' list page.
    ''' </summary>
    Private Function uiMstRace_Save() As Boolean
        'Initialize
        Dim SQLcon As New OleDb.OleDbConnection(DSN)
        Dim DtState As DataRowState
        Dim pkid As Object = New Object
        Dim iIDX As Integer = 0
        Dim DsData As New DataSet
        Dim FlagChanges As Boolean
        Dim SvResult As FormSaveResult

        Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeSave(pkid)
        Dim tbl_temp As DataTable
        'Update from Grid to Temp
        Me.BindingContext(tbl_MstRace_Temp).EndCurrentEdit()

        'Check & Merge Changes
        tbl_temp = tbl_MstRace_Temp.GetChanges
        ' Detail edits in progress are committed before GetChanges so they count as changes.
        DgvMstRacedetail.EndEdit()
        Me.BindingContext(tbl_MstRacedetail).EndCurrentEdit()
        Dim tbl_temp2 As DataTable = tbl_MstRacedetail.GetChanges
        ' Either master or detail changes start a save; with neither, the Nochanges result is
        ' reported. Only the master changes are added to DsData below.
        If Not (tbl_temp Is Nothing) Or Not (tbl_temp2 Is Nothing) Then
            Try
                ' Row 0 of the edit buffer is the record, and its state before saving (Added or
                ' Modified) decides how the list is refreshed afterwards; an empty buffer throws
                ' here and is reported as a save error.
                DtState = tbl_MstRace_Temp.Rows(0).RowState

                'Save Master
                pkid = tbl_MstRace_Temp.Rows(0)("race_id")
                If tbl_temp IsNot Nothing Then
                    DsData.Tables.Add(tbl_temp)
                    DsData.Tables(DsData.Tables.Count - 1).TableName = "tbl_race_Temp"

                End If

                'Save to server
                FlagChanges = wsDataset.uiMstRace_Save(DsData, pkid, UserName)
                ' A False reply is turned into an exception so the Catch reports SaveError.
                If Not FlagChanges Then Throw New Exception("Cannot Save Data")

                If Not tbl_temp Is Nothing Then
                    tbl_MstRace_Temp.Clear()
                    ' Clear then Merge replaces the buffer with whatever DsData holds under
                    ' tbl_race_Temp after the call, and AcceptChanges makes that the new unchanged
                    ' state.
                    tbl_MstRace_Temp.Merge(DsData.Tables("tbl_race_Temp"))
                    tbl_MstRace_Temp.AcceptChanges()

                End If

                'Refresh list
                If DtState = DataRowState.Added Then
                    ' New record: appended to the list page, and the list position is set to Count
                    ' to move to its end.
                    tbl_MstRace.Merge(tbl_MstRace_Temp)
                    Me.BindingContext(tbl_MstRace).Position = Me.BindingContext(tbl_MstRace).Count
                ElseIf DtState = DataRowState.Modified Then
                    ' Edited record: the list row at the current position, looked up through
                    ' DefaultView so the view's order is used, is removed, and the saved copy is
                    ' merged in at the end.
                    iIDX = Me.BindingContext(tbl_MstRace).Position
                    tbl_MstRace.Rows.Remove(tbl_MstRace.DefaultView(iIDX).Row)

                    tbl_MstRace.Merge(tbl_MstRace_Temp)
                    Me.BindingContext(tbl_MstRace).Position = Me.BindingContext(tbl_MstRace).Count
                End If

                'Result
                SvResult = FormSaveResult.SaveSuccess
                MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                SvResult = FormSaveResult.SaveError
                MessageBox.Show("Data Cannot Be Saved" & vbNewLine & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
            End Try
        Else
            SvResult = FormSaveResult.Nochanges
            MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        ' Raised whether the save succeeded, failed or found nothing to save.
        RaiseEvent FormAfterSave(pkid, SvResult)
        Cursor = Cursors.Arrow
    End Function

    ''' <summary>
    ''' Writes objTbl's changed master rows within the caller's transaction, through
    ''' gcMstRace_Insert for Added rows and gcMstRace_Update for Modified rows, then returns the
    ''' saved race_id through race_id and copies objTbl into the edit buffer. No DeleteCommand is
    ''' set, so objTbl must hold no Deleted rows or the adapter throws.
    ''' </summary>
    Private Function uiMstRace_SaveMaster(ByRef dbConn As OleDb.OleDbConnection, ByRef dbTrans As OleDb.OleDbTransaction, ByRef race_id As Object, ByVal objTbl As DataTable, ByVal MasterDataState As DataRowState) As Boolean
        Dim StrInsert As String = "gcMstRace_Insert"
        Dim StrUpdate As String = "gcMstRace_Update"

        Dim cmdInsert As New OleDb.OleDbCommand(StrInsert, dbConn)
        cmdInsert.CommandType = CommandType.StoredProcedure
        ' OleDb binds stored procedure parameters by position, not by name, so this order must
        ' match the procedure's parameter list; the last argument names the source column read
        ' from each row.
        cmdInsert.Parameters.Add(New OleDb.OleDbParameter("@race_id", OleDb.OleDbType.VarWChar, 100, "race_id"))
        cmdInsert.Parameters.Add(New OleDb.OleDbParameter("@race_name", OleDb.OleDbType.VarWChar, 50, "race_name"))
        cmdInsert.Parameters.Add(New OleDb.OleDbParameter("@race_description", OleDb.OleDbType.VarWChar, 200, "race_description"))
        cmdInsert.Parameters.Add(New OleDb.OleDbParameter("@race_isdisabled", OleDb.OleDbType.Boolean, 1, "race_isdisabled"))
        cmdInsert.Parameters.Add(New OleDb.OleDbParameter("@race_isgroup", OleDb.OleDbType.Boolean, 1, "race_isgroup"))
        cmdInsert.Parameters.Add(New OleDb.OleDbParameter("@race_createby", OleDb.OleDbType.VarWChar, 100, "race_createby"))
        cmdInsert.Parameters.Add(New OleDb.OleDbParameter("@race_createdate", OleDb.OleDbType.DBTimeStamp, 8, "race_createdate"))
        cmdInsert.Parameters.Add(New OleDb.OleDbParameter("@race_modifyby", OleDb.OleDbType.VarWChar, 100, "race_modifyby"))
        cmdInsert.Parameters.Add(New OleDb.OleDbParameter("@race_modifydate", OleDb.OleDbType.DBTimeStamp, 8, "race_modifydate"))
        cmdInsert.Parameters.Add(New OleDb.OleDbParameter("@company_id", OleDb.OleDbType.VarWChar, 100, "company_id"))

        Dim cmdUpdate As New OleDb.OleDbCommand(StrUpdate, dbConn)
        cmdUpdate.CommandType = CommandType.StoredProcedure
        cmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@race_id", OleDb.OleDbType.VarWChar, 100, "race_id"))
        cmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@race_name", OleDb.OleDbType.VarWChar, 50, "race_name"))
        cmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@race_description", OleDb.OleDbType.VarWChar, 200, "race_description"))
        cmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@race_isdisabled", OleDb.OleDbType.Boolean, 1, "race_isdisabled"))
        cmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@race_isgroup", OleDb.OleDbType.Boolean, 1, "race_isgroup"))
        cmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@race_createby", OleDb.OleDbType.VarWChar, 100, "race_createby"))
        cmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@race_createdate", OleDb.OleDbType.DBTimeStamp, 8, "race_createdate"))
        cmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@race_modifyby", OleDb.OleDbType.VarWChar, 100, "race_modifyby"))
        cmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@race_modifydate", OleDb.OleDbType.DBTimeStamp, 8, "race_modifydate"))
        cmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@company_id", OleDb.OleDbType.VarWChar, 100, "company_id"))

        ' A command on a connection with a pending local transaction must carry that transaction,
        ' or OleDb refuses to execute it.
        cmdInsert.Transaction = dbTrans
        cmdUpdate.Transaction = dbTrans

        'Saving Header
        Dim daMaster As New OleDb.OleDbDataAdapter
        daMaster.UpdateCommand = cmdUpdate
        daMaster.InsertCommand = cmdInsert
        ' Update sends each Added or Modified row through the matching command and accepts that
        ' row's changes once it succeeds.
        Try
            'Save to master
            daMaster.Update(objTbl)
            'Update primary key
            race_id = objTbl.Rows(0)("race_id")
            'Merge into main datatable
            tbl_MstRace_Temp.Clear()
            ' After Clear, Merge copies the saved rows into the edit buffer so the bound controls
            ' show what was written.
            tbl_MstRace_Temp.Merge(objTbl)
            Return True
        Catch ex2 As OleDb.OleDbException
            ' Both handlers wrap the message in a plain Exception with context, so the caller's
            ' single Catch rolls back the transaction.
            Throw New Exception("Error Saving Data at Me.uiMstRace_SaveMaster(tbl_MstRace_Temp_Changes)" & vbNewLine & "OLE DB Error: " & ex2.Message)
        Catch ex As Exception
            Throw New Exception("Error Saving Data at Me.uiMstRace_SaveMaster(tbl_MstRace_Temp_Changes)" & vbNewLine & ex.Message)
        End Try
    End Function

    Private Function uiMstRace_Print() As Boolean

    End Function

    ''' <summary>
    ''' Asks for confirmation and, on Yes, deletes the list grid's current row through
    ''' uiMstRace_DeleteRow; the before and after events are raised even when nothing is selected or
    ''' the answer is No.
    ''' </summary>
    Private Function uiMstRace_Delete() As Boolean
        Dim strResult As String = ""
        Dim msg As String = "Are you sure want to delete data ?"
        Dim pkid As Object = New Object


        Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeDelete(pkid)
        Cursor = Cursors.WaitCursor
        If DgvMstRace.CurrentRow Is Nothing = False Then
            ' The dialog result is stored as text and compared with vbYes, which matches because
            ' both sides convert to the numeric value of Yes.
            strResult = MessageBox.Show(msg, mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If strResult = vbYes Then
                uiMstRace_DeleteRow(DgvMstRace.CurrentRow.Index)
            End If
        End If
        RaiseEvent FormAfterDelete(pkid)
        Cursor = Cursors.Arrow
    End Function

    ''' <summary>
    ''' Deletes the record on the server by race_id, then picks which list row to show next before
    ''' removing the deleted one from tbl_MstRace.
    ''' </summary>
    Private Function uiMstRace_DeleteRow(ByVal rowIndex As Integer) As Boolean
        ' The Race_id cell value becomes the key passed to the web service delete.
        Dim strWhere As String = DgvMstRace.Rows(rowIndex).Cells("Race_id").Value
        Dim iNextIDX As Integer
        Try
            wsDataset.uiMstRace_DeleteRow(strWhere)
            ' Neighbour choice for 3 rows: deleting index 0 opens index 1 before the removal
            ' shifts it to 0; deleting index 2 opens index 1; deleting index 1 removes it first,
            ' so index 1 then holds the following record and is opened.
            If (DgvMstRace.Rows.Count > 1) Then
                If rowIndex = 0 Then
                    iNextIDX = rowIndex + 1
                    uiMstRace_OpenRow(iNextIDX)
                    tbl_MstRace.Rows.Remove(tbl_MstRace.DefaultView(rowIndex).Row)
                ElseIf rowIndex = DgvMstRace.Rows.Count - 1 Then
                    iNextIDX = rowIndex - 1
                    uiMstRace_OpenRow(iNextIDX)
                    tbl_MstRace.Rows.Remove(tbl_MstRace.DefaultView(rowIndex).Row)
                Else
                    tbl_MstRace.Rows.Remove(tbl_MstRace.DefaultView(rowIndex).Row)
                    uiMstRace_OpenRow(rowIndex)
                End If
            Else
                ' Only one row is left, so the edit buffer is emptied instead of opening another
                ' record.
                tbl_MstRace_Temp.Clear()
                tbl_MstRace.Rows.Remove(tbl_MstRace.DefaultView(rowIndex).Row)
            End If

        Catch ex2 As OleDb.OleDbException
            ' If the service call fails, the grid and tbl_MstRace keep the row, since removal
            ' happens only after the call returns.
            MessageBox.Show(ex2.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
        End Try

    End Function

    ''' <summary>
    ''' Loads the record behind the given list-grid row into the edit buffer, showing the loading
    ''' form while uiMstRace_OpenRowMaster waits for the worker; errors are shown and the method
    ''' still returns True.
    ''' </summary>
    Private Function uiMstRace_OpenRow(ByVal rowIndex As Integer) As Boolean
        Dim SQLcon As New OleDb.OleDbConnection(DSN)
        ' The race_id cell of that row is the key, and it is also what the before and after open
        ' events receive.
        Dim pkid As String = DgvMstRace.Rows(rowIndex).Cells("race_id").Value
        Cursor = Cursors.WaitCursor

        RaiseEvent FormBeforeOpenRow(pkid)

        fLoadingIndicator.Show()
        Try
            'Load Data
            uiMstRace_OpenRowMaster(pkid, SQLcon)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Master Race: uiMstRace_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Hidden in Finally so the indicator closes even when loading fails.
            fLoadingIndicator.Hide()
        End Try

        RaiseEvent FormAfterOpenRow(pkid)
        Cursor = Cursors.Arrow
        Return True

    End Function

    ''' <summary>
    ''' Adds a blank detail row through the currency manager of tbl_MstRacedetail; racedetail_line
    ''' is filled from the auto-increment set up in uiMstRace_NewData.
    ''' </summary>
    Private Function uiMstRace_RowDetilAdd() As Boolean
        Me.BindingContext(tbl_MstRacedetail).AddNew()
    End Function

    ''' <summary>
    ''' Removes the detail grid's current row, except the grid's placeholder new row; nothing
    ''' happens when no cell is selected.
    ''' </summary>
    Private Function uiMstRace_RowDetilDelete() As Boolean
        'Check whether the grid has a selected cell
        Try
            ' Reading SelectedCells(0) throws when no cell is selected, and the Catch turns that
            ' into an early exit.
            Dim cell As DataGridViewCell = DgvMstRacedetail.SelectedCells(0)
        Catch ex As Exception
            Exit Function
        End Try

        If (Not DgvMstRacedetail.CurrentRow Is Nothing) Then
            If (Not DgvMstRacedetail.CurrentRow.IsNewRow) Then
                ' On a bound grid, removing the row also removes the underlying row from
                ' tbl_MstRacedetail.
                DgvMstRacedetail.Rows.Remove(DgvMstRacedetail.CurrentRow)
            End If
        End If

    End Function


    ''' <summary>
    ''' Moves the list grid to its first row. On the edit tab, the move waits for
    ''' uiMstRace_ConfirmSaveBeforeMove unless DATA_ISLOCKED is set; on the list tab it moves
    ''' directly. Prev, Next and Last below follow the same pattern.
    ''' </summary>
    Private Function uiMstRace_First() As Boolean
        Dim msg As String = "Data has been changed. " & vbNewLine & "Save data changes before move to first record ?"
        Dim iCurrenttIDX As Integer = ftabMain.SelectedIndex
        Dim FlagMove As Boolean
        If DgvMstRace.Rows.Count > 0 Then
            If iCurrenttIDX = 1 Then
                If DATA_ISLOCKED = True Then
                    FlagMove = True
                Else
                    FlagMove = uiMstRace_ConfirmSaveBeforeMove(msg)
                End If
            Else
                FlagMove = True
            End If

            If FlagMove Then
                ' Setting CurrentCell to column 1 of row 0 changes CurrentRow, which
                ' uiMstRace_RefreshPosition reads to reopen the record when the edit tab is
                ' showing.
                DgvMstRace.CurrentCell = DgvMstRace.Item(1, 0)
                Call uiMstRace_RefreshPosition()
            End If
        End If

    End Function

    Private Function uiMstRace_Prev() As Boolean
        Dim msg As String = "Data has been changed. " & vbNewLine & "Save data changes before move to previous record ?"
        Dim iCurrenttIDX As Integer = ftabMain.SelectedIndex
        Dim FlagMove As Boolean
        If DgvMstRace.Rows.Count > 0 Then
            If iCurrenttIDX = 1 Then
                If DATA_ISLOCKED = True Then
                    FlagMove = True
                Else
                    FlagMove = uiMstRace_ConfirmSaveBeforeMove(msg)
                End If
            Else
                FlagMove = True
            End If

            If FlagMove Then
                ' At row 0 there is no earlier row, so nothing moves even after a confirmed save.
                If DgvMstRace.CurrentCell.RowIndex > 0 Then
                    DgvMstRace.CurrentCell = DgvMstRace.Item(1, DgvMstRace.CurrentCell.RowIndex - 1)
                    Call uiMstRace_RefreshPosition()
                End If
            End If
        End If
    End Function

    Private Function uiMstRace_Next() As Boolean
        Dim msg As String = "Data has been changed. " & vbNewLine & "Save data changes before move to next record ?"
        Dim iCurrenttIDX As Integer = ftabMain.SelectedIndex
        Dim FlagMove As Boolean
        If DgvMstRace.Rows.Count > 0 Then
            If iCurrenttIDX = 1 Then
                If DATA_ISLOCKED = True Then
                    FlagMove = True
                Else
                    FlagMove = uiMstRace_ConfirmSaveBeforeMove(msg)
                End If
            Else
                FlagMove = True
            End If

            If FlagMove Then
                ' At the last row there is no next row, so nothing moves.
                If DgvMstRace.CurrentCell.RowIndex < DgvMstRace.Rows.Count - 1 Then
                    DgvMstRace.CurrentCell = DgvMstRace.Item(1, DgvMstRace.CurrentCell.RowIndex + 1)
                    Call uiMstRace_RefreshPosition()
                End If
            End If
        End If
    End Function

    Private Function uiMstRace_Last() As Boolean
        Dim msg As String = "Data has been changed. " & vbNewLine & "Save data changes before move to next record ?"
        Dim iCurrenttIDX As Integer = ftabMain.SelectedIndex
        Dim FlagMove As Boolean
        If DgvMstRace.Rows.Count > 0 Then
            If iCurrenttIDX = 1 Then
                If DATA_ISLOCKED = True Then
                    FlagMove = True
                Else
                    FlagMove = uiMstRace_ConfirmSaveBeforeMove(msg)
                End If
            Else
                FlagMove = True
            End If

            If FlagMove Then
                ' Rows.Count - 1 is the last index; with AllowUserToAddRows off, there is no
                ' placeholder row after it.
                DgvMstRace.CurrentCell = DgvMstRace.Item(1, DgvMstRace.Rows.Count - 1)
                Call uiMstRace_RefreshPosition()
            End If
        End If
    End Function

    ''' <summary>
    ''' Reopens the list's current row only when the edit tab is selected; on the list tab, only the
    ''' grid selection changes.
    ''' </summary>
    Private Function uiMstRace_RefreshPosition() As Boolean
        Dim iCurrenttIDX As Integer = ftabMain.SelectedIndex
        If iCurrenttIDX = 1 Then
            uiMstRace_OpenRow(DgvMstRace.CurrentRow.Index)
        End If
    End Function

    ''' <summary>
    ''' Returns True when the caller may replace the current record and False when the user cancels
    ''' or the save fails. With no difference from the baseline it returns at once without asking;
    ''' otherwise Yes saves the master through uiMstRace_SaveMaster inside an OleDb transaction, No
    ''' returns True without saving, and Cancel returns False.
    ''' </summary>
    Private Function uiMstRace_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean
        Dim SQLcon As New OleDb.OleDbConnection(DSN)
        Dim SQLTrans As OleDb.OleDbTransaction
        Dim iIDX As Integer = 0
        Dim DtState As DataRowState
        Dim pkid As Object = New Object
        Dim Result As Boolean = True
        Dim strAction As Boolean = False


        Me.BindingContext(tbl_MstRace_Temp).EndCurrentEdit()
        Me.BindingContext(tbl_MstRacedetail).EndCurrentEdit()

        ' The data counts as unchanged only if both tables match their baseline sizes from
        ' GetDataTableSize and neither has Modified rows; And evaluates all four tests, and any
        ' failure counts as a change.
        If (GetDataTableSize(tbl_MstRace_Temp) = tbl_MstRace_Temp_Size And tbl_MstRace_Temp.GetChanges(DataRowState.Modified) Is Nothing And _
            GetDataTableSize(tbl_MstRacedetail) = tbl_MstRacedetail_Size And tbl_MstRacedetail.GetChanges(DataRowState.Modified) Is Nothing) = True Then
            strAction = False
            Return True
        Else

            strAction = True
        End If

        If DgvMstRace.CurrentCell Is Nothing = False Or strAction = True Then
            'Update Edited Cell
            Me.BindingContext(tbl_MstRace_Temp).EndCurrentEdit()

            'Check Changes
            Dim tbl_temp As DataTable = tbl_MstRace_Temp.GetChanges
            DgvMstRacedetail.EndEdit()
            Me.BindingContext(tbl_MstRacedetail).EndCurrentEdit()
            Dim tbl_temp2 As DataTable = tbl_MstRacedetail.GetChanges
            ' Detail changes also bring up the prompt, though only master changes are passed to
            ' uiMstRace_SaveMaster below.
            If Not (tbl_temp Is Nothing) Or Not (tbl_temp2 Is Nothing) Then
                ' MessageBox.Show returns a DialogResult whose Yes, No and Cancel values match the
                ' MsgBoxResult members tested below.
                Dim MsgBoxResult As MsgBoxResult = MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Select Case MsgBoxResult
                    Case MsgBoxResult.Yes
                        Dim FlagChanges As Boolean
                        Dim SvResult As FormSaveResult

                        RaiseEvent FormBeforeSave(pkid)

                        SQLcon.Open()
                        SQLTrans = SQLcon.BeginTransaction
                        Try
                            ' The record's Added or Modified state is read before saving, because
                            ' AcceptChanges below resets it to Unchanged.
                            DtState = tbl_MstRace_Temp.Rows(0).RowState

                            'Save Master
                            pkid = tbl_MstRace_Temp.Rows(0)("race_id")
                            If tbl_temp IsNot Nothing Then
                                FlagChanges = uiMstRace_SaveMaster(SQLcon, SQLTrans, pkid, tbl_temp, DtState)
                                If FlagChanges = False Then Throw New Exception("Cannot Save Master Data")
                                ' Marks the buffer unchanged so the next comparison sees no
                                ' pending master edits.
                                tbl_MstRace_Temp.AcceptChanges()
                            End If

                            SQLTrans.Commit()

                            'Add & Merge into list
                            If DtState = DataRowState.Added Then
                                ' The list refresh mirrors uiMstRace_Save: new records are
                                ' appended, and edited ones replace the row at the current list
                                ' position.
                                tbl_MstRace.Merge(tbl_MstRace_Temp)
                                Me.BindingContext(tbl_MstRace).Position = Me.BindingContext(tbl_MstRace).Count
                            ElseIf DtState = DataRowState.Modified Then
                                iIDX = Me.BindingContext(tbl_MstRace).Position
                                tbl_MstRace.Rows.Remove(tbl_MstRace.DefaultView(iIDX).Row)
                                tbl_MstRace.Merge(tbl_MstRace_Temp)
                                Me.BindingContext(tbl_MstRace).Position = Me.BindingContext(tbl_MstRace).Count
                            End If

                            'Result
                            SvResult = FormSaveResult.SaveSuccess
                            MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Result = True
                        Catch ex As Exception
                            ' Any failure while saving rolls back the transaction and returns
                            ' False, so the caller stays on the current record.
                            SQLTrans.Rollback()
                            SvResult = FormSaveResult.SaveError
                            MessageBox.Show("Data Cannot Be Saved" & vbNewLine & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Result = False
                        Finally
                            ' The connection opened for the transaction is closed whether or not
                            ' the save succeeded.
                            SQLcon.Close()
                        End Try

                        RaiseEvent FormAfterSave(pkid, SvResult)
                    Case MsgBoxResult.No
                        ' No lets the caller proceed without saving.
                        Result = True
                    Case MsgBoxResult.Cancel
                        ' Cancel is the only answer that returns False without attempting a save.
                        Result = False
                        Exit Select
                End Select
            Else
                Result = True
            End If
        End If

        Return (Result)
    End Function

    ''' <summary>
    ''' Returns True after showing a message and marking obj_Race_name with the error icon when the
    ''' race name is empty; otherwise it clears that mark and returns False. The throw routes the
    ''' failure to the single message box in the Catch.
    ''' </summary>
    Private Function uiMstRace_FormError() As Boolean
        Try
            Dim strError As String = ""
            Dim bolIsError As Boolean = False


            If obj_Race_name.Text = "" Then
                strError = "Race Name Can't be Empty!!!"
                objFormError.SetError(obj_Race_name, strError)
                Throw New Exception(strError)
            Else
                objFormError.SetError(obj_Race_name, "")
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return True
        End Try


        Return False
    End Function

    '===================================== UI EVENTS ==========================================

    Private Sub uiMstRace_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' On startup, the form reads host parameters, points the web service at ServiceUrl, loads
        ' the page size, lays out the UI, binds the edit controls and prepares a blank record,
        ' leaving Load and Query as the enabled actions.
        Dim objPCollection As New Collection

        'Clear Error
        objFormError.Clear()
        'etc
        If Not Browser Is Nothing Then
            ' Host parameters are read only when a Browser is present; otherwise the channel stays
            ' "BR" and both channel flags stay False.
            objPCollection = GetParameterCollection(Parameter)
            _PROGID = GetValueFromParameter(objPCollection, "PROGID")
            _SESSIONID = GetValueFromParameter(objPCollection, "SESSIONID")
            _CHANNEL = GetValueFromParameter(objPCollection, "CHANNEL")
            _CHANNEL_CANBE_CHANGED = GetBolValueFromParameter(objPCollection, "CHANNEL_CANBE_CHANGED")
            _CHANNEL_CANBE_BROWSED = GetBolValueFromParameter(objPCollection, "CHANNEL_CANBE_BROWSED")
        End If

        DgvMstRace.DataSource = tbl_MstRace

        ' Program settings are merged when hosted as the control named MainControl, or when
        ' running outside a Browser in an application whose product name isn't TransBrowser; the
        ' page size below uses the same test, and otherwise Page stays 0.
        If ((Not Browser Is Nothing) And Me.Name = "MainControl") Or (Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then
            Call MergeProgramSetting(_PROGID)
        End If
        wsDataset.Url = ServiceUrl

        FormatToolbarList()

        If ((Not Browser Is Nothing) And Me.Name = "MainControl") Or (Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then
            ' The setting is converted to Integer and becomes the rows per page shown in bnrow.
            Page = GetSetting("page")
        End If
        bnrow.Text = Page

        InitLayoutUI()
        'Setup 
        BindingStop()
        ' BindingStop runs first so that BindingStart never adds a duplicate binding.
        BindingStart()
        ' Creates the blank record and records the baseline sizes before any user edit.
        uiMstRace_NewData()

        'Toolbar Setting
        tbtnSave.Enabled = False
        tbtnDel.Enabled = False
        tbtnLoad.Enabled = True
        tbtnRowAdd.Enabled = False
        tbtnRowDel.Enabled = False
        tbtnQuery.Enabled = True
        chkSearchChannel.Enabled = _CHANNEL_CANBE_CHANGED
        cboSearchChannel.Enabled = _CHANNEL_CANBE_BROWSED


        If ((Not Browser Is Nothing) And Me.Name = "MainControl") Or (Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then
        End If

    End Sub

    ''' <summary>
    ''' Tab 0 is the list and tab 1 the edit view, and the toolbar and tab colours switch with the
    ''' tab; entering tab 1 opens the list's current row, or prepares a new record when the list has
    ''' no current row.
    ''' </summary>
    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged
        Select Case ftabMain.SelectedIndex
            Case 0
                'ToolStrip ToolBar layout
                tbtnSave.Enabled = False
                tbtnDel.Enabled = False
                tbtnLoad.Enabled = True
                tbtnQuery.Enabled = True

                tbtnRowAdd.Enabled = False
                tbtnRowDel.Enabled = False
                'Tab Page layout
                ftabMain.TabPages(0).BackColor = Color.WhiteSmoke
                ftabMain.TabPages(1).BackColor = Color.Gainsboro
            Case 1
                'Toolbar Setting
                tbtnSave.Enabled = True
                tbtnDel.Enabled = True
                tbtnLoad.Enabled = False
                tbtnQuery.Enabled = False
                tbtnRowAdd.Enabled = False
                tbtnRowDel.Enabled = False

                'Tab Page layout
                ftabMain.TabPages(0).BackColor = Color.Gainsboro
                ftabMain.TabPages(1).BackColor = Color.WhiteSmoke

                If DgvMstRace.CurrentRow Is Nothing = False Then
                    uiMstRace_OpenRow(DgvMstRace.CurrentRow.Index)
                Else
                    uiMstRace_NewData()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' When SelectedIndex reads 0 during Selecting, the user is asked about unsaved changes, and a
    ''' False result from uiMstRace_ConfirmSaveBeforeMove cancels the tab change.
    ''' </summary>
    Private Sub ftabMain_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles ftabMain.Selecting
        Select Case ftabMain.SelectedIndex
            Case 0

                Dim msg As String = "Data has been changed. " & vbNewLine & "Save data changes ?"
                Dim Flag As Boolean = uiMstRace_ConfirmSaveBeforeMove(msg)
                If Flag = False Then
                    e.Cancel = True
                End If
                Exit Sub
            Case 1
        End Select
    End Sub

    Private Sub DgvMstRace_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstRace.CellDoubleClick
        ' Clicks on the column header or row header give a negative index and are ignored.
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then
            Exit Sub
        Else
            If Not DgvMstRace.CurrentRow Is Nothing Then
                ' Switching to tab 1 raises SelectedIndexChanged, which opens the clicked row.
                ftabMain.SelectedIndex = 1
            End If
        End If
    End Sub


    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Callback for the record-fetch worker, which is handed this form; setting finish to True
    ''' releases the wait loop in uiMstRace_OpenRowMaster, which then reads mdataset.
    ''' </summary>
    Public Sub receiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        mdataset = mds
        finish = mfinish
        worker = mworker
    End Sub

    ''' <summary>
    ''' Fetches the record's header through clsThread_OpenRowRace on a worker thread, waits until
    ''' receiveThread reports it, and loads it into tbl_MstRace_Temp as the unchanged state.
    ''' </summary>
    Private Function uiMstRace_OpenRowMaster(ByVal id As String, ByVal dbConn As OleDb.OleDbConnection) As Boolean
        mdataset = New DataSet
        ' finish is reset before starting so that a True left over from an earlier load cannot end
        ' the wait at once.
        finish = False
        objThreadClass = New clsThread_OpenRowRace(id, mdataset, ServiceUrl, Me, _CHANNEL, proxy, proxyip, proxyport, UserName, UserPassword)
        objNewThread = New System.Threading.Thread(AddressOf objThreadClass.StartThreadOpenRowMaster)
        objNewThread.Start()
        ' Application.DoEvents keeps the form painting and responding while waiting, and the 10 ms
        ' sleep stops the loop from spinning the processor; the loop exits only when receiveThread
        ' sets finish.
        While Not finish
            Application.DoEvents()
            System.Threading.Thread.Sleep(10)
        End While
        ' A missing or empty DataSet becomes an exception, which uiMstRace_OpenRow reports.
        If mdataset Is Nothing OrElse mdataset.Tables.Count = 0 Then
            Throw New Exception("Cannot open record " & id)
        End If
        tbl_MstRace_Temp.Clear()
        tbl_MstRace_Temp.Merge(mdataset.Tables(0))
        ' AcceptChanges makes the loaded row Unchanged, and the size taken next becomes the master
        ' baseline for change detection.
        tbl_MstRace_Temp.AcceptChanges()
        tbl_MstRace_Temp_Size = clsUtil.GetDataTableSize(tbl_MstRace_Temp)
        Return True
    End Function

    ''' <summary>
    ''' Shows the pager and enables or disables its move buttons from the current page in bnpage and
    ''' the count in bntotalPages. With 3 pages, page 3 disables Next and Last, page 1 disables
    ''' First and Previous, and page 2 enables all four.
    ''' </summary>
    Private Function FormatToolbarList() As Boolean
        Dim iTotalPage As Integer
        'ToolBar Setting
        bnList.Visible = True
        bnpage.Enabled = True
        bntotalPages.Enabled = True
        bnRefresh.Enabled = True

        'Current Page
        If bnList.Items.Item("bnpage").Text = 0 Then
            ' A page number of 0 is raised to 1, the first page.
            bnList.Items.Item("bnpage").Text = 1
        End If

        'Total Pages
        iTotalPage = bntotalPages.Text

        ' Only an exact match with the total disables the forward moves; a page number above the
        ' total leaves them enabled.
        If iTotalPage = CInt(bnpage.Text) Then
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
    ''' The button is disabled while the next page loads to block repeated clicks, and Finally
    ''' re-enables it even after Exit Sub or an error.
    ''' </summary>
    Private Sub bnMoveNextItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveNextItem.Click
        bnMoveNextItem.Enabled = False
        Try

            ' Already at or past the last page, so nothing is fetched.
            If CInt(bnpage.Text) >= CInt(bntotalPages.Text) Then
                Exit Sub
            End If
            bnpage.Text = CInt(bnpage.Text) + 1
            Call uiMstRace_Retrieve()
            Exit Sub
        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            bnMoveNextItem.Enabled = True
        End Try
    End Sub

    Private Sub bnMovePreviousItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMovePreviousItem.Click
        bnMovePreviousItem.Enabled = False
        Try
            ' Page 1 or lower has no previous page.
            If CInt(bnpage.Text) <= 1 Then
                Exit Sub
            End If
            bnpage.Text = CInt(bnpage.Text) - 1
            Call uiMstRace_Retrieve()

            Exit Sub
        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            bnMovePreviousItem.Enabled = True
        End Try
    End Sub

    Private Sub bnMoveLastItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveLastItem.Click
        bnMoveLastItem.Enabled = False
        Try
            ' Jumps to the page count from the last retrieval and fetches that page.
            bnpage.Text = CInt(bntotalPages.Text)
            Call uiMstRace_Retrieve()

        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            bnMoveLastItem.Enabled = True
        End Try
    End Sub

    Private Sub bnMoveFirstItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveFirstItem.Click
        bnMoveFirstItem.Enabled = False
        Try

            ' Returns to page 1 and fetches it.
            bnpage.Text = 1
            Call uiMstRace_Retrieve()
        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            bnMoveFirstItem.Enabled = True
        End Try
    End Sub

    Private Sub bnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnRefresh.Click
        ' Fetches the current page again with the current search settings.
        Call uiMstRace_Retrieve()
    End Sub

    Private Sub PnlDfSearch_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PnlDfSearch.Paint

    End Sub
End Class
