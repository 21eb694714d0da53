Imports System.Data.OleDb
Imports System.Windows.Forms
Imports VB = Microsoft.VisualBasic
Imports System.Threading
Imports Microsoft.Win32
Imports System.Data

''' <summary>
''' Salary period master form with two tabs. Tab 0 is a paged list of records in DgvMstSalaryperiod,
''' backed by tbl_MstSalaryperiod. Tab 1 edits one record, whose fields are bound to
''' tbl_MstSalaryperiod_Temp, and shows its detail rows from tbl_MstSalaryperioddetail. The toolbar
''' overrides from uiBase route each button to a uiMstSalaryperiod_ method here before calling the
''' base handler.
''' </summary>
Public Class uiMstSalaryperiod
    Inherits ADM03MSTPKWT.uiBase

#Region "[Variabel Module]"

    'Variabel Module
    Private Const mUiName As String = "Master SalaryPeriod"
    Private Const SHOW_SAVE_CONFIRMATION As Boolean = True

    ''' <summary>
    ''' These private events are raised around open, save, new and delete. The id argument is a
    ''' fresh placeholder object at some raise points and the record's id at others, so read each
    ''' RaiseEvent before relying on it.
    ''' </summary>
    Private Event FormBeforeOpenRow(ByRef id As Object)
    Private Event FormAfterOpenRow(ByRef id As Object)
    Private Event FormBeforeSave(ByRef id As Object)
    Private Event FormAfterSave(ByRef id As Object, ByVal result As FormSaveResult)
    Private Event FormBeforeNew()
    Private Event FormBeforeDelete(ByRef id As Object)
    Private Event FormAfterDelete(ByRef id As Object)

    ''' <summary>
    ''' Set together with the search panel's visibility in btnQuery_Click, so it is True exactly
    ''' while the filter panel is shown.
    ''' </summary>
    Dim FILTER_QUERY_MODE As Boolean

    ''' <summary>
    ''' When True, the First, Prev, Next and Last methods move on the edit tab without asking to
    ''' save pending changes.
    ''' </summary>
    Dim DATA_ISLOCKED As Boolean

    'Variabel Form
    Private objFormError As New ErrorProvider
    ''' <summary>
    ''' These hold snapshots taken by clsUtil.GetDataTableSize after a record is created or opened.
    ''' uiMstSalaryperiod_ConfirmSaveBeforeMove compares the current sizes against them to notice
    ''' added or removed rows, which GetChanges(Modified) alone would miss.
    ''' </summary>
    Private tbl_MstSalaryperiod_Temp_Size As Long
    Private tbl_MstSalaryperioddetail_Size As Long

    ''' <summary>
    ''' tbl_MstSalaryperiod holds the current list page shown in the grid, and its first row also
    ''' carries the "rows" total. tbl_MstSalaryperiod_Temp holds the single record being edited. The
    ''' detail table holds that record's detail lines.
    ''' </summary>
    Private tbl_MstSalaryperiod As DataTable = clsDataset.CreateTblMstSalaryperiod
    Private tbl_MstSalaryperiod_Temp As DataTable = clsDataset.CreateTblMstSalaryperiod
    Private tbl_MstSalaryperioddetail As DataTable = clsDataset.CreateTblMstSalaryperioddetail

    ''' <summary>
    ''' Web service proxy used for list paging, saving and deleting; its Url is set from ServiceUrl
    ''' in the Load handler.
    ''' </summary>
    Friend wsDataset As New wsHRMSdtl.wsHRMSdtl
    Public WithEvents fLoadingIndicator As New frmLoading
    ''' <summary>
    ''' Rows per page. It is read from bnrow in Retrieve and from the "page" setting at load, and it
    ''' is also the divisor for the total page count.
    ''' </summary>
    Friend Page As Integer

    Dim bolcancelnewdialog As Boolean = True
    Dim bolconfirmsavebeforemove As Boolean = True

#End Region

