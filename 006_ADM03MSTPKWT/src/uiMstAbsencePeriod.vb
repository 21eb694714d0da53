' Edits absence-period master records with two tabs. The first tab is a paged grid that lists
' records, and the second binds text boxes to a one-row working table that holds the selected or
' new record. Toolbar overrides call the uiMstAbsencePeriod_* routines, which keep three tables in
' step: the grid list, the working copy, and a detail table built by the same factory. Records
' open on a worker thread that hands its result back through receiveThread. Saves go to the web
' service from the Save button, or straight to the database in an OLE DB transaction from the
' save-before-move prompt. That prompt compares table sizes against snapshots taken when a record
' is created or opened, so NewData or OpenRowMaster must run before the check means anything.
Partial Public Class uiMstAbsenceperiod
    Inherits ADM03MSTPKWT.uiBase
#Region "Constanta"
    ''' <summary>
    ''' Caption passed to the save, delete, save-prompt and validation message boxes.
    ''' </summary>
    Const mUiName As String = "Master Absence Period"
#End Region

#Region "Delegate"
    ''' <summary>
    ''' Handler signatures for the lifecycle events below; the id is passed ByRef, so a handler may
    ''' assign to the caller's variable.
    ''' </summary>
    Private Delegate Sub FormAfterDeleteEventHandler(ByRef id As Object)
    Private Delegate Sub FormAfterOpenRowEventHandler(ByRef id As Object)
    Private Delegate Sub FormAfterSaveEventHandler(ByRef id As Object, ByVal result As FormSaveResult)
    Private Delegate Sub FormBeforeDeleteEventHandler(ByRef id As Object)
    Private Delegate Sub FormBeforeNewEventHandler()
    Private Delegate Sub FormBeforeOpenRowEventHandler(ByRef id As Object)
    Private Delegate Sub FormBeforeSaveEventHandler(ByRef id As Object)
#End Region

#Region "Event"
    ''' <summary>
    ''' Raised around open, save, new and delete. Save raises FormAfterSave with its FormSaveResult
    ''' on success, error and no-change alike, while delete raises both its events with a fresh
    ''' Object rather than the deleted id.
    ''' </summary>
    Private Event FormBeforeOpenRow As FormBeforeOpenRowEventHandler
    Private Event FormAfterOpenRow As FormAfterOpenRowEventHandler
    Private Event FormBeforeSave As FormBeforeSaveEventHandler
    Private Event FormAfterSave As FormAfterSaveEventHandler
    Private Event FormBeforeNew As FormBeforeNewEventHandler
    Private Event FormBeforeDelete As FormBeforeDeleteEventHandler
    Private Event FormAfterDelete As FormAfterDeleteEventHandler
#End Region

#Region "Variables & Const"
    ''' <summary>
    ''' Set by btnQuery_Click to match the search panel's visibility.
    ''' </summary>
    Private FILTER_QUERY_MODE As Boolean
    Const SHOW_SAVE_CONFIRMATION As Boolean = True
    ''' <summary>
    ''' When True, the record navigation routines move on the detail tab without asking to save
    ''' edits.
    ''' </summary>
    Private DATA_ISLOCKED As Boolean
    Private objFormError As New ErrorProvider
    ''' <summary>
    ''' Baselines from clsUtil.GetDataTableSize. NewData records both, and OpenRowMaster records
    ''' only the working table's. ConfirmSaveBeforeMove compares against them to spot edits to an
    ''' Added row, which GetChanges(Modified) does not report.
    ''' </summary>
    Private tbl_MstAbsencePeriod_Temp_Size As Long
    Private tbl_MstAbsencePerioddetail_Size As Long

    ''' <summary>
    ''' Three tables from the same factory: the paged list shown in the grid, the one-row working
    ''' copy bound to the edit controls, and a detail table that NewData replaces with a new
    ''' instance.
    ''' </summary>
    Private tbl_MstAbsencePeriod As DataTable = clsDataset.CreateTblMstAbsenceperiod
    Private tbl_MstAbsencePeriod_Temp As DataTable = clsDataset.CreateTblMstAbsenceperiod
    Private tbl_MstAbsencePerioddetail As DataTable = clsDataset.CreateTblMstAbsenceperiod

    ''' <summary>
    ''' Web service client; Load sets its Url, and Save and DeleteRow call it.
    ''' </summary>
    Friend wsDataset As New wsHRMSdtl.wsHRMSdtl
    ''' <summary>
    ''' Shown while OpenRow fetches a record and hidden again in its Finally block.
    ''' </summary>
    Public WithEvents fLoadingIndicator As New frmLoading
    ''' <summary>
    ''' Page size, not a page number: Retrieve reads it from bnrow and divides the total row count
    ''' by it.
    ''' </summary>
    Friend Page As Integer
    Private bolcancelnewdialog As Boolean = True
    Private bolconfirmsavebeforemove As Boolean = True
    ''' <summary>
    ''' Worker-thread state for OpenRowMaster; receiveThread fills mdataset and sets finish, which
    ''' the polling loop there waits on.
    ''' </summary>
    Dim objThreadClass As clsThread_OpenRowAbsencePeriod
    Dim objNewThread As System.Threading.Thread
    Private mdataset As DataSet
    Private worker As Boolean = True
    Private finish As Boolean = False

    ''' <summary>
    ''' Filled in Load from the browser parameter string when a Browser is present; the two company
    ''' flags enable the search company controls. _CHANNEL keeps its initial value and is passed to
    ''' list retrieval and to the open-row thread.
    ''' </summary>
    Private _PROGID As String = ""
    Private _SESSIONID As String = ""
    Private _Company As String = "BR"
    Private _CHANNEL As String = "BR"
    Private _Company_CANBE_CHANGED As Boolean = False
    Private _Company_CANBE_BROWSED As Boolean = False
#End Region