#Region "[Variabel Thread]"
    ''' <summary>
    ''' State shared with the worker thread. uiMstSalaryperiod_OpenRowMaster resets mdataset and
    ''' finish, starts the thread, then polls finish. receiveThread writes the result back into
    ''' these fields.
    ''' </summary>
    Dim objThreadClass As clsThread_OpenRowSalaryPeriod
    Dim objNewThread As System.Threading.Thread
    Dim mdataset As DataSet
    Dim worker As Boolean = True
    Dim finish As Boolean = False
#End Region

#Region "[Variabel ParamProg]"
    Private _PROGID As String = ""
    Private _SESSIONID As String = ""
    ''' <summary>
    ''' _Company defaults to "BR" and is overwritten from the launch parameters only when a Browser
    ''' host is present. _CHANNEL is passed to every page fetch and to the open-row thread.
    ''' </summary>
    Private _Company As String = "BR"
    Private _CHANNEL As String = "BR"

    ''' <summary>
    ''' Both default to False, so the company search controls stay disabled unless the launch
    ''' parameters enable them.
    ''' </summary>
    Private _Company_CANBE_CHANGED As Boolean = False
    Private _Company_CANBE_BROWSED As Boolean = False

#End Region

#Region "[Implemented Method Subs]"

    'Kriteria Filter Per Fields yang tersedia
    Public Overrides Function btnQuery_Click() As Boolean
        ' Each click toggles the search panel. The toolbar button's check state and
        ' FILTER_QUERY_MODE follow the new visibility so all three stay in step.
        PnlDfSearch.Visible = Not PnlDfSearch.Visible
        If PnlDfSearch.Visible = True Then
            FILTER_QUERY_MODE = True
            Me.tbtnQuery.CheckState = CheckState.Checked
        Else
            FILTER_QUERY_MODE = False
            Me.tbtnQuery.CheckState = CheckState.Unchecked
        End If

        Return MyBase.btnQuery_Click()
    End Function

    Public Overrides Function btnNew_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        ' From the list tab, selecting tab 1 fires ftabMain_SelectedIndexChanged, which opens the
        ' current row first. NewData below then replaces it with a blank record.
        If ftabMain.SelectedIndex = 0 Then
            ftabMain.SelectedIndex = 1
        Else
            ' Already on the edit tab, so pending edits are offered for saving first. Cancel or a
            ' failed save leaves the function with its default False, and no new record is
            ' created.
            If uiMstSalaryperiod_ConfirmSaveBeforeMove("Data has been changed. " & vbCrLf & "Save data changes ?") = False Then
                Me.Cursor = Cursors.Arrow
                Exit Function
            End If
        End If
        uiMstSalaryperiod_NewData()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNew_Click()
    End Function

    Public Overrides Function btnLoad_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Me.uiMstSalaryperiod_Retrieve()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLoad_Click()
    End Function

    Public Overrides Function btnSave_Click() As Boolean
        ' Validation runs first. On any field error the save is skipped and True is returned
        ' without calling the base handler.
        If uiMstSalaryperiod_FormError() = True Then
            Return True
        End If
        Me.Cursor = Cursors.WaitCursor
        uiMstSalaryperiod_Save()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnSave_Click()
    End Function

    Public Overrides Function btnPrint_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstSalaryperiod_Print()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrint_Click()
    End Function

    Public Overrides Function btnDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstSalaryperiod_Delete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnDel_Click()
    End Function

    Public Overrides Function btnRowAdd_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstSalaryperiod_RowDetilAdd()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnRowDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstSalaryperiod_RowDetilDelete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnFirst_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstSalaryperiod_First()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnPrev_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Me.uiMstSalaryperiod_Prev()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrev_Click()
    End Function

    Public Overrides Function btnNext_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Me.uiMstSalaryperiod_Next()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNext_Click()
    End Function

    Public Overrides Function btnLast_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Me.uiMstSalaryperiod_Last()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLast_Click()
    End Function

    Private Function FormatDgvMstSalaryperiod(ByRef objDgv As DataGridView) As Boolean
        Dim colTemp As New DataGridViewTextBoxColumn
        colTemp = CreateDataGridViewColumn(colTemp, "salaryperiod_createby", "salaryperiod_createby", "salaryperiod_createby", 100)
        ' The columns are cleared and rebuilt each time, so calling this more than once does not
        ' duplicate them. Only the eight listed fields appear in the grid.
        objDgv.Columns.Clear()
        objDgv.Columns.AddRange(New DataGridViewColumn() { _
                              CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "salaryperiod_id", "ID", "salaryperiod_id", 100), _
                              CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "salaryperiod_tahun", "Year", "salaryperiod_tahun", 100), _
                              CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "salaryperiod_startdate", "Start Date", "salaryperiod_startdate", 100), _
                              CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "salaryperiod_enddate", "End Date", "salaryperiod_enddate", 100), _
                              CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "salaryperiod_createby", "Create By", "salaryperiod_createby", 100), _
                              CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "salaryperiod_createdate", "Create Date", "salaryperiod_createdate", 100), _
                              CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "salaryperiod_modifyby", "Modify By", "salaryperiod_modifyby", 100), _
                              CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "salaryperiod_modifydate", "Modify Date", "salaryperiod_modifydate", 100)})

        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False
        ' With column generation off, extra table columns such as company_id and the "rows" total
        ' used for paging stay hidden even though the DataSource carries them.
        objDgv.AutoGenerateColumns = False
        objDgv.ReadOnly = True
        objDgv.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        ' These three toolbar buttons start disabled here, and this form never enables them again.
        tbtnRefresh.Enabled = False
        tbtnPrintPreview.Enabled = False
        tbtnPrint.Enabled = False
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

        'Setting Form Properties
        ftabMain.Anchor = AnchorStyles.Bottom
        ' The AnchorStyles values are distinct bit flags, so adding them works the same as Or. The
        ' result anchors all four edges, and the tab control stretches with the form.
        ftabMain.Anchor = ftabMain.Anchor + AnchorStyles.Top
        ftabMain.Anchor = ftabMain.Anchor + AnchorStyles.Right
        ftabMain.Anchor = ftabMain.Anchor + AnchorStyles.Left

        ' Same four-edge anchoring for the detail tab control, so it resizes along with the main
        ' tabs.
        ftabDataDetil.Anchor = AnchorStyles.Bottom
        ftabDataDetil.Anchor = ftabDataDetil.Anchor + AnchorStyles.Top
        ftabDataDetil.Anchor = ftabDataDetil.Anchor + AnchorStyles.Right
        ftabDataDetil.Anchor = ftabDataDetil.Anchor + AnchorStyles.Left

        ' Tab 1 starts in the inactive colour. ftabMain_SelectedIndexChanged swaps the two tab
        ' colours on every switch.
        ftabMain.TabPages(1).BackColor = Color.Gainsboro

        'Setting DataGridView Properties
        PnlDfSearch.Dock = DockStyle.Top
        ' The search panel starts hidden, and btnQuery_Click toggles it. Docked Top, it pushes the
        ' filled list panel down when shown.
        PnlDfSearch.Visible = False

        PnlDfMain.Dock = DockStyle.Fill

        DgvMstSalaryperiod.Dock = DockStyle.Fill
        Me.FormatDgvMstSalaryperiod(Me.DgvMstSalaryperiod)
        tbtnRowAdd.Visible = True
        tbtnRowDel.Visible = True
        ToolStripSeparator4.Visible = True
    End Function

    ''' <summary>
    ''' Clears every field binding before BindingStart adds them again. Adding a second "Text"
    ''' binding to a control that already has one throws, so this must run first.
    ''' </summary>
    Private Function BindingStop() As Boolean
        obj_Salaryperiod_id.DataBindings.Clear()
        obj_Company_id.DataBindings.Clear()
        obj_Salaryperiod_tahun.DataBindings.Clear()
        obj_Salaryperiod_startdate.DataBindings.Clear()
        obj_Salaryperiod_enddate.DataBindings.Clear()
        obj_Salaryperiod_createdate.DataBindings.Clear()
        obj_Salaryperiod_modifyby.DataBindings.Clear()
        obj_Salaryperiod_modifydate.DataBindings.Clear()
        obj_Salaryperiod_createby.DataBindings.Clear()
        Return True
    End Function

    ''' <summary>
    ''' Every field is bound to the same tbl_MstSalaryperiod_Temp instance.
    ''' BindingContext(tbl_MstSalaryperiod_Temp) is therefore the currency manager that AddNew and
    ''' EndCurrentEdit use elsewhere to move text between the controls and the row.
    ''' </summary>
    Private Function BindingStart() As Boolean
        obj_Salaryperiod_id.DataBindings.Add("Text", tbl_MstSalaryperiod_Temp, "salaryperiod_id")
        obj_Company_id.DataBindings.Add("Text", tbl_MstSalaryperiod_Temp, "company_id")
        obj_Salaryperiod_tahun.DataBindings.Add("Text", tbl_MstSalaryperiod_Temp, "salaryperiod_tahun")
        obj_Salaryperiod_startdate.DataBindings.Add("Text", tbl_MstSalaryperiod_Temp, "salaryperiod_startdate")
        obj_Salaryperiod_enddate.DataBindings.Add("Text", tbl_MstSalaryperiod_Temp, "salaryperiod_enddate")
        obj_Salaryperiod_createdate.DataBindings.Add("Text", tbl_MstSalaryperiod_Temp, "salaryperiod_createdate")
        obj_Salaryperiod_modifyby.DataBindings.Add("Text", tbl_MstSalaryperiod_Temp, "salaryperiod_modifyby")
        obj_Salaryperiod_modifydate.DataBindings.Add("Text", tbl_MstSalaryperiod_Temp, "salaryperiod_modifydate")
        obj_Salaryperiod_createby.DataBindings.Add("Text", tbl_MstSalaryperiod_Temp, "salaryperiod_createby")
        Return True
    End Function

    Private Function uiMstSalaryperiod_NewData() As Boolean
        RaiseEvent FormBeforeNew()
        ' The existing Temp table is emptied rather than replaced, so the bindings made in
        ' BindingStart stay attached to the same object.
        tbl_MstSalaryperiod_Temp.Clear()
        objFormError.Clear()
        tbl_MstSalaryperioddetail.Clear()
        ' The detail table, unlike Temp, is replaced with a new instance, which is why the detail
        ' grid is rebound to it a few lines below.
        tbl_MstSalaryperioddetail = clsDataset.CreateTblMstSalaryperioddetail

        ' New detail rows default their salaryperiod_id to 0 until a real id is assigned.
        tbl_MstSalaryperioddetail.Columns("salaryperiod_id").DefaultValue = 0

        ' A column cannot be made AutoIncrement while it has a non-null DefaultValue, so the
        ' default is cleared before the auto-increment settings. New detail lines are then
        ' numbered 10, 20, 30 and so on.
        tbl_MstSalaryperioddetail.Columns("salaryperioddetail_line").DefaultValue = DBNull.Value
        tbl_MstSalaryperioddetail.Columns("salaryperioddetail_line").AutoIncrement = True
        tbl_MstSalaryperioddetail.Columns("salaryperioddetail_line").AutoIncrementSeed = 10
        tbl_MstSalaryperioddetail.Columns("salaryperioddetail_line").AutoIncrementStep = 10

        DgvMstSalaryperioddetail.DataSource = tbl_MstSalaryperioddetail

        ' Commits any pending edit on the old record before a new row is added.
        BindingContext(tbl_MstSalaryperiod_Temp).EndCurrentEdit()
        Try
            ' AddNew puts a blank row into Temp, which the bound controls show. EndCurrentEdit
            ' then commits it, so the row exists with RowState Added.
            BindingContext(tbl_MstSalaryperiod_Temp).AddNew()
            BindingContext(tbl_MstSalaryperiod_Temp).EndCurrentEdit()
            BindingContext(tbl_MstSalaryperioddetail).EndCurrentEdit()

            ' The baseline sizes are taken after the blank row exists, so an untouched new record
            ' does not count as changed when the user navigates away.
            tbl_MstSalaryperiod_Temp_Size = clsUtil.GetDataTableSize(tbl_MstSalaryperiod_Temp)
            tbl_MstSalaryperioddetail_Size = clsUtil.GetDataTableSize(tbl_MstSalaryperioddetail)


        Catch seException As Exception
            ' Only the exception's Source is shown, not its message.
            MessageBox.Show(seException.Source)
        End Try
    End Function

    Private Function uiMstSalaryperiod_Retrieve() As Boolean
        Dim CATEGORIES As String
        Dim salaryperiod_id As String = ""
        Dim salaryperiod_tahun As String = ""
        Dim states As Integer = 0
        Dim SearchCriteria As String = ""
        Dim rows As Integer
        Dim SearchResult As String = ""

        ' Only one category can be selected, so at most one of the two filter blocks below adds a
        ' fragment.
        CATEGORIES = cboCategories.SelectedItem
        SearchCriteria = SearchResult

        ' The list is emptied before any early exit, so an invalid page size leaves an empty grid.
        tbl_MstSalaryperiod.Clear()

        Try
            ' Page is the rows-per-page value from bnrow. Zero or a negative value stops the
            ' retrieve. Non-numeric text throws and is reported by the Catch below.
            Page = CType(bnrow.Text, Integer)
            If Page <= 0 Then
                Exit Function
            End If
            If chkCategories.Checked = True Then

                If CATEGORIES = "ID" Then
                    ' "ID" builds its fragment with RefParser and "TAHUN" uses RefParserLike, both
                    ' from the text in txtSearchID. Each fragment is wrapped in parentheses, for
                    ' example " (<fragment>) ".
                    salaryperiod_id = clsUtil.RefParser("salaryperiod_id", txtSearchID)
                    If SearchResult = "" Then
                        SearchResult = " (" & salaryperiod_id & ") "
                    Else
                        SearchResult = SearchResult & " AND  (" & salaryperiod_id & ") "
                    End If
                End If

                If CATEGORIES = "TAHUN" Then
                    salaryperiod_tahun = clsUtil.RefParserLike("salaryperiod_tahun", txtSearchID)
                    If SearchResult = "" Then
                        SearchResult = " (" & salaryperiod_tahun & ") "
                    Else
                        SearchResult = SearchResult & " AND  (" & salaryperiod_tahun & ") "
                    End If
                End If


            End If
            SearchCriteria = SearchResult

            ' Fetches one page through DataFillPage. The page number comes from bnpage, the page
            ' size from Page, and the stored procedure name, criteria and channel are passed
            ' along.
            Me.DataFillPage(tbl_MstSalaryperiod, "gcMstSalaryperiod_SelectWS", SearchCriteria, CType(bnpage.Text, Integer), Page, _CHANNEL)
            If tbl_MstSalaryperiod.Rows.Count > 0 Then
                ' The first row's "rows" column holds the total count of matching records. With no
                ' rows returned, rows stays 0.
                rows = tbl_MstSalaryperiod.Rows(0)("rows")

            End If

            DgvMstSalaryperiod.DataSource = tbl_MstSalaryperiod

            ' Rounds the page count up. For example, rows = 25 and Page = 10 gives 25 Mod 10 = 5,
            ' so Floor(2.5) + 1 = 3. With rows = 20, the Mod is 0 and 20 / 10 = 2 pages.
            bntotalPages.Text = IIf(rows Mod Page > 0, Math.Floor(rows / Page) + 1, rows / Page)
            Me.FormatToolbarList()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    Private Function uiMstSalaryperiod_Save() As Boolean
        Dim dbConn As New OleDbConnection(DSN)
        Dim dbTrans As OleDbTransaction
        Dim Issaved As Boolean
        Dim salaryperiod_id As Object = New Object()
        Dim MasterDataState As DataRowState
        Dim MasterData_Changes As DataTable
        Dim DetilData_Changes As DataTable
        Dim i As Integer = 0
        Dim dsChanges As New DataSet
        Dim SaveResult As FormSaveResult
        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeSave(salaryperiod_id)
        ' Pushes any text still being typed into the bound Temp row, so GetChanges sees it.
        ' GetChanges returns Nothing when nothing changed.
        BindingContext(tbl_MstSalaryperiod_Temp).EndCurrentEdit()
        MasterData_Changes = tbl_MstSalaryperiod_Temp.GetChanges

        ' The grid's cell edit is ended before the currency manager's, so a value still in an
        ' editor cell reaches the detail table.
        DgvMstSalaryperioddetail.EndEdit()
        BindingContext(tbl_MstSalaryperioddetail).EndCurrentEdit()

        DetilData_Changes = tbl_MstSalaryperioddetail.GetChanges

        ' A save is attempted if either table has changes. Only the master changes are added to
        ' the dataset sent to the service.
        If Not MasterData_Changes Is Nothing Or Not DetilData_Changes Is Nothing Then

            Try

                ' Temp holds one record, so Rows(0) is that record. Its state is read before the
                ' tables are reset, because it decides below how the list is updated. An empty
                ' Temp throws here and is reported as a save error.
                MasterDataState = tbl_MstSalaryperiod_Temp.Rows(0).RowState
                salaryperiod_id = tbl_MstSalaryperiod_Temp.Rows(0)("salaryperiod_id")
                If Not MasterData_Changes Is Nothing Then
                    dsChanges.Tables.Add(MasterData_Changes)
                    ' The table is renamed so the service receives it, and the merge below finds
                    ' it, under the name "tbl_salaryperiod_Temp".
                    dsChanges.Tables(dsChanges.Tables.Count - 1).TableName = "tbl_salaryperiod_Temp"
                End If

                ' The web service saves the changes. A False result is turned into an exception so
                ' that it follows the same error path as a thrown failure.
                Issaved = wsDataset.uiMstSalaryPeriod_Save(dsChanges, salaryperiod_id, UserName)
                If Issaved = False Then
                    Throw New Exception("Cannot Save Data")
                End If
                If Not MasterData_Changes Is Nothing Then
                    ' Temp is refilled from the sent table and accepted, which marks the row
                    ' Unchanged. A following Save or navigation prompt then sees no pending master
                    ' changes.
                    tbl_MstSalaryperiod_Temp.Clear()
                    tbl_MstSalaryperiod_Temp.Merge(dsChanges.Tables("tbl_salaryperiod_Temp"))
                    tbl_MstSalaryperiod_Temp.AcceptChanges()
                End If

                ' A new record is merged into the list. Setting Position to Count is past the last
                ' index, and the currency manager clamps it to the last row.
                If MasterDataState = DataRowState.Added Then
                    tbl_MstSalaryperiod.Merge(tbl_MstSalaryperiod_Temp)
                    BindingContext(tbl_MstSalaryperiod).Position = BindingContext(tbl_MstSalaryperiod).Count
                ElseIf MasterDataState = DataRowState.Modified Then
                    ' For an edited record, the list row at the current position is removed
                    ' through DefaultView, so the index follows the view's order, and the saved
                    ' row is merged back. This relies on the list position still pointing at the
                    ' edited record.
                    Dim currRow As Integer = BindingContext(tbl_MstSalaryperiod).Position
                    tbl_MstSalaryperiod.Rows.Remove(tbl_MstSalaryperiod.DefaultView(currRow).Row)

                    tbl_MstSalaryperiod.Merge(tbl_MstSalaryperiod_Temp)
                    BindingContext(tbl_MstSalaryperiod).Position = BindingContext(tbl_MstSalaryperiod).Count

                End If
                SaveResult = uiBase.FormSaveResult.SaveSuccess
                MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Catch seException As Exception
                SaveResult = uiBase.FormSaveResult.SaveError
                MessageBox.Show("Data Cannot Be Saved" & vbCrLf & seException.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)

            Finally
            End Try

        Else
            SaveResult = uiBase.FormSaveResult.Nochanges
            MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        ' FormAfterSave fires for success, error and no-change outcomes alike, each with the
        ' matching SaveResult.
        RaiseEvent FormAfterSave(salaryperiod_id, SaveResult)
        Me.Cursor = Cursors.Arrow
    End Function

    'Prosedur Save untuk Transaction Save Data Master
    Private Function uiMstSalaryperiod_SaveMaster(ByRef dbConn As OleDbConnection, ByRef dbTrans As OleDbTransaction, ByRef salaryperiod_id As Object, ByVal objTbl As DataTable, ByVal MasterDataState As DataRowState) As Boolean

        Dim InsertComm As New OleDbCommand("gcMstSalaryperiod_Insert", dbConn)
        With InsertComm
            .CommandType = CommandType.StoredProcedure
            ' OleDb binds parameters by position, not by name. They must stay in the stored
            ' procedure's parameter order, and each one maps to the named source column of the row
            ' being written.
            .Parameters.Add(New OleDb.OleDbParameter("@salaryperiod_id", OleDbType.VarWChar, 100, "salaryperiod_id"))
            .Parameters.Add(New OleDb.OleDbParameter("@company_id", OleDbType.VarWChar, 4, "company_id"))
            .Parameters.Add(New OleDb.OleDbParameter("@salaryperiod_tahun", OleDbType.Integer, 4, "salaryperiod_tahun"))
            .Parameters.Add(New OleDb.OleDbParameter("@salaryperiod_startdate", OleDbType.Integer, 4, "salaryperiod_startdate"))
            .Parameters.Add(New OleDb.OleDbParameter("@salaryperiod_enddate", OleDbType.Integer, 4, "salaryperiod_enddate"))

            .Parameters.Add(New OleDb.OleDbParameter("@salaryperiod_createdate", OleDbType.DBTimeStamp, 8, "salaryperiod_createdate"))
            .Parameters.Add(New OleDb.OleDbParameter("@salaryperiod_modifyby", OleDbType.VarWChar, 40, "salaryperiod_modifyby"))
            .Parameters.Add(New OleDb.OleDbParameter("@salaryperiod_modifydate", OleDbType.DBTimeStamp, 8, "salaryperiod_modifydate"))
            .Parameters.Add(New OleDb.OleDbParameter("@salaryperiod_createby", OleDbType.VarWChar, 40, "salaryperiod_createby"))
        End With

        Dim UpdateComm As New OleDbCommand("gcMstSalaryperiod_Update", dbConn)
        With UpdateComm
            .CommandType = CommandType.StoredProcedure
            .Parameters.Add(New OleDb.OleDbParameter("@salaryperiod_id", OleDbType.VarWChar, 100, "salaryperiod_id"))
            .Parameters.Add(New OleDb.OleDbParameter("@company_id", OleDbType.VarWChar, 4, "company_id"))
            .Parameters.Add(New OleDb.OleDbParameter("@salaryperiod_tahun", OleDbType.Integer, 4, "salaryperiod_tahun"))
            .Parameters.Add(New OleDb.OleDbParameter("@salaryperiod_startdate", OleDbType.Integer, 4, "salaryperiod_startdate"))
            .Parameters.Add(New OleDb.OleDbParameter("@salaryperiod_enddate", OleDbType.Integer, 4, "salaryperiod_enddate"))

            .Parameters.Add(New OleDb.OleDbParameter("@salaryperiod_createdate", OleDbType.DBTimeStamp, 8, "salaryperiod_createdate"))
            .Parameters.Add(New OleDb.OleDbParameter("@salaryperiod_modifyby", OleDbType.VarWChar, 40, "salaryperiod_modifyby"))
            .Parameters.Add(New OleDb.OleDbParameter("@salaryperiod_modifydate", OleDbType.DBTimeStamp, 8, "salaryperiod_modifydate"))
            .Parameters.Add(New OleDb.OleDbParameter("@salaryperiod_createby", OleDbType.VarWChar, 40, "salaryperiod_createby"))
        End With

        ' Commands on a connection with an active transaction must be given that transaction
        ' explicitly, or OleDb refuses to run them.
        InsertComm.Transaction = dbTrans
        UpdateComm.Transaction = dbTrans

        Dim DaTemp As New OleDbDataAdapter

        With DaTemp
            .UpdateCommand = UpdateComm
            .InsertCommand = InsertComm
            Try
                .Update(objTbl)
                ' The id is read back from the written row and returned ByRef. Temp is then
                ' refilled from objTbl so it shows the row as it was sent.
                salaryperiod_id = objTbl.Rows(0)("salaryperiod_id")
                tbl_MstSalaryperiod_Temp.Clear()
                tbl_MstSalaryperiod_Temp.Merge(objTbl)

            Catch oleExc As OleDbException
                ' Errors are rethrown as plain exceptions carrying the location. This lets the
                ' caller's Catch roll back the transaction and report the failure.
                Throw New Exception("Error Saving Data at Me.uiMstSalaryperiod_SaveMaster(tbl_MstSalaryperiod_Temp_Changes)" & vbCrLf & "OLE DB Error: " & oleExc.Message)
            Catch exc As Exception
                Throw New Exception("Error Saving Data at Me.uiMstSalaryperiod_SaveMaster(tbl_MstSalaryperiod_Temp_Changes)" & vbCrLf & exc.Message)
            End Try
        End With
        Return True
    End Function

    Private Function uiMstSalaryperiod_Print() As Boolean
    End Function

    Private Function uiMstSalaryperiod_Delete() As Boolean
        Dim strWarning As String = ""
        Dim salaryperiod_id As Object = New Object()

        Me.Cursor = Cursors.WaitCursor

        ' Both delete events receive a placeholder object, not the id of the deleted row.
        RaiseEvent FormBeforeDelete(salaryperiod_id)
        Me.Cursor = Cursors.WaitCursor
        ' Nothing happens without a current grid row. The delete proceeds only when the user
        ' answers Yes.
        If Not Me.DgvMstSalaryperiod.CurrentRow Is Nothing Then
            strWarning = MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If strWarning = DialogResult.Yes Then
                Me.uiMstSalaryperiod_DeleteRow(Me.DgvMstSalaryperiod.CurrentRow.Index)
            End If
        End If

        RaiseEvent FormAfterDelete(salaryperiod_id)
        Me.Cursor = Cursors.Arrow
    End Function

    Private Function uiMstSalaryperiod_DeleteRow(ByVal rowIndex As Integer) As Boolean
        ' The id is read from the grid cell before anything is removed, because removing the row
        ' shifts the indexes.
        Dim salaryperiod_id As String = Me.DgvMstSalaryperiod.Rows(rowIndex).Cells("Salaryperiod_id").Value
        Dim NewRowIndex As Integer
        Try
            ' The service delete runs first. The local list row is removed only if that call
            ' returns without throwing.
            Me.wsDataset.uiMstSalaryPeriod_DeleteRow(salaryperiod_id)
            If Me.DgvMstSalaryperiod.Rows.Count > 1 Then

                ' Picks the record to show next. Deleting index 0 opens index 1, then removes
                ' index 0. Deleting the last index opens the one before it. For a middle row, such
                ' as index 2 of 5, the row is removed first so the following record moves into
                ' index 2, which is then opened.
                If rowIndex = 0 Then
                    NewRowIndex = rowIndex + 1
                    Me.uiMstSalaryperiod_OpenRow(NewRowIndex)
                    tbl_MstSalaryperiod.Rows.Remove(tbl_MstSalaryperiod.DefaultView(rowIndex).Row)
                ElseIf rowIndex = Me.DgvMstSalaryperiod.Rows.Count - 1 Then
                    NewRowIndex = rowIndex - 1
                    Me.uiMstSalaryperiod_OpenRow(NewRowIndex)
                    tbl_MstSalaryperiod.Rows.Remove(tbl_MstSalaryperiod.DefaultView(rowIndex).Row)
                Else
                    tbl_MstSalaryperiod.Rows.Remove(tbl_MstSalaryperiod.DefaultView(rowIndex).Row)
                    Me.uiMstSalaryperiod_OpenRow(rowIndex)
                End If
            Else
                ' This was the only row, so there is nothing to open next. The edit record is
                ' cleared and the list row removed.
                tbl_MstSalaryperiod_Temp.Clear()
                tbl_MstSalaryperiod.Rows.Remove(tbl_MstSalaryperiod.DefaultView(rowIndex).Row)
            End If



        Catch oleExc As OleDbException
            MessageBox.Show(oleExc.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch seExc As Exception
            MessageBox.Show(seExc.Message)
        Finally
        End Try
    End Function

    Private Function uiMstSalaryperiod_OpenRow(ByVal rowIndex As Integer) As Boolean
        Dim dbConn As New OleDbConnection(DSN)
        ' The id comes from the grid cell at rowIndex. The grid must still contain that row when
        ' this runs.
        Dim salaryperiod_id As String = Me.DgvMstSalaryperiod.Rows(rowIndex).Cells("salaryperiod_id").Value
        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeOpenRow(salaryperiod_id)

        ' The loading form stays visible while the worker thread fetches the record, and the
        ' Finally block hides it even on failure.
        fLoadingIndicator.Show()

        Try
            Me.uiMstSalaryperiod_OpenRowMaster(salaryperiod_id, dbConn)

        Catch seException As Exception
            MessageBox.Show(seException.Message, "Master SalaryPeriod: uiMstSalaryperiod_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            fLoadingIndicator.Hide()
        End Try

        ' FormAfterOpenRow fires whether or not the record loaded.
        RaiseEvent FormAfterOpenRow(salaryperiod_id)
        Me.Cursor = Cursors.Arrow
        Return True
    End Function

    Private Function uiMstSalaryperiod_RowDetilAdd() As Boolean
        ' Adds a row through the detail table's currency manager. Its line number comes from the
        ' auto-increment set in NewData.
        BindingContext(tbl_MstSalaryperioddetail).AddNew()

    End Function

    Private Function uiMstSalaryperiod_RowDetilDelete() As Boolean
        Try
            ' SelectedCells(0) throws when no cell is selected, which is used here to leave
            ' quietly.
            Dim selectedCell As DataGridViewCell = DgvMstSalaryperioddetail.SelectedCells(0)

        Catch ex As Exception
            Exit Function
        End Try


        If Not DgvMstSalaryperioddetail.CurrentRow Is Nothing Then
            ' The grid's uncommitted new row cannot be removed and would throw, so only committed
            ' rows are removed. Removing a bound row deletes it from the detail table.
            If DgvMstSalaryperioddetail.CurrentRow.IsNewRow = False Then
                DgvMstSalaryperioddetail.Rows.Remove(DgvMstSalaryperioddetail.CurrentRow)
            End If

        End If

    End Function

    Private Function uiMstSalaryperiod_First() As Boolean
        Dim SwitchTab As Integer
        Dim Response As Boolean
        Dim Message As String = "Data has been changed. " & vbCrLf & "Save data changes before move to first record ?"
        SwitchTab = Me.ftabMain.SelectedIndex()
        ' First, Prev, Next and Last share one pattern. On the edit tab they ask to save first
        ' unless DATA_ISLOCKED is set. On the list tab they move freely. With an empty list they
        ' do nothing.
        If DgvMstSalaryperiod.Rows.Count > 0 Then
            If SwitchTab = 1 Then
                If DATA_ISLOCKED = True Then
                    Response = True
                Else
                    Response = uiMstSalaryperiod_ConfirmSaveBeforeMove(Message)
                End If
            Else
                Response = True
            End If
            If Response = True Then
                ' CurrentCell is set on column 1, the Year column, to select the row.
                ' RefreshPosition then reloads the record only when the edit tab is showing.
                Me.DgvMstSalaryperiod.CurrentCell = Me.DgvMstSalaryperiod(1, 0)
                Me.uiMstSalaryperiod_RefreshPosition()
            End If
        End If
    End Function

    Private Function uiMstSalaryperiod_Prev() As Boolean
        Dim SwitchTab As Integer
        Dim Response As Boolean
        Dim Message As String = "Data has been changed. " & vbCrLf & "Save data changes before move to previous record ?"
        SwitchTab = Me.ftabMain.SelectedIndex()

        If DgvMstSalaryperiod.Rows.Count > 0 Then
            If SwitchTab = 1 Then
                If DATA_ISLOCKED = True Then
                    Response = True
                Else
                    Response = uiMstSalaryperiod_ConfirmSaveBeforeMove(Message)
                End If
            Else
                Response = True
            End If
            If Response = True Then
                ' Already on the first row, so there is nothing earlier to move to and the
                ' selection stays put.
                If Me.DgvMstSalaryperiod.CurrentCell.RowIndex > 0 Then
                    Me.DgvMstSalaryperiod.CurrentCell = Me.DgvMstSalaryperiod(1, Me.DgvMstSalaryperiod.CurrentCell.RowIndex - 1)
                    Me.uiMstSalaryperiod_RefreshPosition()
                End If
            End If
        End If
    End Function

    Private Function uiMstSalaryperiod_Next() As Boolean
        Dim SwitchTab As Integer
        Dim Response As Boolean
        Dim Message As String = "Data has been changed. " & vbCrLf & "Save data changes before move to next record ?"
        SwitchTab = Me.ftabMain.SelectedIndex()
        If DgvMstSalaryperiod.Rows.Count > 0 Then
            If SwitchTab = 1 Then
                If DATA_ISLOCKED = True Then
                    Response = True
                Else
                    Response = uiMstSalaryperiod_ConfirmSaveBeforeMove(Message)
                End If
            Else
                Response = True
            End If
            If Response = True Then
                ' Already on the last row, so the selection stays put.
                If Me.DgvMstSalaryperiod.CurrentCell.RowIndex < DgvMstSalaryperiod.Rows.Count - 1 Then
                    Me.DgvMstSalaryperiod.CurrentCell = Me.DgvMstSalaryperiod(1, Me.DgvMstSalaryperiod.CurrentCell.RowIndex + 1)
                    Me.uiMstSalaryperiod_RefreshPosition()
                End If
            End If
        End If
    End Function

    Private Function uiMstSalaryperiod_Last() As Boolean
        Dim SwitchTab As Integer
        Dim Response As Boolean
        Dim Message As String = "Data has been changed. " & vbCrLf & "Save data changes before move to next record ?"
        SwitchTab = Me.ftabMain.SelectedIndex()
        If DgvMstSalaryperiod.Rows.Count > 0 Then
            If SwitchTab = 1 Then
                If DATA_ISLOCKED = True Then
                    Response = True
                Else
                    Response = uiMstSalaryperiod_ConfirmSaveBeforeMove(Message)
                End If
            Else
                Response = True
            End If
            If Response = True Then
                ' Moves to the last row of the current page only, not to the last page.
                Me.DgvMstSalaryperiod.CurrentCell = Me.DgvMstSalaryperiod(1, Me.DgvMstSalaryperiod.Rows.Count - 1)
                Me.uiMstSalaryperiod_RefreshPosition()
            End If
        End If
    End Function

    ''' <summary>
    ''' The record is reopened only on the edit tab. On the list tab, moving the grid selection is
    ''' enough.
    ''' </summary>
    Private Function uiMstSalaryperiod_RefreshPosition() As Boolean
        Dim intTabIndex As Integer
        intTabIndex = Me.ftabMain.SelectedIndex()
        If intTabIndex = 1 Then
            Me.uiMstSalaryperiod_OpenRow(Me.DgvMstSalaryperiod.CurrentRow.Index)
        Else

        End If
    End Function

    ''' <summary>
    ''' Returns True when the caller may move on: nothing changed, the user chose No, or the save
    ''' succeeded. Returns False on Cancel or a failed save. Unlike btnSave, this path writes
    ''' through OleDb in a local transaction.
    ''' </summary>
    Private Function uiMstSalaryperiod_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean
        Dim dbConn As New OleDbConnection(DSN)
        Dim dbTrans As OleDbTransaction
        Dim contactid As Integer = 0
        Dim MasterDataState As DataRowState
        Dim Dresult As DialogResult
        Dim salaryperiod_id As Object = New Object()
        Dim SaveResult As FormSaveResult
        Dim myresponse As Boolean = True
        Dim IsChanged As Boolean = False

        BindingContext(tbl_MstSalaryperiod_Temp).EndCurrentEdit()
        BindingContext(tbl_MstSalaryperioddetail).EndCurrentEdit()
        ' Both tables count as unchanged when their sizes match the snapshots taken at new or open
        ' and neither has Modified rows. In that case the caller proceeds without a prompt. Added
        ' or removed detail rows change the size, so they count as changes.
        If clsUtil.GetDataTableSize(tbl_MstSalaryperiod_Temp) = tbl_MstSalaryperiod_Temp_Size And tbl_MstSalaryperiod_Temp.GetChanges(DataRowState.Modified) Is Nothing And clsUtil.GetDataTableSize(tbl_MstSalaryperioddetail) = tbl_MstSalaryperioddetail_Size And tbl_MstSalaryperioddetail.GetChanges(DataRowState.Modified) Is Nothing Then
            IsChanged = False
            Return True
        Else
            IsChanged = True

        End If


        ' IsChanged is True by this point, so this block always runs.
        If Not Me.DgvMstSalaryperiod.CurrentCell Is Nothing Or IsChanged = True Then

            BindingContext(tbl_MstSalaryperiod_Temp).EndCurrentEdit()
            Dim MasterData_Changes As DataTable
            MasterData_Changes = tbl_MstSalaryperiod_Temp.GetChanges

            DgvMstSalaryperioddetail.EndEdit()
            BindingContext(tbl_MstSalaryperioddetail).EndCurrentEdit()

            Dim DetilData_Changes As DataTable
            DetilData_Changes = tbl_MstSalaryperioddetail.GetChanges


            ' Detail changes also trigger the prompt, but only the master changes are written in
            ' the Yes branch.
            If Not MasterData_Changes Is Nothing Or Not DetilData_Changes Is Nothing Then

                Dresult = MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Select Case Dresult
                    Case DialogResult.Yes

                        RaiseEvent FormBeforeSave(salaryperiod_id)

                        ' The connection is opened before the Try block, so an open failure is not
                        ' caught here and reaches the caller.
                        dbConn.Open()
                        dbTrans = dbConn.BeginTransaction
                        Try
                            MasterDataState = tbl_MstSalaryperiod_Temp.Rows(0).RowState
                            salaryperiod_id = tbl_MstSalaryperiod_Temp.Rows(0)("salaryperiod_id")
                            If Not MasterData_Changes Is Nothing Then
                                Dim SaveMaster As Boolean
                                SaveMaster = Me.uiMstSalaryperiod_SaveMaster(dbConn, dbTrans, salaryperiod_id, MasterData_Changes, MasterDataState)
                                If SaveMaster = False Then
                                    Throw New Exception("Cannot Save Master Data")
                                End If
                                ' SaveMaster has already refilled Temp from the written rows.
                                ' AcceptChanges marks them Unchanged, so the next check finds
                                ' nothing pending.
                                tbl_MstSalaryperiod_Temp.AcceptChanges()
                            End If

                            dbTrans.Commit()
                            ' The list is refreshed the same way as in uiMstSalaryperiod_Save: a
                            ' new record is appended, and an edited one replaces the row at the
                            ' current position.
                            If MasterDataState = DataRowState.Added Then
                                tbl_MstSalaryperiod.Merge(tbl_MstSalaryperiod_Temp)
                                BindingContext(tbl_MstSalaryperiod).Position = BindingContext(tbl_MstSalaryperiod).Count
                            ElseIf MasterDataState = DataRowState.Modified Then
                                Dim currRow As Integer = BindingContext(tbl_MstSalaryperiod).Position
                                tbl_MstSalaryperiod.Rows.Remove(tbl_MstSalaryperiod.DefaultView(currRow).Row)

                                tbl_MstSalaryperiod.Merge(tbl_MstSalaryperiod_Temp)
                                BindingContext(tbl_MstSalaryperiod).Position = BindingContext(tbl_MstSalaryperiod).Count

                            End If
                            SaveResult = uiBase.FormSaveResult.SaveSuccess
                            MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            myresponse = True
                        Catch seException As Exception
                            ' Everything written in this transaction is rolled back, and False
                            ' keeps the user on the current record.
                            dbTrans.Rollback()
                            SaveResult = uiBase.FormSaveResult.SaveError
                            MessageBox.Show("Data Cannot Be Saved" & vbCrLf & seException.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            myresponse = False

                        Finally
                            dbConn.Close()
                        End Try

                        RaiseEvent FormAfterSave(salaryperiod_id, SaveResult)
                    ' No proceeds without saving. The pending edits stay in the tables until the
                    ' next NewData or open replaces them.
                    Case DialogResult.No
                        myresponse = True
                    Case DialogResult.Cancel
                        myresponse = False
                End Select
            Else
                myresponse = True
            End If
        End If
        Return myresponse
    End Function

    ''' <summary>
    ''' Returns True when a field is invalid, so callers stop. Fields are checked in the order year,
    ''' start, end, and the first failure ends the check. For example, year "abc" is not "0" or "",
    ''' but fails IsNumeric, so the ErrorProvider marks the year field and later fields are not
    ''' checked.
    ''' </summary>
    Private Function uiMstSalaryperiod_FormError() As Boolean
        Try
            Dim errMessage As String = ""
            Dim bolError As Boolean = False


            ' "0" and the empty string both count as missing, so a value of zero cannot be saved.
            If obj_Salaryperiod_tahun.Text = "0" Or obj_Salaryperiod_tahun.Text = "" Then
                errMessage = "Year Salary Period Can't be Empty!!!"
                objFormError.SetError(obj_Salaryperiod_tahun, errMessage)
                Throw New Exception(errMessage)
            ElseIf Not IsNumeric(obj_Salaryperiod_tahun.Text) Then
                errMessage = "Start Date Must be a Number"
                objFormError.SetError(obj_Salaryperiod_tahun, errMessage)
                Throw New Exception(errMessage)
            Else
                ' A field that passes has its error mark cleared, but only fields reached before
                ' any failure get cleared.
                objFormError.SetError(obj_Salaryperiod_tahun, "")
            End If

            If obj_Salaryperiod_startdate.Text = "0" Or obj_Salaryperiod_startdate.Text = "" Then
                errMessage = "Start Date Can't be Empty!!!"
                objFormError.SetError(obj_Salaryperiod_startdate, errMessage)
                Throw New Exception(errMessage)
            ElseIf Not IsNumeric(obj_Salaryperiod_startdate.Text) Then
                errMessage = "Start Date Must be a Number"
                objFormError.SetError(obj_Salaryperiod_startdate, errMessage)
                Throw New Exception(errMessage)
            Else
                objFormError.SetError(obj_Salaryperiod_startdate, "")
            End If

            If obj_Salaryperiod_enddate.Text = "0" Or obj_Salaryperiod_enddate.Text = "" Then
                errMessage = "End date Can't be Empty!!!"
                objFormError.SetError(obj_Salaryperiod_enddate, errMessage)
                Throw New Exception(errMessage)
            ElseIf Not IsNumeric(obj_Salaryperiod_enddate.Text) Then
                errMessage = "Start Date Must be a Number"
                objFormError.SetError(obj_Salaryperiod_enddate, errMessage)
                Throw New Exception(errMessage)
            Else
                objFormError.SetError(obj_Salaryperiod_enddate, "")
            End If

        Catch seException As Exception
            MessageBox.Show(seException.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return True
        End Try
        Return False
    End Function

#End Region

#Region "[Form Declaration]"

    Private Sub uiMstSalaryperiod_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Parameter Program
        Dim collTemp As New Collection
        Me.objFormError.Clear()
        ' Launch parameters are read only when a Browser host is present. Otherwise the default
        ' values above stay in force.
        If Not Me.Browser Is Nothing Then
            collTemp = Me.GetParameterCollection(Me.Parameter)
            _PROGID = GetValueFromParameter(collTemp, "PROGID")
            _SESSIONID = GetValueFromParameter(collTemp, "SESSIONID")

            _Company = GetValueFromParameter(collTemp, "Company")
            _Company_CANBE_CHANGED = GetBolValueFromParameter(collTemp, "COMPANY_CANBE_CHANGED")
            _Company_CANBE_BROWSED = GetBolValueFromParameter(collTemp, "Company_CANBE_BROWSED")

        End If

        Me.DgvMstSalaryperiod.DataSource = tbl_MstSalaryperiod
        ' Program settings are merged when the form is hosted as "MainControl", or when it runs
        ' without a Browser host under a product other than the one named here.
        If (Not Me.Browser Is Nothing And Me.Name = "MainControl") Or (Me.Browser Is Nothing And Application.ProductName <> "TransBrowser") Then
            Me.MergeProgramSetting(_PROGID)
        End If
        Me.wsDataset.Url = ServiceUrl

        Me.FormatToolbarList()
        If (Not Me.Browser Is Nothing And Me.Name = "MainControl") Or (Me.Browser Is Nothing And Application.ProductName <> "TransBrowser") Then
            ' Page is loaded from the "page" setting only under the same hosting condition.
            ' Otherwise it stays 0, and Retrieve exits without loading a list.
            Page = GetSetting("page")
        End If

        Me.bnrow.Text = Page
        'Format Toolbar
        Me.InitLayoutUI()
        ' Bindings are set before NewData, so the blank row added there appears in the bound
        ' controls at once.
        Me.BindingStop()
        Me.BindingStart()
        Me.uiMstSalaryperiod_NewData()

        ' The toolbar starts in its list-tab state, matching case 0 of
        ' ftabMain_SelectedIndexChanged.
        Me.tbtnSave.Enabled = False
        Me.tbtnDel.Enabled = False
        Me.tbtnLoad.Enabled = True
        Me.tbtnRowAdd.Enabled = False
        Me.tbtnRowDel.Enabled = False
        Me.tbtnQuery.Enabled = True

        ' The company search checkbox and combo are enabled only when the launch parameters say
        ' the company can be changed or browsed.
        chkSearchCompany.Enabled = _Company_CANBE_CHANGED
        cboSearchCompany.Enabled = _Company_CANBE_BROWSED

        If (Not Me.Browser Is Nothing And Me.Name = "MainControl") Or (Me.Browser Is Nothing And Application.ProductName <> "TransBrowser") Then
        End If

    End Sub

    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged
        ' Each tab has its own toolbar state. Save and Delete are available only on the edit tab,
        ' and Load and Query only on the list tab.
        Select Case ftabMain.SelectedIndex
            Case 0
                Me.tbtnSave.Enabled = False
                Me.tbtnDel.Enabled = False
                Me.tbtnLoad.Enabled = True
                Me.tbtnQuery.Enabled = True
                Me.tbtnRowAdd.Enabled = False
                Me.tbtnRowDel.Enabled = False
                ftabMain.TabPages(0).BackColor = Color.WhiteSmoke
                ftabMain.TabPages(1).BackColor = Color.Gainsboro
            Case 1
                Me.tbtnSave.Enabled = True
                Me.tbtnDel.Enabled = True
                Me.tbtnLoad.Enabled = False
                Me.tbtnQuery.Enabled = False
                Me.tbtnRowAdd.Enabled = False
                Me.tbtnRowDel.Enabled = False
                ftabMain.TabPages(0).BackColor = Color.Gainsboro
                ftabMain.TabPages(1).BackColor = Color.WhiteSmoke
                ' Entering the edit tab opens the selected list row, or starts a blank record when
                ' the list has no current row. btnNew_Click and the grid's double-click rely on
                ' this.
                If Me.DgvMstSalaryperiod.CurrentRow Is Nothing Then
                    Me.uiMstSalaryperiod_NewData()
                    Exit Sub
                Else
                    Me.uiMstSalaryperiod_OpenRow(Me.DgvMstSalaryperiod.CurrentRow.Index)
                End If
        End Select
    End Sub

    Private Sub ftabMain_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles ftabMain.Selecting
        ' While Selecting runs, SelectedIndex still names the tab being left. Leaving the list tab
        ' therefore triggers the save prompt, and Cancel or a failed save blocks the switch.
        Select Case ftabMain.SelectedIndex
            Case 0
                Dim Message As String = "Data has been changed. " & vbCrLf & "Save data changes ?"
                If Me.uiMstSalaryperiod_ConfirmSaveBeforeMove(Message) = False Then
                    e.Cancel = True
                End If
            Case 1
        End Select
    End Sub

    Private Sub DgvMstSalaryperiod_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstSalaryperiod.CellDoubleClick
        ' A row or column index of -1 means a header was clicked, and that is ignored.
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then
            Exit Sub
        End If
        If Not DgvMstSalaryperiod.CurrentRow Is Nothing Then
            ' Switching to tab 1 lets ftabMain_SelectedIndexChanged load the clicked record.
            ftabMain.SelectedIndex = 1
        End If

    End Sub

#End Region

#Region "[Threading Section]"
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Stores the result handed back for an open-row request. finish is assigned after mdataset, so
    ''' the wait loop in uiMstSalaryperiod_OpenRowMaster sees the dataset once it stops waiting.
    ''' </summary>
    Public Sub receiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)

        mdataset = mds
        finish = mfinish
        worker = mworker
    End Sub

    ''' <summary>
    ''' Fetches the record's header through clsThread_OpenRowSalaryPeriod on a worker thread, waits until
    ''' receiveThread reports it, and loads it into tbl_MstSalaryperiod_Temp as the unchanged state.
    ''' </summary>
    Private Function uiMstSalaryperiod_OpenRowMaster(ByVal id As String, ByVal dbConn As OleDb.OleDbConnection) As Boolean
        ' Both are reset before the thread starts, so a result from an earlier open cannot end
        ' this wait early.
        mdataset = New DataSet
        finish = False
        ' The form itself is passed to the thread class along with the connection and user
        ' settings.
        objThreadClass = New clsThread_OpenRowSalaryPeriod(id, mdataset, ServiceUrl, Me, _CHANNEL, proxy, proxyip, proxyport, UserName, UserPassword)
        objNewThread = New System.Threading.Thread(AddressOf objThreadClass.StartThreadOpenRowMaster)
        objNewThread.Start()
        ' The loop has no timeout and waits until finish becomes True. DoEvents keeps the form
        ' painting and responsive, so other UI events can run during the wait. The 10 ms sleep
        ' limits CPU use.
        While Not finish
            Application.DoEvents()
            System.Threading.Thread.Sleep(10)
        End While
        ' A missing or empty dataset becomes an exception, which uiMstSalaryperiod_OpenRow shows
        ' to the user.
        If mdataset Is Nothing OrElse mdataset.Tables.Count = 0 Then
            Throw New Exception("Cannot open record " & id)
        End If
        tbl_MstSalaryperiod_Temp.Clear()
        tbl_MstSalaryperiod_Temp.Merge(mdataset.Tables(0))
        ' AcceptChanges marks the loaded row Unchanged, and the size snapshot is retaken. Both
        ' steps are needed so the save prompt treats the freshly opened record as unmodified.
        tbl_MstSalaryperiod_Temp.AcceptChanges()
        tbl_MstSalaryperiod_Temp_Size = clsUtil.GetDataTableSize(tbl_MstSalaryperiod_Temp)
        Return True
    End Function

#Region "[DataGrid Navigator]"
    Private Function FormatToolbarList() As Boolean
        bnList.Visible = True
        bnpage.Enabled = True
        bntotalPages.Enabled = True
        bnRefresh.Enabled = True

        ' A page number shown as 0 is corrected to 1.
        If bnList.Items("bnpage").Text = 0 Then
            bnList.Items("bnpage").Text = 1
        End If

        ' Next and Last are disabled when the current page equals the total page count. For
        ' example, page 3 of 3 disables Next and Last, while Previous and First stay enabled
        ' because the page is above 1.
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

    Private Sub bnMoveNextItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveNextItem.Click
        ' The button is disabled while the page loads so repeated clicks cannot start overlapping
        ' retrieves. The Finally block re-enables it.
        bnMoveNextItem.Enabled = False


        Try
            ' The page advances only while below the total. Non-numeric page text throws, and the
            ' empty Catch ignores it.
            If CType(bnpage.Text, Integer) < CType(bntotalPages.Text, Integer) Then
                bnpage.Text = CInt(bnpage.Text) + 1
                Me.uiMstSalaryperiod_Retrieve()
            End If
        Catch ex As Exception

        Finally
            bnMoveNextItem.Enabled = True
        End Try

    End Sub

    Private Sub bnMovePreviousItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMovePreviousItem.Click
        bnMovePreviousItem.Enabled = False

        Try
            ' The page goes back only while above 1, so the first page cannot step to 0.
            If CType(bnpage.Text, Integer) > 1 Then
                bnpage.Text = CInt(bnpage.Text) - 1
                Me.uiMstSalaryperiod_Retrieve()
            End If
        Catch ex As Exception

        Finally
            bnMovePreviousItem.Enabled = True
        End Try
    End Sub

    Private Sub bnMoveLastItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveLastItem.Click
        bnMoveLastItem.Enabled = False
        Try
            ' Jumps straight to the total page count computed by the last retrieve.
            bnpage.Text = CInt(bntotalPages.Text)
            Me.uiMstSalaryperiod_Retrieve()
        Catch ex As Exception

        Finally
            bnMoveLastItem.Enabled = True
        End Try
    End Sub

    Private Sub bnMoveFirstItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveFirstItem.Click
        bnMoveFirstItem.Enabled = False

        Try
            ' Always returns to page 1 and reloads it with the current filter.
            bnpage.Text = 1
            Me.uiMstSalaryperiod_Retrieve()
        Catch ex As Exception

        Finally
            bnMoveFirstItem.Enabled = True
        End Try
    End Sub

    Private Sub bnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnRefresh.Click
        ' Reloads the current page with the current filter and page size.
        Me.uiMstSalaryperiod_Retrieve()
    End Sub

#End Region

#End Region

End Class