#Region "Button"
    ''' <summary>
    ''' Toggles the search panel and mirrors its visibility in FILTER_QUERY_MODE and in the Query
    ''' button's check state.
    ''' </summary>
    Public Overrides Function btnQuery_Click() As Boolean

        PnlDfSearch.Visible = Not PnlDfSearch.Visible

        If PnlDfSearch.Visible Then
            FILTER_QUERY_MODE = True
            tbtnQuery.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            FILTER_QUERY_MODE = False
            tbtnQuery.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        Return MyBase.btnQuery_Click()
    End Function
    Public Overrides Function btnNew_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        ' From the list tab, switching to tab 1 fires SelectedIndexChanged, which opens the
        ' current row or starts a new one; NewData below then replaces that with a blank record.
        If ftabMain.SelectedIndex = 0 Then
            ftabMain.SelectedIndex = 1
        Else

            ' On the detail tab the save prompt runs first; Cancel or a failed save returns False
            ' and leaves the current record as it is.
            If uiMstAbsencePeriod_ConfirmSaveBeforeMove("Data has been changed. " & vbCrLf & "Save data changes ?") = False Then
                Me.Cursor = Cursors.Arrow
                Return False
            End If
        End If
        uiMstAbsencePeriod_NewData()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNew_Click()
    End Function
    ''' <summary>
    ''' Each toolbar override has this shape: wait cursor, the matching uiMstAbsencePeriod_ routine,
    ''' arrow cursor, then the base handler's result.
    ''' </summary>
    Public Overrides Function btnLoad_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstAbsencePeriod_Retrieve()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLoad_Click()
    End Function
    ''' <summary>
    ''' A validation failure returns True early, so the base save handler is not called and nothing
    ''' is sent to the service.
    ''' </summary>
    Public Overrides Function btnSave_Click() As Boolean

        If uiMstAbsencePeriod_FormError() Then
            Return True
        End If

        Me.Cursor = Cursors.WaitCursor
        uiMstAbsencePeriod_Save()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnSave_Click()
    End Function
    Public Overrides Function btnPrint_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstAbsencePeriod_Print()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrint_Click()
    End Function
    Public Overrides Function btnDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstAbsencePeriod_Delete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnDel_Click()
    End Function
    Public Overrides Function btnRowAdd_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstAbsencePeriod_RowDetilAdd()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnRowAdd_Click()
    End Function
    Public Overrides Function btnRowDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstAbsencePeriod_RowDetilDelete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnRowDel_Click()
    End Function
    Public Overrides Function btnFirst_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstAbsencePeriod_First()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function
    Public Overrides Function btnPrev_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstAbsencePeriod_Prev()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrev_Click()
    End Function
    Public Overrides Function btnNext_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstAbsencePeriod_Next()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNext_Click()
    End Function
    Public Overrides Function btnLast_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstAbsencePeriod_Last()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLast_Click()
    End Function

#End Region

#Region "UIForm.Designer"

    ''' <summary>
    ''' Sets up the list grid with fixed columns. With AllowUserToAddRows False and the grid
    ''' read-only, each grid row sits at the same index as its row in tbl_MstAbsencePeriod's
    ''' DefaultView, which DeleteRow relies on.
    ''' </summary>
    Private Function FormatDgvMstAbsencePeriod(ByRef objDgv As DataGridView) As Boolean

        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "AbsencePeriod_createby", "AbsencePeriod_createby", "AbsencePeriod_createby", 100)
        objDgv.Columns.Clear()
        objDgv.Columns.AddRange( _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "AbsencePeriod_id", "ID", "AbsencePeriod_id", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "AbsencePeriod_year", "Year", "AbsencePeriod_year", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "AbsencePeriod_start", "Start Date", "AbsencePeriod_start", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "absenceperiod_end", "End Date", "absenceperiod_end", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "AbsencePeriod_createby", "Create By", "AbsencePeriod_createby", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "AbsencePeriod_createdate", "Create Date", "AbsencePeriod_createdate", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "AbsencePeriod_modifyby", "Modify By", "AbsencePeriod_modifyby", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "AbsencePeriod_modifydate", "Modify Date", "AbsencePeriod_modifydate", 100))
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False
        ' Without this, binding the DataTable would also add a column for every table field not
        ' listed above.
        objDgv.AutoGenerateColumns = False
        objDgv.ReadOnly = True

        objDgv.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        tbtnRefresh.Enabled = False
        tbtnPrintPreview.Enabled = False
        tbtnPrint.Enabled = False

    End Function
    ''' <summary>
    ''' Captions the toolbar, lays out the tabs and panels, and formats the list grid; Load calls it
    ''' once before the edit controls are bound.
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

        ' AnchorStyles values are distinct bit flags (Top 1, Bottom 2, Left 4, Right 8), so adding
        ' them equals Or-ing them: 2 + 1 + 8 + 4 = 15, which anchors both tab controls on all four
        ' sides.
        ftabMain.Anchor = AnchorStyles.Bottom
        ftabMain.Anchor += AnchorStyles.Top
        ftabMain.Anchor += AnchorStyles.Right
        ftabMain.Anchor += AnchorStyles.Left
        ftabDataDetil.Anchor = AnchorStyles.Bottom
        ftabDataDetil.Anchor += AnchorStyles.Top
        ftabDataDetil.Anchor += AnchorStyles.Right
        ftabDataDetil.Anchor += AnchorStyles.Left

        ftabMain.TabPages(1).BackColor = Color.Gainsboro

        ' The search panel docks above the grid and starts hidden; btnQuery_Click toggles it.
        PnlDfSearch.Dock = DockStyle.Top
        PnlDfSearch.Visible = False
        PnlDfMain.Dock = DockStyle.Fill
        DgvMstAbsencePeriod.Dock = DockStyle.Fill

        FormatDgvMstAbsencePeriod(DgvMstAbsencePeriod)
        tbtnRowAdd.Visible = True
        tbtnRowDel.Visible = True
        ToolStripSeparator4.Visible = True

    End Function

#End Region

#Region "Bind"
    ''' <summary>
    ''' Clears the edit controls' bindings. Load runs it before BindingStart because adding a second
    ''' Text binding to a control that already has one throws.
    ''' </summary>
    Private Function BindingStop() As Boolean

        obj_Absenceperiod_id.DataBindings.Clear()
        obj_Absenceperiod_tahun.DataBindings.Clear()
        obj_Absenceperiod_startdate.DataBindings.Clear()
        obj_Absenceperiod_enddate.DataBindings.Clear()
        obj_Absenceperiod_createdate.DataBindings.Clear()
        obj_Absenceperiod_modifyby.DataBindings.Clear()
        obj_Absenceperiod_modifydate.DataBindings.Clear()
        obj_Absenceperiod_createby.DataBindings.Clear()

        Return True
    End Function

    ''' <summary>
    ''' Binds each edit control's Text to a working-table column. All these bindings share the
    ''' currency manager Me.BindingContext(tbl_MstAbsencePeriod_Temp), so calling EndCurrentEdit on
    ''' it pushes typed text into the row before Save and ConfirmSaveBeforeMove read GetChanges.
    ''' </summary>
    Private Function BindingStart() As Boolean

        obj_Absenceperiod_id.DataBindings.Add(New Binding("Text", tbl_MstAbsencePeriod_Temp, "AbsencePeriod_id"))
        obj_Absenceperiod_tahun.DataBindings.Add(New Binding("Text", tbl_MstAbsencePeriod_Temp, "absenceperiod_year"))
        obj_Absenceperiod_startdate.DataBindings.Add(New Binding("Text", tbl_MstAbsencePeriod_Temp, "absenceperiod_start"))
        obj_Absenceperiod_enddate.DataBindings.Add(New Binding("Text", tbl_MstAbsencePeriod_Temp, "absenceperiod_end"))
        obj_Absenceperiod_createdate.DataBindings.Add(New Binding("Text", tbl_MstAbsencePeriod_Temp, "AbsencePeriod_createdate"))
        obj_Absenceperiod_modifyby.DataBindings.Add(New Binding("Text", tbl_MstAbsencePeriod_Temp, "AbsencePeriod_modifyby"))
        obj_Absenceperiod_modifydate.DataBindings.Add(New Binding("Text", tbl_MstAbsencePeriod_Temp, "AbsencePeriod_modifydate"))
        obj_Absenceperiod_createby.DataBindings.Add(New Binding("Text", tbl_MstAbsencePeriod_Temp, "AbsencePeriod_createby"))

        Return True
    End Function

#End Region

#Region "Utils"
    ''' <summary>
    ''' Starts a blank record. It clears the working and detail tables and the error icons, appends
    ''' one committed row to the working table through its binding manager, and records both table
    ''' sizes as the unchanged baseline for ConfirmSaveBeforeMove.
    ''' </summary>
    Private Function uiMstAbsencePeriod_NewData() As Boolean
        Dim i As Integer
        Dim j As Integer
        RaiseEvent FormBeforeNew()

        tbl_MstAbsencePeriod_Temp.Clear()
        ''--- Clear Data ---''
        objFormError.Clear()

        tbl_MstAbsencePerioddetail.Clear()
        ' A new table instance gets its own binding manager, since BindingContext keys managers by
        ' data source; detail rows later added by RowDetilAdd take AbsencePeriod_id 0 by default.
        tbl_MstAbsencePerioddetail = clsDataset.CreateTblMstAbsenceperiod()
        tbl_MstAbsencePerioddetail.Columns("AbsencePeriod_id").DefaultValue = 0

        Me.BindingContext(tbl_MstAbsencePeriod_Temp).EndCurrentEdit()
        Try
            ' The new row stays Added after EndCurrentEdit, so typing into it keeps it Added, not
            ' Modified. Only the size snapshot below lets ConfirmSaveBeforeMove notice such edits:
            ' with a baseline S, the prompt appears once the measured size no longer equals S.
            Me.BindingContext(tbl_MstAbsencePeriod_Temp).AddNew()
            Me.BindingContext(tbl_MstAbsencePeriod_Temp).EndCurrentEdit()
            Me.BindingContext(tbl_MstAbsencePerioddetail).EndCurrentEdit()
            tbl_MstAbsencePeriod_Temp_Size = clsUtil.GetDataTableSize(tbl_MstAbsencePeriod_Temp)
            tbl_MstAbsencePerioddetail_Size = clsUtil.GetDataTableSize(tbl_MstAbsencePerioddetail)

        Catch ex As Exception
            ' Errors in this block show only the exception's Source, not its message.
            MessageBox.Show(ex.Source)
        End Try


    End Function
    ''' <summary>
    ''' Loads one page of the list into tbl_MstAbsencePeriod and updates the page count. The page
    ''' size comes from bnrow and the page number from bnpage; with a page size of 0 nothing is
    ''' fetched and the list stays cleared.
    ''' </summary>
    Private Function uiMstAbsencePeriod_Retrieve() As Boolean

        Dim totalRows As Integer
        Dim strResult As String = ""
        Dim ErrorNumber As Integer = 0
        Dim ErrorMessage As String = ""
        ' No filter is applied: strResult stays an empty string for the query call.
        Dim FILTER_STRING As String = ""

        strResult = FILTER_STRING

        tbl_MstAbsencePeriod.Clear()

        Try
            ' Implicit conversion from the text box; non-numeric text throws and ends in the
            ' MsgBox below.
            Page = bnrow.Text
            If Page > 0 Then
                DataFillPage(tbl_MstAbsencePeriod, "gcMstAbsencePeriod_SelectWS", strResult, bnpage.Text, Page, _CHANNEL)

                If tbl_MstAbsencePeriod.Rows.Count > 0 Then
                    ' The total row count across all pages is read from the first row's rows
                    ' column; with no rows returned it stays 0.
                    totalRows = tbl_MstAbsencePeriod.Rows(0).Item("rows")
                End If

                DgvMstAbsencePeriod.DataSource = tbl_MstAbsencePeriod
                ' Ceiling division. 25 rows at page size 10 gives 25 Mod 10 = 5 > 0, so Floor(2.5)
                ' + 1 = 3 pages; 20 rows gives 20 / 10 = 2; 0 rows gives 0. IIf evaluates both
                ' branches, which is harmless here because Page > 0.
                bntotalPages.Text = IIf(totalRows Mod Page > 0, Math.Floor(totalRows / Page) + 1, totalRows / Page)
                FormatToolbarList()
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Saves the working record through the web service. Pending edits are committed and changes
    ''' collected. If any exist, the changed header rows go to the service in a dataset under the
    ''' table name tbl_AbsencePeriod_Temp. On success the working table is reloaded from that
    ''' dataset and accepted, and the list is updated from it: an Added record is merged in, and a
    ''' Modified one replaces the row at the list's binding position.
    ''' </summary>
    Private Function uiMstAbsencePeriod_Save() As Boolean
        Dim SQLTRAN As OleDb.OleDbCommand
        Dim cn As New OleDb.OleDbConnection(DSN)
        Dim result As FormSaveResult
        Dim MasterID As Object = New Object
        Dim i As Integer = 0
        Dim ds_save_data As New DataSet
        Dim wsSaveStatus As Boolean

        Dim state As DataRowState
        Me.Cursor = Cursors.WaitCursor

        RaiseEvent FormBeforeSave(MasterID)
        Me.BindingContext(tbl_MstAbsencePeriod_Temp).EndCurrentEdit()
        Dim tbl_MstAbsencePeriod_Temp_Changes As DataTable = tbl_MstAbsencePeriod_Temp.GetChanges
        Me.BindingContext(tbl_MstAbsencePerioddetail).EndCurrentEdit()
        Dim tbl_MstAbsencePerioddetail_Changes As DataTable = tbl_MstAbsencePerioddetail.GetChanges

        ' Detail changes alone also enter this branch; ds_save_data then holds no table, but the
        ' service is still called.
        If (Not tbl_MstAbsencePeriod_Temp_Changes Is Nothing) Or (Not tbl_MstAbsencePerioddetail_Changes Is Nothing) Then

            Try
                ' Captured before AcceptChanges resets it, because it decides how the list is
                ' updated below. An empty working table makes Rows(0) throw, which lands in the
                ' Catch as SaveError.
                state = tbl_MstAbsencePeriod_Temp.Rows(0).RowState

                'Save Master header            
                MasterID = tbl_MstAbsencePeriod_Temp.Rows(0).Item("AbsencePeriod_id")

                If Not tbl_MstAbsencePeriod_Temp_Changes Is Nothing Then
                    ds_save_data.Tables.Add(tbl_MstAbsencePeriod_Temp_Changes)
                    ds_save_data.Tables(ds_save_data.Tables.Count - 1).TableName = "tbl_AbsencePeriod_Temp"
                End If

                ' A False return is turned into an exception so that it takes the same error path
                ' as a thrown one.
                wsSaveStatus = wsDataset.uiMstAbsencePeriod_Save(ds_save_data, MasterID, UserName)
                If wsSaveStatus = False Then
                    Throw New Exception("Cannot Save Master Data")
                End If

                If Not tbl_MstAbsencePeriod_Temp_Changes Is Nothing Then
                    tbl_MstAbsencePeriod_Temp.Clear()
                    ' Merge copies the rows ds_save_data holds after the call, and AcceptChanges
                    ' marks them Unchanged, so an immediate second save reports no changes.
                    tbl_MstAbsencePeriod_Temp.Merge(ds_save_data.Tables("tbl_AbsencePeriod_Temp"))
                    tbl_MstAbsencePeriod_Temp.AcceptChanges()
                End If

                'Update Collection
                Dim rowIndex As Integer
                If state = DataRowState.Added Then
                    tbl_MstAbsencePeriod.Merge(tbl_MstAbsencePeriod_Temp)
                    ' Asks for one past the last index; the binding manager keeps Position in
                    ' range, so the list ends on its last row.
                    Me.BindingContext(tbl_MstAbsencePeriod).Position = Me.BindingContext(tbl_MstAbsencePeriod).Count
                ElseIf state = DataRowState.Modified Then
                    rowIndex = Me.BindingContext(tbl_MstAbsencePeriod).Position
                    ' The row at the list's binding position is taken to be the one being edited;
                    ' it is removed and the saved copy merged in.
                    tbl_MstAbsencePeriod.Rows.Remove(tbl_MstAbsencePeriod.DefaultView(rowIndex).Row)
                    tbl_MstAbsencePeriod.Merge(tbl_MstAbsencePeriod_Temp)
                    Me.BindingContext(tbl_MstAbsencePeriod).Position = Me.BindingContext(tbl_MstAbsencePeriod).Count
                End If

                result = FormSaveResult.SaveSuccess
                MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                result = FormSaveResult.SaveError
                MessageBox.Show("Data Cannot Be Saved" & vbCrLf & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
            End Try
            
        Else
            result = FormSaveResult.Nochanges
            MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        RaiseEvent FormAfterSave(MasterID, result)

        Me.Cursor = Cursors.Arrow
    End Function
    ''' <summary>
    ''' Writes the changed header rows inside the caller's transaction. The data adapter runs
    ''' gcMstAbsencePeriod_Insert for Added rows and gcMstAbsencePeriod_Update for Modified rows,
    ''' filling each parameter from its named source column. After the update, the id is read back
    ''' from the first row into the ByRef argument and the working table is reloaded from objTbl.
    ''' Errors are rethrown with this routine's name so the caller can roll back.
    ''' </summary>
    Private Function uiMstAbsencePeriod_SaveMaster(ByRef dbConn As OleDb.OleDbConnection, _
                                                         ByRef dbTrans As OleDb.OleDbTransaction, _
                                                         ByRef AbsencePeriod_id As Object, ByVal objTbl As DataTable, ByVal MasterDataState As DataRowState) As Boolean

        '--- Header ---'
        Dim SQLCom As New OleDb.OleDbCommand("gcMstAbsencePeriod_Insert", dbConn)
        SQLCom.CommandType = CommandType.StoredProcedure
        ' OLE DB binds parameters by position, so in both commands the order of Add calls must
        ' match the procedure's parameter list, and the names act only as labels. Start and end go
        ' as 4-byte integers, which matches the numeric check in FormError.
        SQLCom.Parameters.Add(New OleDb.OleDbParameter("@AbsencePeriod_id", OleDb.OleDbType.VarWChar, 100, "AbsencePeriod_id"))
        SQLCom.Parameters.Add(New OleDb.OleDbParameter("@company_id", OleDb.OleDbType.VarWChar, 4, "company_id"))
        SQLCom.Parameters.Add(New OleDb.OleDbParameter("@AbsencePeriod_tahun", OleDb.OleDbType.[Integer], 4, "absenceperiod_year"))
        SQLCom.Parameters.Add(New OleDb.OleDbParameter("@AbsencePeriod_startdate", OleDb.OleDbType.[Integer], 4, "absenceperiod_start"))
        SQLCom.Parameters.Add(New OleDb.OleDbParameter("@AbsencePeriod_enddate", OleDb.OleDbType.[Integer], 4, "absenceperiod_end"))
        SQLCom.Parameters.Add(New OleDb.OleDbParameter("@AbsencePeriod_createdate", OleDb.OleDbType.DBTimeStamp, 8, "AbsencePeriod_createdate"))
        SQLCom.Parameters.Add(New OleDb.OleDbParameter("@AbsencePeriod_modifyby", OleDb.OleDbType.VarWChar, 40, "AbsencePeriod_modifyby"))
        SQLCom.Parameters.Add(New OleDb.OleDbParameter("@AbsencePeriod_modifydate", OleDb.OleDbType.DBTimeStamp, 8, "AbsencePeriod_modifydate"))
        SQLCom.Parameters.Add(New OleDb.OleDbParameter("@AbsencePeriod_createby", OleDb.OleDbType.VarWChar, 40, "AbsencePeriod_createby"))

        Dim SQLCom_UPD As New OleDb.OleDbCommand("gcMstAbsencePeriod_Update", dbConn)
        SQLCom_UPD.CommandType = CommandType.StoredProcedure
        SQLCom_UPD.Parameters.Add(New OleDb.OleDbParameter("@AbsencePeriod_id", OleDb.OleDbType.VarWChar, 100, "AbsencePeriod_id"))
        SQLCom_UPD.Parameters.Add(New OleDb.OleDbParameter("@company_id", OleDb.OleDbType.VarWChar, 4, "company_id"))
        SQLCom_UPD.Parameters.Add(New OleDb.OleDbParameter("@AbsencePeriod_tahun", OleDb.OleDbType.[Integer], 4, "absenceperiod_year"))
        SQLCom_UPD.Parameters.Add(New OleDb.OleDbParameter("@AbsencePeriod_startdate", OleDb.OleDbType.[Integer], 4, "absenceperiod_start"))
        SQLCom_UPD.Parameters.Add(New OleDb.OleDbParameter("@AbsencePeriod_enddate", OleDb.OleDbType.[Integer], 4, "absenceperiod_end"))
        SQLCom_UPD.Parameters.Add(New OleDb.OleDbParameter("@AbsencePeriod_createdate", OleDb.OleDbType.DBTimeStamp, 8, "AbsencePeriod_createdate"))
        SQLCom_UPD.Parameters.Add(New OleDb.OleDbParameter("@AbsencePeriod_modifyby", OleDb.OleDbType.VarWChar, 40, "AbsencePeriod_modifyby"))
        SQLCom_UPD.Parameters.Add(New OleDb.OleDbParameter("@AbsencePeriod_modifydate", OleDb.OleDbType.DBTimeStamp, 8, "AbsencePeriod_modifydate"))
        SQLCom_UPD.Parameters.Add(New OleDb.OleDbParameter("@AbsencePeriod_createby", OleDb.OleDbType.VarWChar, 40, "AbsencePeriod_createby"))

        ' Commands run on a connection with an open transaction must carry that transaction, or
        ' executing them throws.
        SQLCom.Transaction = dbTrans
        SQLCom_UPD.Transaction = dbTrans

        '--- Save Header ---'
        Dim sda As New OleDb.OleDbDataAdapter
        sda.UpdateCommand = SQLCom_UPD
        sda.InsertCommand = SQLCom

        Try
            ' Rows must be Added or Modified: with no DeleteCommand set, a Deleted row makes
            ' Update throw.
            sda.Update(objTbl)
            AbsencePeriod_id = objTbl.Rows(0)("AbsencePeriod_id")
            tbl_MstAbsencePeriod_Temp.Clear()
            tbl_MstAbsencePeriod_Temp.Merge(objTbl)
        Catch ex As OleDb.OleDbException
            Throw New Exception("Error Saving Data at Me.uiMstAbsencePeriod_SaveMaster(tbl_MstAbsencePeriod_Temp_Changes)" & vbCrLf & "OLE DB Error: " & ex.Message)
        Catch ex As System.Exception
            Throw New Exception("Error Saving Data at Me.uiMstAbsencePeriod_SaveMaster(tbl_MstAbsencePeriod_Temp_Changes)" & vbCrLf & ex.Message)
        End Try



        Return True
    End Function
    Private Function uiMstAbsencePeriod_Print() As Boolean

    End Function

    ''' <summary>
    ''' Deletes the grid's current row after a Yes/No prompt. MessageBox.Show returns
    ''' DialogResult.Yes, value 6; stored in the String msg it becomes "6", which compares equal to
    ''' vbYes, also 6. With no current row nothing is asked, but both delete events still fire.
    ''' </summary>
    Private Function uiMstAbsencePeriod_Delete() As Boolean
        Dim msg As String = ""
        Dim id As Object = New Object
        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeDelete(id)
        Me.Cursor = Cursors.WaitCursor

        If Not DgvMstAbsencePeriod.CurrentRow Is Nothing Then
            msg = MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If msg = vbYes Then
                uiMstAbsencePeriod_DeleteRow(DgvMstAbsencePeriod.CurrentRow.Index)
            End If
        End If

        RaiseEvent FormAfterDelete(id)
        Me.Cursor = Cursors.Arrow
    End Function
    ''' <summary>
    ''' Deletes the record on the server by the id in the grid cell, then drops it from the list and
    ''' opens a neighbouring record. If the service call throws, the list is left as it was and the
    ''' error is shown.
    ''' </summary>
    Private Function uiMstAbsencePeriod_DeleteRow(ByVal rowIndex As Integer) As Boolean
        Dim msg As String
        Dim AbsencePeriod_id As String = DgvMstAbsencePeriod.Rows(rowIndex).Cells("AbsencePeriod_id").Value
        Try
            wsDataset.uiMstAbsencePeriod_DeleteRow(AbsencePeriod_id)

            ' The grid is bound to tbl_MstAbsencePeriod and cannot add rows, so grid indexes equal
            ' indexes of its DefaultView. The order of OpenRow and Remove keeps the index pointing at the
            ' right neighbour. For the first row, the next row (index 1) is opened before row 0 is
            ' removed. For the last row, the previous row is opened before removal. For a middle
            ' row, removal comes first, so rowIndex then points at the row that followed.
            If DgvMstAbsencePeriod.Rows.Count > 1 Then
                If rowIndex = 0 Then
                    uiMstAbsencePeriod_OpenRow(rowIndex + 1)
                    tbl_MstAbsencePeriod.Rows.Remove(tbl_MstAbsencePeriod.DefaultView(rowIndex).Row)
                ElseIf rowIndex = DgvMstAbsencePeriod.Rows.Count - 1 Then
                    uiMstAbsencePeriod_OpenRow(rowIndex - 1)
                    tbl_MstAbsencePeriod.Rows.Remove(tbl_MstAbsencePeriod.DefaultView(rowIndex).Row)
                Else
                    tbl_MstAbsencePeriod.Rows.Remove(tbl_MstAbsencePeriod.DefaultView(rowIndex).Row)
                    uiMstAbsencePeriod_OpenRow(rowIndex)
                End If
            Else
                ' A single row has no neighbour to open, so the working copy is emptied instead.
                tbl_MstAbsencePeriod_Temp.Clear()
                tbl_MstAbsencePeriod.Rows.Remove(tbl_MstAbsencePeriod.DefaultView(rowIndex).Row)
            End If
        Catch ex As OleDb.OleDbException
            MessageBox.Show(ex.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As System.Exception
            MessageBox.Show(ex.Message)
        Finally

        End Try
    End Function

    ''' <summary>
    ''' Loads the record at a grid row into the working table. The id comes from the grid cell, and
    ''' the before and after events bracket the fetch. Any failure from OpenRowMaster is shown here
    ''' and not rethrown, and the routine returns True either way.
    ''' </summary>
    Private Function uiMstAbsencePeriod_OpenRow(ByVal rowIndex As Integer) As Boolean

        Dim cn As New OleDb.OleDbConnection(DSN)

        Dim MasterID As String = DgvMstAbsencePeriod.Rows(rowIndex).Cells("AbsencePeriod_id").Value
        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeOpenRow(MasterID)
        fLoadingIndicator.Show()

        Try
            uiMstAbsencePeriod_OpenRowMaster(MasterID, cn)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Master Absence Period: uiMstAbsencePeriod_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            fLoadingIndicator.Hide()
        End Try

        RaiseEvent FormAfterOpenRow(MasterID)
        Me.Cursor = Cursors.Arrow
        Return True

    End Function
    ''' <summary>
    ''' Appends a pending detail row through its binding manager; the row stays in edit until an
    ''' EndCurrentEdit in Save or ConfirmSaveBeforeMove commits it.
    ''' </summary>
    Private Function uiMstAbsencePeriod_RowDetilAdd() As Boolean
        Me.BindingContext(tbl_MstAbsencePerioddetail).AddNew()
    End Function
    Private Function uiMstAbsencePeriod_RowDetilDelete() As Boolean
    End Function


#End Region

#Region "Utils New"
    'Navigation
    Private Function uiMstAbsencePeriod_First() As Boolean
        ' Navigation pattern shared by First, Prev, Next and Last. On the detail tab (index 1) the
        ' save prompt guards the move unless DATA_ISLOCKED is set; on the list tab the move is
        ' free. After moving, RefreshPosition reloads the record when the detail tab is showing.
        Dim msg As String
        Dim BeforeMove As Boolean
        Dim currTab As Integer
        Dim paramString As String

        msg = "Data has been changed. " & vbCrLf & "Save data changes before move to first record ?"
        currTab = ftabMain.SelectedIndex
        If DgvMstAbsencePeriod.Rows.Count > 0 Then

            If currTab = 1 Then
                If DATA_ISLOCKED = True Then
                    BeforeMove = True
                Else
                    BeforeMove = uiMstAbsencePeriod_ConfirmSaveBeforeMove(msg)
                End If
            Else
                BeforeMove = True
            End If

            If BeforeMove = True Then
                ' Selecting a cell also moves tbl_MstAbsencePeriod's binding position, which the
                ' save routines read to find the row to replace.
                DgvMstAbsencePeriod.CurrentCell = DgvMstAbsencePeriod.Item(1, 0)
                uiMstAbsencePeriod_RefreshPosition()
            End If
        End If

    End Function
    Private Function uiMstAbsencePeriod_Prev() As Boolean
        Dim msg As String
        Dim BeforeMove As Boolean
        Dim currTab As Integer

        msg = "Data has been changed. " & vbCrLf & "Save data changes before move to previous record ?"
        currTab = ftabMain.SelectedIndex
        If DgvMstAbsencePeriod.Rows.Count > 0 Then

            If currTab = 1 Then
                If DATA_ISLOCKED = True Then
                    BeforeMove = True
                Else
                    BeforeMove = uiMstAbsencePeriod_ConfirmSaveBeforeMove(msg)
                End If
            Else
                BeforeMove = True
            End If

            If BeforeMove = True Then

                ' Stays put on the first row; otherwise steps up one, so current row 3 selects row
                ' 2.
                If Not (DgvMstAbsencePeriod.CurrentCell.RowIndex <= 0) Then
                    DgvMstAbsencePeriod.CurrentCell = DgvMstAbsencePeriod.Item(1, DgvMstAbsencePeriod.CurrentCell.RowIndex - 1)
                    uiMstAbsencePeriod_RefreshPosition()
                End If

            End If
        End If
    End Function
    Private Function uiMstAbsencePeriod_Next() As Boolean
        Dim msg As String
        Dim BeforeMove As Boolean
        Dim currTab As Integer

        msg = "Data has been changed. " & vbCrLf & "Save data changes before move to next record ?"
        currTab = ftabMain.SelectedIndex
        If DgvMstAbsencePeriod.Rows.Count > 0 Then

            If currTab = 1 Then
                If DATA_ISLOCKED = True Then
                    BeforeMove = True
                Else
                    BeforeMove = uiMstAbsencePeriod_ConfirmSaveBeforeMove(msg)
                End If
            Else
                BeforeMove = True
            End If

            If BeforeMove = True Then

                ' Stays put on the last row; with 5 rows, index 4 is the guard value 5 - 1.
                If Not (DgvMstAbsencePeriod.CurrentCell.RowIndex >= DgvMstAbsencePeriod.Rows.Count - 1) Then
                    DgvMstAbsencePeriod.CurrentCell = DgvMstAbsencePeriod.Item(1, DgvMstAbsencePeriod.CurrentCell.RowIndex + 1)
                    uiMstAbsencePeriod_RefreshPosition()
                End If

            End If
        End If
    End Function
    Private Function uiMstAbsencePeriod_Last() As Boolean

        Dim msg As String
        Dim BeforeMove As Boolean
        Dim currTab As Integer

        msg = "Data has been changed. " & vbCrLf & "Save data changes before move to next record ?"
        currTab = ftabMain.SelectedIndex
        If DgvMstAbsencePeriod.Rows.Count > 0 Then

            If currTab = 1 Then
                If DATA_ISLOCKED = True Then
                    BeforeMove = True
                Else
                    BeforeMove = uiMstAbsencePeriod_ConfirmSaveBeforeMove(msg)
                End If
            Else
                BeforeMove = True
            End If

            If BeforeMove = True Then
                ' Jumps to index Rows.Count - 1, so with 5 rows it selects row 4.
                DgvMstAbsencePeriod.CurrentCell = DgvMstAbsencePeriod.Item(1, DgvMstAbsencePeriod.Rows.Count - 1)
                uiMstAbsencePeriod_RefreshPosition()
            End If

        End If
    End Function

    ''' <summary>
    ''' Reopens the grid's current record only while the detail tab is selected; on the list tab the
    ''' record loads later, when SelectedIndexChanged switches to tab 1.
    ''' </summary>
    Private Function uiMstAbsencePeriod_RefreshPosition() As Boolean

        Dim currTab As Integer
        currTab = ftabMain.SelectedIndex

        '--- Retrieve Data Detil If Tab Selected ---'
        If currTab = 1 Then
            uiMstAbsencePeriod_OpenRow(DgvMstAbsencePeriod.CurrentRow.Index)
        End If

    End Function
    ''' <summary>
    ''' Asks whether to save the working record before the user leaves it; True lets the move
    ''' proceed and False blocks it. Yes saves straight to the database through SaveMaster inside an
    ''' OLE DB transaction, committing before the list is updated and rolling back on error. No
    ''' proceeds without saving, and Cancel blocks.
    ''' </summary>
    Private Function uiMstAbsencePeriod_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean
        Dim SQLTRAN As OleDb.OleDbCommand
        Dim dbTrans As OleDb.OleDbTransaction
        Dim cn As New OleDb.OleDbConnection(DSN)
        Dim MasterID As Object = New Object

        Dim state As DataRowState
        Dim result As Boolean = True
        Dim EventFlag As Boolean = False
        Dim id As Integer = 0

        Me.BindingContext(tbl_MstAbsencePeriod_Temp).EndCurrentEdit()
        Me.BindingContext(tbl_MstAbsencePerioddetail).EndCurrentEdit()

        ' Compares the current byte sizes against the snapshots taken in
        ' uiMstAbsencePeriod_NewData. When both sizes match and no row is Modified, the record
        ' counts as unchanged and the move goes ahead with no prompt.
        If clsUtil.GetDataTableSize(tbl_MstAbsencePeriod_Temp) = tbl_MstAbsencePeriod_Temp_Size And tbl_MstAbsencePeriod_Temp.GetChanges(DataRowState.Modified) Is Nothing And _
            clsUtil.GetDataTableSize(tbl_MstAbsencePerioddetail) = tbl_MstAbsencePerioddetail_Size And tbl_MstAbsencePerioddetail.GetChanges(DataRowState.Modified) Is Nothing Then
            EventFlag = False
            Return True
        Else
            EventFlag = True
        End If

        ' Reached only with EventFlag True, so this block runs whether or not the grid has a
        ' current cell.
        If Not DgvMstAbsencePeriod.CurrentCell Is Nothing Or EventFlag Then
            Dim rslt As DialogResult
            Me.BindingContext(tbl_MstAbsencePeriod_Temp).EndCurrentEdit()

            Dim tbl_MstAbsencePeriod_Temp_Changes As DataTable = tbl_MstAbsencePeriod_Temp.GetChanges

            Me.BindingContext(tbl_MstAbsencePerioddetail).EndCurrentEdit()
            Dim tbl_MstAbsencePerioddetail_Changes As DataTable = tbl_MstAbsencePerioddetail.GetChanges


            ' If the size check flagged an edit but neither table reports changes, the move
            ' proceeds with no prompt.
            If (Not tbl_MstAbsencePeriod_Temp_Changes Is Nothing) Or (Not tbl_MstAbsencePerioddetail_Changes Is Nothing) Then
                rslt = MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Select Case rslt
                    Case Windows.Forms.DialogResult.Yes
                        Dim rowIndex As Integer
                        Dim saveResult As uiBase.FormSaveResult
                        Dim masterSaved As Boolean

                        RaiseEvent FormBeforeSave(MasterID)
                        ' The connection opens only on Yes and is closed in Finally whether the
                        ' save commits or rolls back.
                        cn.Open()
                        dbTrans = cn.BeginTransaction
                        Try
                            state = tbl_MstAbsencePeriod_Temp.Rows(0).RowState

                            'Save Master header            
                            MasterID = tbl_MstAbsencePeriod_Temp.Rows(0).Item("AbsencePeriod_id")

                            If Not tbl_MstAbsencePeriod_Temp_Changes Is Nothing Then
                                masterSaved = uiMstAbsencePeriod_SaveMaster(cn, dbTrans, MasterID, tbl_MstAbsencePeriod_Temp_Changes, state)

                                If masterSaved = False Then
                                    Throw New Exception("Cannot Save Master Data")
                                Else
                                    ' Marks the working row Unchanged only after SaveMaster
                                    ' succeeded, so a failed save leaves the edits pending for
                                    ' another try.
                                    tbl_MstAbsencePeriod_Temp.AcceptChanges()
                                End If
                            End If

                            ' Commits only after the header write succeeded; a throw before this
                            ' line rolls back in the Catch.
                            dbTrans.Commit()

                            'Update Collection
                            If state = DataRowState.Added Then
                                tbl_MstAbsencePeriod.Merge(tbl_MstAbsencePeriod_Temp)
                                Me.BindingContext(tbl_MstAbsencePeriod).Position = Me.BindingContext(tbl_MstAbsencePeriod).Count
                            ElseIf state = DataRowState.Modified Then
                                rowIndex = Me.BindingContext(tbl_MstAbsencePeriod).Position
                                tbl_MstAbsencePeriod.Rows.Remove(tbl_MstAbsencePeriod.DefaultView(rowIndex).Row)
                                tbl_MstAbsencePeriod.Merge(tbl_MstAbsencePeriod_Temp)
                                Me.BindingContext(tbl_MstAbsencePeriod).Position = Me.BindingContext(tbl_MstAbsencePeriod).Count
                            End If

                            saveResult = FormSaveResult.SaveSuccess
                            MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            result = True
                        Catch ex As Exception
                            dbTrans.Rollback()
                            saveResult = FormSaveResult.SaveError
                            MessageBox.Show("Data Cannot Be Saved" & vbCrLf & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            ' False blocks the move and keeps the user on the unsaved record.
                            result = False
                        Finally
                            cn.Close()
                        End Try

                        RaiseEvent FormAfterSave(MasterID, saveResult)
                    Case Windows.Forms.DialogResult.No
                        result = True
                    Case Windows.Forms.DialogResult.Cancel
                        result = False
                End Select
            Else
                result = True
            End If
        End If

        Return result
    End Function
    ''' <summary>
    ''' Validates year, start and end in that order and stops at the first bad field. It sets the
    ''' error icon on that control, shows the message, and returns True. A field passes when its
    ''' text is neither "0" nor empty and IsNumeric accepts it, which clears its icon. Example: a
    ''' year of "abc" is neither "0" nor empty but fails IsNumeric, so the number error shows and
    ''' start and end go unchecked. With all three valid, the function returns its default False.
    ''' </summary>
    Private Function uiMstAbsencePeriod_FormError() As Boolean
        'Cek Header Error
        Try
            Dim msg As String = ""
            Dim rError As Boolean = False

            If obj_Absenceperiod_tahun.Text = "0" Or obj_Absenceperiod_tahun.Text = "" Then

                msg = "Year Salary Period Can't be Empty!!!"
                objFormError.SetError(obj_Absenceperiod_tahun, msg)
                Throw New Exception(msg)

            ElseIf (Not IsNumeric(obj_Absenceperiod_tahun.Text)) Then

                msg = "Start Date Must be a Number"
                objFormError.SetError(obj_Absenceperiod_tahun, msg)
                Throw New Exception(msg)

            Else

                objFormError.SetError(obj_Absenceperiod_tahun, "")

            End If

            If obj_Absenceperiod_startdate.Text = "0" Or obj_Absenceperiod_startdate.Text = "" Then

                msg = "Start Date Can't be Empty!!!"
                objFormError.SetError(obj_Absenceperiod_startdate, msg)
                Throw New Exception(msg)

            ElseIf (Not IsNumeric(obj_Absenceperiod_startdate.Text)) Then

                msg = "Start Date Must be a Number"
                objFormError.SetError(obj_Absenceperiod_startdate, msg)
                Throw New Exception(msg)

            Else

                objFormError.SetError(obj_Absenceperiod_startdate, "")

            End If

            If obj_Absenceperiod_enddate.Text = "0" Or obj_Absenceperiod_enddate.Text = "" Then

                msg = "End date Can't be Empty!!!"
                objFormError.SetError(obj_Absenceperiod_enddate, msg)
                Throw New Exception(msg)

            ElseIf (Not IsNumeric(obj_Absenceperiod_enddate.Text)) Then

                msg = "Start Date Must be a Number"
                objFormError.SetError(obj_Absenceperiod_enddate, msg)
                Throw New Exception(msg)

            Else

                objFormError.SetError(obj_Absenceperiod_enddate, "")

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return True
        End Try
    End Function


#End Region

#Region "Form Event"

    ''' <summary>
    ''' Initialises the form. It reads browser parameters, binds the list grid, and loads program
    ''' settings and the page size when running as MainControl or outside TransBrowser. It then lays
    ''' out the UI, binds the edit controls, and starts with a blank record, so the change baseline
    ''' exists before any navigation.
    ''' </summary>
    Private Sub uiMstAbsencePeriod_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        '======================================================
        ' ONLY STAND ALONE
        'Parameter from Browser if any
        '======================================================
        Dim strArr As New Collection

        objFormError.Clear()

        'Translate Browser Parameter
        If Not Browser Is Nothing Then
            strArr = GetParameterCollection(Parameter)

            _PROGID = GetValueFromParameter(strArr, "PROGID")
            _SESSIONID = GetValueFromParameter(strArr, "SESSIONID")
            _Company = GetValueFromParameter(strArr, "Company")

            _Company_CANBE_CHANGED = GetBolValueFromParameter(strArr, "COMPANY_CANBE_CHANGED")
            _Company_CANBE_BROWSED = GetBolValueFromParameter(strArr, "Company_CANBE_BROWSED")
        End If

        DgvMstAbsencePeriod.DataSource = tbl_MstAbsencePeriod

        If (Not Browser Is Nothing And Me.Name = "MainControl") Or _
            (Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then
            MergeProgramSetting(_PROGID)
        End If

        wsDataset.Url = ServiceUrl

        FormatToolbarList()
        If (Not Browser Is Nothing And Me.Name = "MainControl") Or _
            (Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then
            ' Only under these conditions is Page read from settings; otherwise it stays 0, bnrow
            ' shows 0, and Retrieve fetches nothing.
            Page = CInt(GetSetting("page"))
        End If


        bnrow.Text = Page
        InitLayoutUI()
        BindingStop()
        ' Binding must exist before NewData, so that its AddNew goes through the same manager the
        ' edit controls use.
        BindingStart()
        uiMstAbsencePeriod_NewData()

        tbtnSave.Enabled = False
        tbtnDel.Enabled = False
        tbtnLoad.Enabled = True
        tbtnRowAdd.Enabled = False
        tbtnRowDel.Enabled = False
        tbtnQuery.Enabled = True
        chkSearchCompany.Enabled = _Company_CANBE_CHANGED
        cboSearchCompany.Enabled = _Company_CANBE_BROWSED
        If Not Browser Is Nothing And Me.Name = "MainControl" Or _
           Browser Is Nothing And Not Application.ProductName = "TransBrowser" Then
            '	EXECUTED FROM INSIDE HRMS PLATFORM
        End If

    End Sub
    ''' <summary>
    ''' Switching to the list tab enables the list actions; switching to the detail tab enables Save
    ''' and Delete and loads the record to edit.
    ''' </summary>
    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged
        Dim rowIndex As Integer
        Dim state As DataRowState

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
                'open the current row, or start a new record if the list has no row
                If Not DgvMstAbsencePeriod.CurrentRow Is Nothing Then
                    uiMstAbsencePeriod_OpenRow(DgvMstAbsencePeriod.CurrentRow.Index)
                Else
                    uiMstAbsencePeriod_NewData()
                End If
        End Select

    End Sub
    ''' <summary>
    ''' When SelectedIndex reads 0 during Selecting, the save prompt runs, and a False result from
    ''' Cancel or a failed save cancels the tab change.
    ''' </summary>
    Private Sub ftabMain_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles ftabMain.Selecting
        Select Case ftabMain.SelectedIndex
            Case 0
                Dim msg As String = "Data has been changed. " & vbCrLf & "Save data changes ?"
                Dim blnCancel As Boolean = uiMstAbsencePeriod_ConfirmSaveBeforeMove(msg)
                If blnCancel = False Then
                    e.Cancel = True
                End If
            Case 1
        End Select
    End Sub

#End Region

#Region "Datagrid Event"
    ''' <summary>
    ''' Header cells report index -1 and are ignored. Changing the tab fires SelectedIndexChanged,
    ''' which opens the grid's current row.
    ''' </summary>
    Private Sub DgvMstAbsencePeriod_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstAbsencePeriod.CellDoubleClick
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then
            Exit Sub
        End If
        If Not DgvMstAbsencePeriod.CurrentRow Is Nothing Then
            ftabMain.SelectedIndex = 1
        End If
    End Sub
#End Region

    
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Hands back the fetched dataset and the finish flag. Setting finish True ends the polling
    ''' loop in OpenRowMaster, which reads mdataset immediately afterwards, so the dataset must
    ''' arrive with or before the flag.
    ''' </summary>
    Public Sub receiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        mdataset = mds
        finish = mfinish
        worker = mworker
    End Sub

    ''' <summary>
    ''' Fetches the record's header through clsThread_OpenRowAbsencePeriod on a worker thread, waits until
    ''' receiveThread reports it, and loads it into tbl_MstAbsencePeriod_Temp as the unchanged state.
    ''' </summary>
    Private Function uiMstAbsencePeriod_OpenRowMaster(ByVal id As String, ByVal dbConn As OleDb.OleDbConnection) As Boolean
        ' Reset before starting the thread, so that a result left from an earlier open cannot end
        ' this wait.
        mdataset = New DataSet
        finish = False
        objThreadClass = New clsThread_OpenRowAbsencePeriod(id, mdataset, ServiceUrl, Me, _CHANNEL, proxy, proxyip, proxyport, UserName, UserPassword)
        objNewThread = New System.Threading.Thread(AddressOf objThreadClass.StartThreadOpenRowMaster)
        objNewThread.Start()
        ' Waits on the UI thread while DoEvents pumps messages, so the loading indicator keeps
        ' repainting; the 10 ms sleep keeps the loop from spinning. The loop ends only when finish
        ' becomes True.
        While Not finish
            Application.DoEvents()
            System.Threading.Thread.Sleep(10)
        End While
        ' A missing or empty dataset becomes an exception, which OpenRow shows in a message box.
        If mdataset Is Nothing OrElse mdataset.Tables.Count = 0 Then
            Throw New Exception("Cannot open record " & id)
        End If
        tbl_MstAbsencePeriod_Temp.Clear()
        tbl_MstAbsencePeriod_Temp.Merge(mdataset.Tables(0))
        tbl_MstAbsencePeriod_Temp.AcceptChanges()
        ' Only the working table's baseline is refreshed; the detail size keeps the value from the
        ' last NewData.
        tbl_MstAbsencePeriod_Temp_Size = clsUtil.GetDataTableSize(tbl_MstAbsencePeriod_Temp)
        Return True
    End Function
#Region "ToolStrip Event Handlers"
    ''' <summary>
    ''' Enables the pager and sets the arrow states from bnpage and bntotalPages, after raising a
    ''' page text of 0 to 1. Example: page 3 of 3 disables next and last and enables previous and
    ''' first; page 1 of 3 does the reverse.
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
    ''' The button is disabled while the page loads and re-enabled in Finally; exceptions from the
    ''' load are dropped without a message.
    ''' </summary>
    Private Sub bnMoveNextItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveNextItem.Click

        bnMoveNextItem.Enabled = False

        Try
            ' Advances only when a later page exists: on page 2 of 3 it loads page 3, and on page
            ' 3 of 3 it does nothing.
            If CInt(bnpage.Text) < CInt(bntotalPages.Text) Then
                bnpage.Text = CInt(bnpage.Text) + 1
                uiMstAbsencePeriod_Retrieve()
            End If
        Catch ex As System.Exception

        Finally
            bnMoveNextItem.Enabled = True
        End Try
    End Sub

    Private Sub bnMovePreviousItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMovePreviousItem.Click

        bnMovePreviousItem.Enabled = False
        Try
            ' Goes back only from page 2 or later, so page 1 stays put.
            If CInt(bnpage.Text) > 1 Then
                bnpage.Text = CInt(bnpage.Text) - 1
                uiMstAbsencePeriod_Retrieve()
            End If
        Catch ex As System.Exception

        Finally
            bnMovePreviousItem.Enabled = True
        End Try

    End Sub

    Private Sub bnMoveLastItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveLastItem.Click

        bnMoveLastItem.Enabled = False
        Try
            ' Uses the page count that the last Retrieve computed.
            bnpage.Text = CInt(bntotalPages.Text)
            uiMstAbsencePeriod_Retrieve()
        Catch ex As System.Exception

        Finally
            bnMoveLastItem.Enabled = True
        End Try

    End Sub

    Private Sub bnMoveFirstItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveFirstItem.Click
        bnMoveFirstItem.Enabled = False
        Try
            ' Page 1 always exists, so no bounds check is needed before loading it.
            bnpage.Text = 1
            uiMstAbsencePeriod_Retrieve()

        Catch ex As System.Exception

        Finally
            bnMoveFirstItem.Enabled = True
        End Try

    End Sub

    ''' <summary>
    ''' Reloads the current page with the current page size.
    ''' </summary>
    Private Sub bnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnRefresh.Click
        uiMstAbsencePeriod_Retrieve()
    End Sub

#End Region
End Class
