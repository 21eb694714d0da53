Imports System.Windows.Forms
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Reflection
Imports System.Threading

''' <summary>
''' Windows Forms screen that lists allowance records a page at a time on the first tab of ftabMain
''' and edits one record on the second tab. The list lives in tbl_MstAllowance, the edited record in
''' tbl_MstAllowance_Temp (bound to the entry fields) and its lines in tbl_MstAllowancedetail.
''' Loading, saving from the toolbar and deleting go through the wsHRMSdtl web service, opening a
''' record runs on a worker thread, and the save offered before moving writes directly over OLE DB.
''' </summary>
Public Class uiMstAllowance
    Private Const mUiName As String = "Master Allowance"
    Private Const SHOW_SAVE_CONFIRMATION As Boolean = True

    ''' <summary>
    ''' Raised around opening, saving, creating and deleting a record. The id is passed ByRef, but
    ''' in both save paths the value a FormBeforeSave handler puts there is replaced by the record's
    ''' allowance_id once there are changes to save. Only FormAfterSave has a handler in this class,
    ''' and its body is empty.
    ''' </summary>
    Private Event FormBeforeOpenRow(ByRef id As Object)
    Private Event FormAfterOpenRow(ByRef id As Object)
    Private Event FormBeforeSave(ByRef id As Object)
    Private Event FormAfterSave(ByRef id As Object, ByVal result As FormSaveResult)
    Private Event FormBeforeNew(ByVal result As Object)
    Private Event FormBeforeDelete(ByRef id As Object)
    Private Event FormAfterDelete(ByRef id As Object)

    '=====================================================
    'Initial for error handling : ErrProvider
    '=====================================================
    Private FILTER_QUERY_MODE As Boolean
    ''' <summary>
    ''' When True, First, Prev, Next and Last move on the data tab without asking to save pending
    ''' edits.
    ''' </summary>
    Private DATA_ISLOCKED As Boolean
    ''' <summary>
    ''' Used by uiMstAllowance_FormError to place an error mark beside the first field that fails
    ''' validation; Load clears it.
    ''' </summary>
    Private objFormError As New ErrorProvider

    '=====================================================
    'Initial for Row Count
    '=====================================================
    Private tbl_MstAllowance_Temp_Size As Long
    ''' <summary>
    ''' Baseline sizes from clsUtil.GetDataTableSize: both are taken in uiMstAllowance_NewData, and
    ''' the header size again in uiMstAllowance_OpenRowMaster. uiMstAllowance_ConfirmSaveBeforeMove
    ''' compares the current sizes against them to decide whether anything changed since the record
    ''' was created or opened.
    ''' </summary>
    Private tbl_MstAllowancedetail_Size As Long

    '=====================================================
    'Initial for Datagrid
    '=====================================================
    Private tbl_MstAllowance As DataTable = clsDataset.CreateTblMstAllowance
    ''' <summary>
    ''' Holds the record being edited on the data tab. BindingStart binds every entry field to it,
    ''' and the state of its first row (Added or Modified) decides how a saved record is merged back
    ''' into the list table.
    ''' </summary>
    Private tbl_MstAllowance_Temp As DataTable = clsDataset.CreateTblMstAllowance
    ''' <summary>
    ''' Lines of the edited record shown in DgvMstAllowancedetail. uiMstAllowance_NewData replaces
    ''' this reference with a fresh table, so code must read the field each time rather than hold on
    ''' to an earlier table.
    ''' </summary>
    Private tbl_MstAllowancedetail As DataTable = clsDataset.CreateTblMstAllowancedetail

    '=====================================================
    'Initial for Dataset
    '=====================================================
    'Dataset
    Friend wsDataset As New wsHRMSdtl.wsHRMSdtl
    'Loading Indicator
    Public WithEvents fLoadingIndicator As New frmLoading

    '=====================================================
    'Initial Paging
    '=====================================================
    Friend Page As Integer
    Dim bolcancelnewdialog As Boolean = True
    Dim bolconfirmsavebeforemove As Boolean = True
    ''' <summary>
    ''' Worker object and thread started by uiMstAllowance_OpenRowMaster; a new pair is created for
    ''' each record opened.
    ''' </summary>
    Dim objThreadClass As clsThread_OpenRowAllowance
    Dim objNewThread As Thread
    Private mdataset As DataSet
    Private worker As Boolean = True
    ''' <summary>
    ''' mdataset, worker and finish are written by receiveThread. uiMstAllowance_OpenRowMaster sets
    ''' finish to False, then waits until it turns True and reads the header from mdataset.
    ''' </summary>
    Private finish As Boolean = False
    ''' <summary>
    ''' Program and session ids read from the browser parameters in Load; _PROGID is passed to
    ''' MergeProgramSetting before the page size setting is read.
    ''' </summary>
    Private _PROGID As String = ""
    Private _SESSIONID As String = ""

    '=====================================================
    'Initial Channel
    '=====================================================
    Private _CHANNEL As String = "BR"
    ''' <summary>
    ''' _CHANNEL keeps its default unless the browser supplies CHANNEL, and it is passed to every
    ''' page load and every record open. These two flags stay False unless the browser sets them,
    ''' and they enable the channel checkbox and combo box in Load.
    ''' </summary>
    Private _CHANNEL_CANBE_CHANGED As Boolean = False
    Private _CHANNEL_CANBE_BROWSED As Boolean = False

    '=====================================================
    'Form Command Control Button
    '=====================================================
    Public Overrides Function btnQuery_Click() As Boolean
        ' Each click flips the search panel; FILTER_QUERY_MODE and the toolbar button's checked
        ' state follow whichever way the panel now shows.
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
    ''' Starts a blank record. From the list tab it switches to the data tab and then lets
    ''' uiMstAllowance_NewData replace the record that the tab change opened. From the data tab it
    ''' first offers to save pending changes and returns False, leaving the record as it is, when
    ''' the user cancels or the save fails.
    ''' </summary>
    Public Overrides Function btnNew_Click() As Boolean

        Dim bolIsEmptyRecord As Boolean = False

        Me.Cursor = Cursors.WaitCursor
        If ftabMain.SelectedIndex = 0 Then
            'jika pada saat state list
            '================================
            ftabMain.SelectedIndex = 1     'Move Data Page
            ' Setting SelectedIndex to 1 runs ftabMain_SelectedIndexChanged, which calls
            ' uiMstAllowance_NewData itself when the list has no current row; this flag stops a
            ' second blank record being created after it.
            If DgvMstAllowance.CurrentRow Is Nothing Then
                bolIsEmptyRecord = True
            End If
        Else
            'jika pada saat state data

            Dim strmsg As String = "Data has been changed. " & ControlChars.NewLine & "Save data changes ?"
            Dim bolisok As Boolean = uiMstAllowance_ConfirmSaveBeforeMove(strmsg)

            If bolisok = False Then         'paging process is cancelled
                Me.Cursor = Cursors.Arrow
                Return False
            End If
        End If

        ' Example: with the list showing three rows and row 2 selected, the tab change first opens
        ' row 2 and this call then clears it into an empty Added row.
        If bolIsEmptyRecord = False Then
            uiMstAllowance_NewData()        'Initiate New Data (clear all text)
        End If

        If bolcancelnewdialog Then
            bolconfirmsavebeforemove = True
        End If

        Me.Cursor = Cursors.Arrow

        Return MyBase.btnNew_Click()
    End Function
    ''' <summary>
    ''' Reloads the current list page with the current search criteria.
    ''' </summary>
    Public Overrides Function btnLoad_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstAllowance_Retrieve()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLoad_Click()
    End Function

    Public Overrides Function btnSave_Click() As Boolean
        ' A validation failure returns True straight away, so neither the save nor the base
        ' handler runs; the ErrorProvider already marks the field at fault.
        If uiMstAllowance_FormError() Then
            Return True
        End If

        Me.Cursor = Cursors.WaitCursor
        uiMstAllowance_Save()
        Me.Cursor = Cursors.Arrow

        Return MyBase.btnSave_Click()
    End Function

    Public Overrides Function btnPrint_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstAllowance_Print()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrint_Click()
    End Function

    ''' <summary>
    ''' Deletes the list's current row after a Yes/No confirmation; the record is removed on the
    ''' server through the web service before its row leaves the list.
    ''' </summary>
    Public Overrides Function btnDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstAllowance_Delete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnDel_Click()
    End Function

    ''' <summary>
    ''' Adds a detail line to the edited record; the new line takes the defaults and auto-numbered
    ''' allowancedetail_line set up in uiMstAllowance_NewData.
    ''' </summary>
    Public Overrides Function btnRowAdd_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstAllowance_RowDetilAdd()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnRowAdd_Click()
    End Function

    Public Overrides Function btnRowDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstAllowance_RowDetilDelete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnRowDel_Click()
    End Function

    ''' <summary>
    ''' First, Prev, Next and Last move the current row of the list grid; on the data tab they offer
    ''' to save before moving and then open the row moved to.
    ''' </summary>
    Public Overrides Function btnFirst_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstAllowance_First()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnPrev_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstAllowance_Prev()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrev_Click()
    End Function

    Public Overrides Function btnNext_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstAllowance_Next()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNext_Click()
    End Function

    Public Overrides Function btnLast_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstAllowance_Last()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLast_Click()
    End Function

    '=====================================================
    'Format Datagrid
    '=====================================================
    Private Function FormatDgvMstAllowance(ByRef objDgv As DataGridView) As Boolean

        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "company_id", "company_id", "company_id", 100)

        'kosongkan kolom
        objDgv.Columns.Clear()
        ' The columns are cleared and rebuilt on each call. Other code depends on this layout:
        ' Cells("allowance_id") is looked up by name when opening and deleting, and navigation
        ' sets CurrentCell to column index 1.
        objDgv.Columns.AddRange( _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "allowance_id", "ID", "allowance_id", 100), _
CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "allowance_name", "Name", "allowance_name", 100), _
CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "allowance_description", "Description", "allowance_description", 100), _
CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "allowance_amount", "Amount", "allowance_amount", 100), _
CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "allowance_isdaily", "Is Daily", "allowance_isdaily", 100), _
CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "allowance_createby", "Create By", "allowance_createby", 100), _
CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "allowance_createdate", "Create Date", "allowance_createdate", 100), _
CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "allowance_modifyby", "Modify By", "allowance_modifyby", 100), _
CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "allowance_modifydate", "Modify Date", "allowance_modifydate", 100))

        ' With AutoGenerateColumns off, only the columns above appear, even though the retrieved
        ' table also carries the rows column read in uiMstAllowance_Retrieve; ReadOnly keeps all
        ' editing on the data tab.
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False
        objDgv.AutoGenerateColumns = False
        objDgv.ReadOnly = True
        'HeaderText Alignment
        objDgv.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        'Button disable on List
        tbtnRefresh.Enabled = False
        tbtnPrintPreview.Enabled = False
        tbtnPrint.Enabled = False
    End Function

    ''' <summary>
    ''' Sets toolbar captions, anchoring and docking, formats the list grid and shows the row add
    ''' and delete buttons; Load runs it once, before the fields are bound.
    ''' </summary>
    Private Function InitLayoutUI() As Boolean
        tbtnNew.Text = "New Data"           ' New Record
        tbtnSave.Text = "Save"              ' Save
        tbtnPrint.Text = "Print"            ' Print
        tbtnPrintPreview.Text = "Preview"   ' Print Preview
        tbtnDel.Text = "Delete"             ' Delete Active Row      
        tbtnLoad.Text = "Load Data"        ' Retrieve Data    
        tbtnQuery.Text = "Query"            ' Search/Filter Data
        tbtnRefresh.Text = "Refresh"        ' Refresh Data
        tbtnRowAdd.Text = "Add Row"         ' Add Row        
        tbtnRowDel.Text = "Del Row"         ' Delete Row    
        tbtnFirst.Text = "First"            ' MoveFirst
        tbtnLast.Text = "Last"              ' MoveLast
        tbtnNext.Text = "Next"              ' MoveNext
        tbtnPrev.Text = "Previous"          ' MovePrev

        ' AnchorStyles is a flags enum with a distinct bit for each side, so adding the four sides
        ' in turn yields Top, Bottom, Left and Right together; adding the same side twice would
        ' carry into another bit.
        ftabMain.Anchor = AnchorStyles.Bottom
        ftabMain.Anchor += AnchorStyles.Top
        ftabMain.Anchor += AnchorStyles.Right
        ftabMain.Anchor += AnchorStyles.Left
        ftabDataDetil.Anchor = AnchorStyles.Bottom
        ftabDataDetil.Anchor += AnchorStyles.Top
        ftabDataDetil.Anchor += AnchorStyles.Right
        ftabDataDetil.Anchor += AnchorStyles.Left

        ' The tab not in use is shaded Gainsboro and the active one WhiteSmoke;
        ' ftabMain_SelectedIndexChanged keeps the same scheme whenever the tabs switch.
        ftabMain.TabPages(1).BackColor = Color.Gainsboro
        ' The search panel docks above the list and starts hidden; btnQuery_Click shows and hides
        ' it.
        PnlDfSearch.Dock = DockStyle.Top
        PnlDfSearch.Visible = False
        PnlDfMain.Dock = DockStyle.Fill
        DgvMstAllowance.Dock = DockStyle.Fill

        FormatDgvMstAllowance(DgvMstAllowance)

        tbtnRowAdd.Visible = True
        tbtnRowDel.Visible = True
        ToolStripSeparator4.Visible = True

    End Function

    ''' <summary>
    ''' Clears every field's bindings so that BindingStart can add them again; in Windows Forms,
    ''' adding a second binding to the same property of a control raises an ArgumentException.
    ''' </summary>
    Private Function BindingStop() As Boolean

        obj_Allowance_id.DataBindings.Clear()
        obj_Allowance_name.DataBindings.Clear()
        obj_Allowance_description.DataBindings.Clear()
        obj_allowance_amount.DataBindings.Clear()
        obj_Allowance_isdaily.DataBindings.Clear()
        obj_Allowance_createby.DataBindings.Clear()
        obj_Allowance_createdate.DataBindings.Clear()
        obj_Allowance_modifyby.DataBindings.Clear()
        obj_Allowance_modifydate.DataBindings.Clear()
        obj_Company_id.DataBindings.Clear()

        Return True
    End Function

    ''' <summary>
    ''' Binds each entry field to the matching column of tbl_MstAllowance_Temp through the form's
    ''' BindingContext, so the fields show whichever row that table's currency manager points at;
    ''' allowance_isdaily binds to Checked rather than Text.
    ''' </summary>
    Private Function BindingStart() As Boolean

        obj_Allowance_id.DataBindings.Add(New Binding("Text", tbl_MstAllowance_Temp, "allowance_id"))
        obj_Allowance_name.DataBindings.Add(New Binding("Text", tbl_MstAllowance_Temp, "allowance_name"))
        obj_Allowance_description.DataBindings.Add(New Binding("Text", tbl_MstAllowance_Temp, "allowance_description"))
        obj_allowance_amount.DataBindings.Add(New Binding("Text", tbl_MstAllowance_Temp, "allowance_amount"))
        obj_Allowance_isdaily.DataBindings.Add(New Binding("Checked", tbl_MstAllowance_Temp, "allowance_isdaily"))
        obj_Allowance_createby.DataBindings.Add(New Binding("Text", tbl_MstAllowance_Temp, "allowance_createby"))
        obj_Allowance_createdate.DataBindings.Add(New Binding("Text", tbl_MstAllowance_Temp, "allowance_createdate"))
        obj_Allowance_modifyby.DataBindings.Add(New Binding("Text", tbl_MstAllowance_Temp, "allowance_modifyby"))
        obj_Allowance_modifydate.DataBindings.Add(New Binding("Text", tbl_MstAllowance_Temp, "allowance_modifydate"))
        obj_Company_id.DataBindings.Add(New Binding("Text", tbl_MstAllowance_Temp, "company_id"))

        Return True
    End Function

    '=====================================================
    'Form CRUD YML SAVE DELETE JANGAN DI TOUCH
    '=====================================================
    Private Function uiMstAllowance_NewData() As Boolean

        ' Handlers receive a fresh object, not a record id, since no record exists yet.
        Dim obj As New Object
        RaiseEvent FormBeforeNew(obj)     'run event procedure on BeforeNew event


        ' The old detail table is cleared and then replaced by a fresh one from clsDataset, so the
        ' settings made below apply only to the new table, and the detail grid has to be pointed
        ' at it again.
        tbl_MstAllowance_Temp.Clear()   'clear table buffer
        tbl_MstAllowancedetail.Clear() 'clear table buffer
        tbl_MstAllowancedetail = clsDataset.CreateTblMstAllowancedetail

        ' New detail lines start with allowance_id 0 until a save stamps the saved header id onto
        ' Added lines; allowancedetail_line is numbered by the table itself.
        tbl_MstAllowancedetail.Columns("allowance_id").DefaultValue = 0
        tbl_MstAllowancedetail.Columns("allowancedetail_line").DefaultValue = DBNull.Value

        tbl_MstAllowancedetail.Columns("allowancedetail_line").AutoIncrement = True
        tbl_MstAllowancedetail.Columns("allowancedetail_line").AutoIncrementSeed = 10
        tbl_MstAllowancedetail.Columns("allowancedetail_line").AutoIncrementStep = 10

        DgvMstAllowancedetail.DataSource = tbl_MstAllowancedetail
        ' Commits any field edit still pending on the header's currency manager before the blank
        ' row is added.
        Me.BindingContext.Item(tbl_MstAllowance_Temp).EndCurrentEdit()

        'Add new row in table
        Try
            ' AddNew followed by EndCurrentEdit leaves tbl_MstAllowance_Temp holding one row in
            ' the Added state with every bound field empty; a later save reads that Added state to
            ' append the record to the list.
            Me.BindingContext.Item(tbl_MstAllowance_Temp).AddNew()
            Me.BindingContext.Item(tbl_MstAllowance_Temp).EndCurrentEdit()
            Me.BindingContext.Item(tbl_MstAllowancedetail).EndCurrentEdit()


            ' These baselines are taken after the blank row exists, so an untouched new record
            ' matches them and the move prompt stays quiet.
            tbl_MstAllowance_Temp_Size = clsUtil.GetDataTableSize(tbl_MstAllowance_Temp)
            tbl_MstAllowancedetail_Size = clsUtil.GetDataTableSize(tbl_MstAllowancedetail)

        Catch ex As Exception
            ' Only the exception's Source is shown, not its message.
            MessageBox.Show(ex.Source)
        End Try
    End Function

    ''' <summary>
    ''' Fills tbl_MstAllowance with one page of the list through DataFillPage and the
    ''' gcMstAllowance_SelectWS procedure name, using bnrow as the page size and bnpage as the page
    ''' number, then recomputes the page count and pager buttons. Any exception, including
    ''' non-numeric text in bnrow, ends in a message box with the list left cleared.
    ''' </summary>
    Private Function uiMstAllowance_Retrieve() As Boolean
        Dim itotRow As Integer              'Initial variable to store total row
        Dim chkType As String   'untuk query pencarian
        Dim cntCrit As Integer = 0  'untuk query pencarian
        Dim FilterCrit As String = ""   'untuk query pencarian
        Dim FilterStr As String = ""    'untuk query pencarian
        '=====================================================

        '================================
        'data filter inisialisasi variabel
        chkType = cboCategories.SelectedItem         'untuk query pencarian
        ' FilterStr is still empty here, so the criteria start empty and stay empty unless a
        ' search is checked.
        FilterCrit = FilterStr      'untuk query pencarian

        'Clear data before retrieve data
        '================================
        tbl_MstAllowance.Clear()

        'Retrieve Data
        '================================
        Try
            ' Page takes the rows-per-page value from bnrow. A value of 0 or less skips the load
            ' entirely and leaves the list empty; a positive value is also the divisor for the
            ' page count below.
            Page = bnrow.Text
            If Page > 0 Then

                ' Only one of the ID, DESCRIPTION and NAME branches can match the selected
                ' category, so the filter holds at most one bracketed condition. With no category
                ' selected, or any other text, no condition is added.
                If chkCategories.Checked Then                               'jika check pada query pencarian true
                    ' ID builds its condition with clsUtil.RefParser on txtSearchID, while
                    ' DESCRIPTION and NAME use RefParserLike; each result is wrapped as "
                    ' (condition) " before being passed on.
                    If chkType = "ID" Then               'jika pencarian berdasarkan ID

                        'jika pencarian data lebih dari 1 ID
                        FilterStr = clsUtil.RefParser("allowance_id", txtSearchID)
                        If FilterCrit = "" Then
                            FilterCrit = " (" & FilterStr & ") "
                        Else
                            FilterCrit = FilterCrit & " AND  (" & FilterStr & ") "
                        End If

                    End If


                    If chkType = "DESCRIPTION" Then               'jika pencarian berdasarkan DESCRIPTION
                        FilterStr = clsUtil.RefParserLike("allowance_description", txtSearchID)
                        If FilterCrit = "" Then
                            FilterCrit = " (" & FilterStr & ") "
                        Else
                            FilterCrit = FilterCrit & " AND  (" & FilterStr & ") "
                        End If
                    End If

                    If chkType = "NAME" Then               'jika pencarian berdasarkan NAME
                        FilterStr = clsUtil.RefParserLike("allowance_name", txtSearchID)
                        If FilterCrit = "" Then
                            FilterCrit = " (" & FilterStr & ") "
                        Else
                            FilterCrit = FilterCrit & " AND  (" & FilterStr & ") "
                        End If
                    End If


                End If

                '================================
                'data filter
                FilterStr = FilterCrit
                'Call Retrieve Procedure
                DataFillPage(tbl_MstAllowance, "gcMstAllowance_SelectWS", FilterStr, bnpage.Text, Page, _CHANNEL)

                'Assign datasource to Datagrid
                '================================
                If tbl_MstAllowance.Rows.Count > 0 Then
                    ' The total number of matching records is read from the rows column of the
                    ' first returned row; when the page comes back empty, itotRow stays 0.
                    itotRow = CInt(tbl_MstAllowance.Rows(0).Item("rows"))
                End If

                DgvMstAllowance.DataSource = tbl_MstAllowance
                ' Pages are rounded up. For 45 rows at 10 per page, 45 Mod 10 = 5, so Floor(4.5) +
                ' 1 = 5. For 40 rows, 40 / 10 = 4, and no rows give 0. IIf computes both branches,
                ' and Page is above zero on this path.
                bntotalPages.Text = CType(IIf((itotRow Mod Page) > 0, Math.Floor(itotRow / Page) + 1, (itotRow / Page)), String)
                ' Runs after bntotalPages is updated, since it compares that count with bnpage to
                ' enable the pager buttons.
                FormatToolbarList()

            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Saves through the web service. Pending edits are committed and header and detail changes
    ''' collected. If either exists, the header changes go in a DataSet to
    ''' wsDataset.uiMstAllowance_Save with SavedID and UserName. The header table held in that
    ''' DataSet then replaces the edited copy, Added detail lines get the header id, and the list
    ''' table is updated to match. FormAfterSave is raised with SaveSuccess, SaveError or Nochanges
    ''' in every outcome.
    ''' </summary>
    Private Function uiMstAllowance_Save() As Boolean
        Dim objResult As DataSet = New DataSet 'container return value ws
        Dim SavedID As Object
        Dim irow As Integer = 0
        Dim MasterDataState As DataRowState
        Dim bolResult As Boolean
        Dim objFormSaveResult As FormSaveResult
        SavedID = New Object
        Me.Cursor = Cursors.WaitCursor
        '=====================================================
        'Raise Form Before Save event
        '=====================================================
        RaiseEvent FormBeforeSave(SavedID)

        '=====================================================
        'Get changes from temporary table
        Dim tbl_MstAllowance_Temp_Changes As DataTable
        Dim tbl_MstAllowancedetail_Changes As DataTable

        '=====================================================
        'remove current edit
        Me.BindingContext.Item(tbl_MstAllowance_Temp).EndCurrentEdit()

        'get changes
        tbl_MstAllowance_Temp_Changes = tbl_MstAllowance_Temp.GetChanges()

        '=====================================================
        DgvMstAllowancedetail.EndEdit()
        ' The grid's own cell edit is ended first and then the currency manager's, so a value
        ' still being typed in a detail cell is counted by GetChanges.
        Me.BindingContext.Item(tbl_MstAllowancedetail).EndCurrentEdit()

        'get changes
        tbl_MstAllowancedetail_Changes = tbl_MstAllowancedetail.GetChanges()

        '=====================================================
        'Save to DB
        '=====================================================
        If (Not tbl_MstAllowance_Temp_Changes Is Nothing) Or _
           (Not tbl_MstAllowancedetail_Changes Is Nothing) Then
            Try
                ' Both values come from the first row of tbl_MstAllowance_Temp; if that table has
                ' no row, the index throws and the Catch reports a save error.
                MasterDataState = Me.tbl_MstAllowance_Temp.Rows(0).RowState
                ' SavedID is read before the service call, so it carries the id as edited; it is
                ' later stamped onto new detail lines.
                SavedID = Me.tbl_MstAllowance_Temp.Rows(0).Item("allowance_id")


                If Not tbl_MstAllowance_Temp_Changes Is Nothing Then

                    ' GetChanges returns a separate table, so it can be added to objResult; naming
                    ' it lets the merge below find it by name after the call.
                    objResult.Tables.Add(tbl_MstAllowance_Temp_Changes)
                    objResult.Tables(objResult.Tables.Count - 1).TableName = "tbl_MstAllowance_Temp"
                End If

                'Handle saving to temporary table

                bolResult = wsDataset.uiMstAllowance_Save(objResult, _
                    SavedID, _
                    UserName)
                ' A False result is turned into an exception so it takes the same error path as a
                ' failed call.
                If Not bolResult Then
                    Throw New Exception("Cannot Save Master Data")
                End If

                If Not tbl_MstAllowance_Temp_Changes Is Nothing Then
                    ' The edited copy is replaced by the header table held in objResult after the
                    ' call and then accepted, so its row becomes Unchanged and a second save finds
                    ' nothing to send. MasterDataState was captured beforehand, so the branches
                    ' below still see Added or Modified.
                    tbl_MstAllowance_Temp.Clear()
                    tbl_MstAllowance_Temp.Merge(objResult.Tables("tbl_MstAllowance_Temp"))
                    tbl_MstAllowance_Temp.AcceptChanges()
                End If

                '=====================================================
                'adjust detil for new Master
                '=====================================================
                For irow = 0 To tbl_MstAllowancedetail.Rows.Count - 1
                    If tbl_MstAllowancedetail.Rows(irow).RowState = DataRowState.Added Then
                        tbl_MstAllowancedetail.Rows(irow).Item("allowance_id") = SavedID
                    End If
                Next
                tbl_MstAllowancedetail.AcceptChanges()

                '=====================================================
                If MasterDataState = DataRowState.Added Then

                    tbl_MstAllowance.Merge(tbl_MstAllowance_Temp)
                    Me.BindingContext.Item(tbl_MstAllowance).Position = Me.BindingContext.Item(tbl_MstAllowance).Count

                ElseIf MasterDataState = DataRowState.Modified Then

                    ' An edited record replaces its list row: the row at the current position in
                    ' the DefaultView is removed, the saved copy is merged in, and the position
                    ' moves to the last row. With an unsorted view, editing the second of five
                    ' rows makes the saved version the fifth.
                    Dim irowaktif As Integer
                    irowaktif = Me.BindingContext.Item(tbl_MstAllowance).Position
                    tbl_MstAllowance.Rows.Remove(tbl_MstAllowance.DefaultView(irowaktif).Row)
                    tbl_MstAllowance.Merge(tbl_MstAllowance_Temp)
                    Me.BindingContext.Item(tbl_MstAllowance).Position = Me.BindingContext.Item(tbl_MstAllowance).Count
                Else
                    'DataRowState.Unchanged
                End If

                'Set Save Status to Success
                '================================
                objFormSaveResult = FormSaveResult.SaveSuccess

                MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Catch ex As Exception

                objFormSaveResult = FormSaveResult.SaveError

                MessageBox.Show("Data Cannot Be Saved" & ControlChars.NewLine & ex.Message, _
                 mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)

            Finally

            End Try

            'Set Save Status to noChanges
            '================================
        Else
            ' Neither table changed, so nothing is sent and the result is Nochanges.
            objFormSaveResult = FormSaveResult.Nochanges
            MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

        RaiseEvent FormAfterSave(SavedID, objFormSaveResult)
        Me.Cursor = Cursors.Arrow
    End Function

    ''' <summary>
    ''' Writes header rows through an OleDbDataAdapter on the caller's connection and transaction.
    ''' Update runs gcMstAllowance_Insert for Added rows and gcMstAllowance_Update for Modified
    ''' rows, filling every parameter from the same-named column. The adapter has no delete command,
    ''' so objTbl must not hold Deleted rows. The saved id goes back through the ByRef allowance_id
    ''' and the saved rows replace tbl_MstAllowance_Temp. Any failure is rethrown with the method
    ''' name so the caller can roll back.
    ''' </summary>
    Private Function uiMstAllowance_SaveMaster(ByRef dbConn As OleDbConnection, _
    ByRef dbTrans As OleDbTransaction, _
    ByRef allowance_id As Object, _
    ByVal objTbl As DataTable, _
    ByVal MasterDataState As DataRowState) As Boolean
        '=====================================================
        Dim dbInsertComm As New OleDbCommand("gcMstAllowance_Insert", dbConn)

        dbInsertComm.CommandType = CommandType.StoredProcedure

        dbInsertComm.Parameters.Add(New OleDbParameter("@allowance_id", OleDbType.VarWChar, 100, "allowance_id"))
        dbInsertComm.Parameters.Add(New OleDbParameter("@allowance_name", OleDbType.VarWChar, 50, "allowance_name"))
        dbInsertComm.Parameters.Add(New OleDbParameter("@allowance_description", OleDbType.VarWChar, 50, "allowance_description"))
        ' allowance_amount uses the long constructor: input direction, not nullable, precision 18
        ' and scale 0, with the value taken from the Current version of the row.
        dbInsertComm.Parameters.Add(New OleDbParameter("@allowance_amount", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 0, "allowance_amount", DataRowVersion.Current, Nothing))
        dbInsertComm.Parameters.Add(New OleDbParameter("@allowance_isdaily", OleDbType.Boolean, 1, "allowance_isdaily"))
        dbInsertComm.Parameters.Add(New OleDbParameter("@allowance_createby", OleDbType.VarWChar, 100, "allowance_createby"))
        dbInsertComm.Parameters.Add(New OleDbParameter("@allowance_createdate", OleDbType.DBTimeStamp, 8, "allowance_createdate"))
        dbInsertComm.Parameters.Add(New OleDbParameter("@allowance_modifyby", OleDbType.VarWChar, 100, "allowance_modifyby"))
        dbInsertComm.Parameters.Add(New OleDbParameter("@allowance_modifydate", OleDbType.DBTimeStamp, 8, "allowance_modifydate"))
        dbInsertComm.Parameters.Add(New OleDbParameter("@company_id", OleDbType.VarWChar, 100, "company_id"))

        Dim dbUpdateComm As New OleDbCommand("gcMstAllowance_Update", dbConn)
        dbUpdateComm.CommandType = CommandType.StoredProcedure

        dbUpdateComm.Parameters.Add(New OleDbParameter("@allowance_id", OleDbType.VarWChar, 100, "allowance_id"))
        dbUpdateComm.Parameters.Add(New OleDbParameter("@allowance_name", OleDbType.VarWChar, 50, "allowance_name"))
        dbUpdateComm.Parameters.Add(New OleDbParameter("@allowance_description", OleDbType.VarWChar, 50, "allowance_description"))
        dbUpdateComm.Parameters.Add(New OleDbParameter("@allowance_amount", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 0, "allowance_amount", DataRowVersion.Current, Nothing))
        dbUpdateComm.Parameters.Add(New OleDbParameter("@allowance_isdaily", OleDbType.Boolean, 1, "allowance_isdaily"))
        dbUpdateComm.Parameters.Add(New OleDbParameter("@allowance_createby", OleDbType.VarWChar, 100, "allowance_createby"))
        dbUpdateComm.Parameters.Add(New OleDbParameter("@allowance_createdate", OleDbType.DBTimeStamp, 8, "allowance_createdate"))
        dbUpdateComm.Parameters.Add(New OleDbParameter("@allowance_modifyby", OleDbType.VarWChar, 100, "allowance_modifyby"))
        dbUpdateComm.Parameters.Add(New OleDbParameter("@allowance_modifydate", OleDbType.DBTimeStamp, 8, "allowance_modifydate"))
        dbUpdateComm.Parameters.Add(New OleDbParameter("@company_id", OleDbType.VarWChar, 100, "company_id"))

        ' While a transaction is open on the connection, OLE DB commands must be enlisted in it,
        ' or executing them raises an InvalidOperationException.
        dbInsertComm.Transaction = dbTrans
        dbUpdateComm.Transaction = dbTrans

        Dim dbDataAdapter As New OleDbDataAdapter

        dbDataAdapter.UpdateCommand = dbUpdateComm
        dbDataAdapter.InsertCommand = dbInsertComm
        Try
            dbDataAdapter.Update(objTbl) 'DB process here

            ' The id is read from the first row after Update, so the caller's ActiveIDMaster
            ' receives the value the row holds after saving.
            allowance_id = objTbl.Rows(0).Item("allowance_id")

            ' Temp is cleared and refilled from the saved copy; the caller then calls
            ' AcceptChanges on it.
            tbl_MstAllowance_Temp.Clear()
            tbl_MstAllowance_Temp.Merge(objTbl)

        Catch ex As OleDbException
            ' Both handlers rethrow a plain Exception naming this method; the OLE DB case labels
            ' its message "OLE DB Error".
            Throw New Exception("Error Saving Data at Me.uiMstAllowance_SaveMaster(tbl_MstAllowance_Temp_Changes)" _
            & ControlChars.NewLine & "OLE DB Error: " & ex.Message)
        Catch ex As Exception
            Throw New Exception("Error Saving Data at Me.uiMstAllowance_SaveMaster(tbl_MstAllowance_Temp_Changes)" _
            & ControlChars.NewLine & ex.Message)
        End Try

        Return True
        '=====================================================
    End Function

    Private Function uiMstAllowance_Print() As Boolean
    End Function

    ''' <summary>
    ''' Asks for confirmation and deletes the list grid's current row. When the list has no current
    ''' row, nothing is asked or deleted, yet FormBeforeDelete and FormAfterDelete are still raised,
    ''' each with a fresh object rather than the record id.
    ''' </summary>
    Private Function uiMstAllowance_Delete() As Boolean
        Dim ReturnValue As String = ""
        Dim ID As New Object
        Me.Cursor = Cursors.WaitCursor

        'Raise Form BeforeDelete event
        '================================
        RaiseEvent FormBeforeDelete(ID)
        '================================

        Me.Cursor = Cursors.WaitCursor
        If DgvMstAllowance.CurrentRow IsNot Nothing Then
            ' The dialog result is converted to a string and compared with vbYes, so only the Yes
            ' button leads to the delete.
            ReturnValue = CStr(MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question))

            If ReturnValue = vbYes Then
                uiMstAllowance_DeleteRow(DgvMstAllowance.CurrentRow.Index)
            End If
        End If

        'Raise Form AfterDelete event
        '================================
        RaiseEvent FormAfterDelete(ID)
        '================================
        Me.Cursor = Cursors.Arrow
    End Function

    ''' <summary>
    ''' Deletes the record through the web service, then picks which neighbour to open before or
    ''' after removing the list row. With five rows, deleting index 0 opens index 1 first and
    ''' deleting index 4 opens index 3. Deleting index 2 removes the row first, so index 2 then
    ''' holds the row that was at index 3, and that row is opened. A last remaining row just clears
    ''' the edited copy. If the service call throws, the list row stays and the error is shown.
    ''' </summary>
    Private Function uiMstAllowance_DeleteRow(ByVal rowIndex As Integer) As Boolean

        Dim id As String = DgvMstAllowance.Rows(rowIndex).Cells("allowance_id").Value
        ' The DataRow comes from the grid row's bound item rather than from an index, so the
        ' matching table row is removed even when the grid's order differs from the table's.
        Dim delRow As DataRow = CType(DgvMstAllowance.Rows(rowIndex).DataBoundItem, DataRowView).Row

        Try
            wsDataset.uiMstAllowance_DeleteRow(id)

            If DgvMstAllowance.Rows.Count > 1 Then
                Dim rowIndexOpen As Integer
                If rowIndex = 0 Then 'First Row
                    rowIndexOpen = rowIndex + 1
                    uiMstAllowance_OpenRow(rowIndexOpen)
                    tbl_MstAllowance.Rows.Remove(delRow)
                ElseIf rowIndex = (DgvMstAllowance.Rows.Count - 1) Then 'Last Row
                    rowIndexOpen = rowIndex - 1
                    uiMstAllowance_OpenRow(rowIndexOpen)
                    tbl_MstAllowance.Rows.Remove(delRow)
                Else 'Middle Row
                    tbl_MstAllowance.Rows.Remove(delRow)
                    uiMstAllowance_OpenRow(rowIndex)
                End If
            Else
                tbl_MstAllowance_Temp.Clear()
                tbl_MstAllowance.Rows.Remove(delRow)
            End If

        Catch ex As OleDb.OleDbException
            MessageBox.Show(ex.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally

        End Try
    End Function

    ''' <summary>
    ''' Deletes directly through OLE DB instead of the web service: gcMstAllowance_Delete receives
    ''' the id and DBNull for every other parameter, and the connection is closed in every outcome.
    ''' This version removes table rows by position with RemoveAt, so it relies on the grid index
    ''' matching the table's row order.
    ''' </summary>
    Private Function uiMstAllowance_DeleteRow_(ByVal rowIndex As Integer) As Boolean

        Dim dbConn As New OleDbConnection(DSN)

        Dim id As String = DgvMstAllowance.Rows(rowIndex).Cells("allowance_id").Value


        Dim dbCommand As New OleDbCommand("gcMstAllowance_Delete", dbConn)

        dbCommand.CommandType = CommandType.StoredProcedure

        dbCommand.Parameters.Add(New OleDbParameter("@allowance_id", OleDbType.VarWChar, 100))
        dbCommand.Parameters("@allowance_id").Value = id
        dbCommand.Parameters.Add(New OleDbParameter("@allowance_name", OleDbType.VarWChar, 50))
        dbCommand.Parameters("@allowance_name").Value = DBNull.Value
        dbCommand.Parameters.Add(New OleDbParameter("@allowance_description", OleDbType.VarWChar, 50))
        dbCommand.Parameters("@allowance_description").Value = DBNull.Value
        dbCommand.Parameters.Add(New OleDbParameter("@allowance_amount", OleDbType.Decimal, 9))
        dbCommand.Parameters("@allowance_amount").Value = DBNull.Value
        dbCommand.Parameters.Add(New OleDbParameter("@allowance_isdaily", OleDbType.Boolean, 1))
        dbCommand.Parameters("@allowance_isdaily").Value = DBNull.Value
        dbCommand.Parameters.Add(New OleDbParameter("@allowance_createby", OleDbType.VarWChar, 100))
        dbCommand.Parameters("@allowance_createby").Value = DBNull.Value
        dbCommand.Parameters.Add(New OleDbParameter("@allowance_createdate", OleDbType.DBTimeStamp, 8))
        dbCommand.Parameters("@allowance_createdate").Value = DBNull.Value
        dbCommand.Parameters.Add(New OleDbParameter("@allowance_modifyby", OleDbType.VarWChar, 100))
        dbCommand.Parameters("@allowance_modifyby").Value = DBNull.Value
        dbCommand.Parameters.Add(New OleDbParameter("@allowance_modifydate", OleDbType.DBTimeStamp, 8))
        dbCommand.Parameters("@allowance_modifydate").Value = DBNull.Value
        dbCommand.Parameters.Add(New OleDbParameter("@company_id", OleDbType.VarWChar, 100))
        dbCommand.Parameters("@company_id").Value = DBNull.Value


        Try
            dbConn.Open()
            dbCommand.ExecuteNonQuery()

            ' Same neighbour choice as in uiMstAllowance_DeleteRow: open the next row when
            ' deleting the first, the previous when deleting the last, otherwise remove first and
            ' open the row that slides into the same index.
            If DgvMstAllowance.Rows.Count > 1 Then
                Dim rowIndexOpen As Integer
                If rowIndex = 0 Then 'First Row
                    rowIndexOpen = rowIndex + 1
                    uiMstAllowance_OpenRow(rowIndexOpen)
                    tbl_MstAllowance.Rows.RemoveAt(rowIndex)
                ElseIf rowIndex = (DgvMstAllowance.Rows.Count - 1) Then 'Last Row
                    rowIndexOpen = rowIndex - 1
                    uiMstAllowance_OpenRow(rowIndexOpen)
                    tbl_MstAllowance.Rows.RemoveAt(rowIndex)
                Else 'Middle Row
                    tbl_MstAllowance.Rows.RemoveAt(rowIndex)
                    uiMstAllowance_OpenRow(rowIndex)
                End If
            Else
                tbl_MstAllowance_Temp.Clear()
                tbl_MstAllowance.Rows.RemoveAt(rowIndex)
            End If

        Catch ex As OleDb.OleDbException
            MessageBox.Show(ex.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            dbConn.Close()
        End Try


    End Function

    ''' <summary>
    ''' Opens the list row at rowIndex on the data tab. Handlers get the id ByRef before and after,
    ''' and the loading form shows while uiMstAllowance_OpenRowMaster fetches the header. Any
    ''' failure is shown in a message box instead of propagating, so FormAfterOpenRow is raised and
    ''' True returned even when the load fails.
    ''' </summary>
    Private Function uiMstAllowance_OpenRow(ByVal rowIndex As Integer) As Boolean
        Dim dbConn As New OleDbConnection(DSN)

        Dim id As String = DgvMstAllowance.Rows(rowIndex).Cells("allowance_id").Value

        Me.Cursor = Windows.Forms.Cursors.WaitCursor

        'Raise Form BeforeOpenRow event
        '================================
        RaiseEvent FormBeforeOpenRow(id)
        '================================

        'Show Loading Indicator
        fLoadingIndicator.Show()

        Try

            uiMstAllowance_OpenRowMaster(id, dbConn)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Master Allowance: uiMstAllowance_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            'Hide Loading Indicator
            fLoadingIndicator.Hide()


        End Try


        'Raise Form AfterOpenRow event
        '================================
        RaiseEvent FormAfterOpenRow(id)

        '================================
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
        Return True

    End Function

    ''' <summary>
    ''' The new line is appended to the table the detail grid currently shows; allowance_id defaults
    ''' to 0 and allowancedetail_line takes the next multiple of 10.
    ''' </summary>
    Private Function uiMstAllowance_RowDetilAdd() As Boolean
        '=====================================================
        Me.BindingContext.Item(tbl_MstAllowancedetail).AddNew()
        '=====================================================
    End Function

    ''' <summary>
    ''' With no selected cell in the detail grid, Item(0) throws and the method exits quietly.
    ''' Removing a bound grid row deletes its DataRow: a line added since the last load disappears,
    ''' while an existing one is marked Deleted, where GetChanges sees it.
    ''' </summary>
    Private Function uiMstAllowance_RowDetilDelete() As Boolean
        Dim ActiveCell As DataGridViewCell
        Try
            ActiveCell = DgvMstAllowancedetail.SelectedCells.Item(0)
        Catch ex As Exception
            Exit Function
        End Try

        If Not DgvMstAllowancedetail.CurrentRow Is Nothing Then
            ' The grid's placeholder new row has no DataRow behind it and is left alone.
            If Not DgvMstAllowancedetail.CurrentRow.IsNewRow Then
                DgvMstAllowancedetail.Rows.Remove(DgvMstAllowancedetail.CurrentRow)
            End If
        End If
    End Function

    ''' <summary>
    ''' The four navigation methods share this shape. On the data tab, with no lock, the user is
    ''' asked to save; on the list tab the move needs no prompt. When allowed, CurrentCell moves to
    ''' column index 1 of the target row, and uiMstAllowance_RefreshPosition reopens the record on
    ''' the data tab. With an empty list nothing happens.
    ''' </summary>
    Private Function uiMstAllowance_First() As Boolean
        Dim strmsg As String = "Data has been changed. " & ControlChars.NewLine & "Save data changes before move to first record ?"
        Dim bolisok As Boolean
        Dim ipageselected As Integer = ftabMain.SelectedIndex

        If DgvMstAllowance.Rows.Count > 0 Then
            If ipageselected = 1 Then        'jika pada saat state data
                If DATA_ISLOCKED Then            'jika data didalam datagrid terlock oleh proses lain
                    bolisok = True              'No need to save before move
                Else                            'jika data didalam datagrid tidak terlock oleh proses lain
                    bolisok = uiMstAllowance_ConfirmSaveBeforeMove(strmsg)
                End If
            Else
                bolisok = True
            End If

            If bolisok = True Then
                DgvMstAllowance.CurrentCell = DgvMstAllowance.Item(1, 0)
                uiMstAllowance_RefreshPosition()
            End If
        End If
    End Function
    Private Function uiMstAllowance_Prev() As Boolean
        Dim strmsg As String = "Data has been changed. " & ControlChars.NewLine & "Save data changes before move to previous record ?"
        Dim bolisok As Boolean
        Dim ipageselected As Integer = ftabMain.SelectedIndex
        If DgvMstAllowance.Rows.Count > 0 Then
            If ipageselected = 1 Then        'jika pada saat state data
                If DATA_ISLOCKED Then            'jika data didalam datagrid terlock oleh proses lain
                    bolisok = True           'No need to save before move
                Else                          'jika data didalam datagrid tidak terlock oleh proses lain
                    bolisok = uiMstAllowance_ConfirmSaveBeforeMove(strmsg)
                End If
            Else
                bolisok = True
            End If

            If bolisok = True Then
                ' At the first row Prev does not move, even after the save prompt has been
                ' answered.
                If DgvMstAllowance.CurrentCell.RowIndex > 0 Then
                    DgvMstAllowance.CurrentCell = DgvMstAllowance.Item(1, DgvMstAllowance.CurrentCell.RowIndex - 1)
                    uiMstAllowance_RefreshPosition()
                End If

            End If
        End If

    End Function

    Private Function uiMstAllowance_Next() As Boolean
        Dim strmsg As String = "Data has been changed. " & ControlChars.NewLine & "Save data changes before move to next record ?"
        Dim bolisok As Boolean
        Dim ipageselected As Integer = ftabMain.SelectedIndex
        If DgvMstAllowance.Rows.Count > 0 Then
            If ipageselected = 1 Then        'jika pada saat state data
                If DATA_ISLOCKED Then            'jika data didalam datagrid terlock oleh proses lain
                    bolisok = True           'No need to save before move
                Else                         'jika data didalam datagrid tidak terlock oleh proses lain
                    bolisok = uiMstAllowance_ConfirmSaveBeforeMove(strmsg)
                End If
            Else
                bolisok = True
            End If

            If bolisok = True Then
                ' Example: with 5 rows and the cursor on index 4, the test 4 < 4 fails and Next
                ' stays put; from index 3 it moves to index 4.
                If DgvMstAllowance.CurrentCell.RowIndex < DgvMstAllowance.Rows.Count - 1 Then
                    DgvMstAllowance.CurrentCell = _
                            DgvMstAllowance.Item(1, DgvMstAllowance.CurrentCell.RowIndex + 1)
                    uiMstAllowance_RefreshPosition()
                End If
            End If
        End If

    End Function

    Private Function uiMstAllowance_Last() As Boolean
        Dim strmsg As String = "Data has been changed. " & ControlChars.NewLine & "Save data changes before move to next record ?"
        Dim bolisok As Boolean
        Dim ipageselected As Integer = ftabMain.SelectedIndex

        If DgvMstAllowance.Rows.Count > 0 Then
            If ipageselected = 1 Then        'jika pada saat state data
                If DATA_ISLOCKED Then            'jika data didalam datagrid terlock oleh proses lain
                    bolisok = True              'No need to save before move
                Else                            'jika data didalam datagrid tidak terlock oleh proses lain
                    bolisok = uiMstAllowance_ConfirmSaveBeforeMove(strmsg)
                End If
            Else
                bolisok = True
            End If

            If bolisok = True Then
                ' Moves to the last row of the loaded page only; reaching other pages goes through
                ' the pager buttons.
                DgvMstAllowance.CurrentCell = DgvMstAllowance.Item(1, DgvMstAllowance.Rows.Count - 1)
                uiMstAllowance_RefreshPosition()
            End If
        End If

    End Function

    ''' <summary>
    ''' Only the data tab reopens the record; on the list tab, moving the grid selection is the
    ''' whole move.
    ''' </summary>
    Private Function uiMstAllowance_RefreshPosition() As Boolean
        Dim ipageselected As Integer = ftabMain.SelectedIndex
        If ipageselected = 1 Then
            '=================================
            'Open Row
            uiMstAllowance_OpenRow(DgvMstAllowance.CurrentRow.Index)
            '=================================
        End If
    End Function

    ''' <summary>
    ''' Returns True when the caller may move on and False when it must stay. If nothing changed
    ''' since the baselines, it returns True without a prompt. Otherwise, Yes saves the header
    ''' through uiMstAllowance_SaveMaster inside an OLE DB transaction on DSN, No moves on, and
    ''' Cancel or a failed save keeps the user on the record. Detail changes count toward the
    ''' prompt, but only header changes are written here.
    ''' </summary>
    Private Function uiMstAllowance_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean
        'return true = save passed
        'return false = save failed
        Dim dbConn As New OleDbConnection(DSN)
        Dim dbTrans As OleDbTransaction
        Dim irow As Integer = 0
        Dim ActiveIDMaster As New Object

        '=====================================================
        Dim MasterDataState As DataRowState
        Dim bolSavePassed As Boolean = True

        Dim bolResult As Boolean
        Dim objFormSaveResult As FormSaveResult

        '=====================================================
        'Get changes from temporary table
        Dim tbl_MstAllowance_Temp_Changes As DataTable
        Dim tbl_MstAllowancedetail_Changes As DataTable


        Dim bolWillBeSaved As Boolean = False

        Me.BindingContext.Item(tbl_MstAllowance_Temp).EndCurrentEdit()
        Me.BindingContext.Item(tbl_MstAllowancedetail).EndCurrentEdit()

        ' Unchanged means both tables still match their size baselines and neither holds a
        ' Modified row. Example: typing a new name into an opened record makes its row Modified,
        ' so the prompt appears; detail lines added or removed are looked for through the size
        ' comparison.
        If (clsUtil.GetDataTableSize(tbl_MstAllowance_Temp) = tbl_MstAllowance_Temp_Size) And tbl_MstAllowance_Temp.GetChanges(DataRowState.Modified) Is Nothing And _
        (clsUtil.GetDataTableSize(tbl_MstAllowancedetail) = tbl_MstAllowancedetail_Size) And tbl_MstAllowancedetail.GetChanges(DataRowState.Modified) Is Nothing Then
            bolWillBeSaved = False
            Return True

        Else
            bolWillBeSaved = True
        End If

        If DgvMstAllowance.CurrentCell IsNot Nothing Or bolWillBeSaved = True Then

            Me.BindingContext.Item(tbl_MstAllowance_Temp).EndCurrentEdit()
            tbl_MstAllowance_Temp_Changes = tbl_MstAllowance_Temp.GetChanges()

            DgvMstAllowancedetail.EndEdit()
            Me.BindingContext.Item(tbl_MstAllowancedetail).EndCurrentEdit()

            'get changes
            tbl_MstAllowancedetail_Changes = tbl_MstAllowancedetail.GetChanges()

            '=====================================================
            'Save to DB
            '=====================================================
            If (Not tbl_MstAllowance_Temp_Changes Is Nothing) Or _
               (Not tbl_MstAllowancedetail_Changes Is Nothing) Then

                ' The prompt appears only when GetChanges finds something; otherwise the method
                ' returns True silently.
                Dim result As DialogResult = MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Select Case result
                    Case Windows.Forms.DialogResult.Yes 'Yes

                        '=====================================================
                        'Raise Form Before Save event
                        RaiseEvent FormBeforeSave(ActiveIDMaster)

                        ' The connection opens before the Try, so a failure to open is not caught
                        ' here and reaches the caller without FormAfterSave being raised.
                        dbConn.Open()
                        dbTrans = dbConn.BeginTransaction
                        Try
                            MasterDataState = Me.tbl_MstAllowance_Temp.Rows(0).RowState
                            ActiveIDMaster = Me.tbl_MstAllowance_Temp.Rows(0).Item("allowance_id")

                            If Not tbl_MstAllowance_Temp_Changes Is Nothing Then


                                bolResult = uiMstAllowance_SaveMaster(dbConn, _
                                                                    dbTrans, _
                                                                    ActiveIDMaster, _
                                                                    tbl_MstAllowance_Temp_Changes, _
                                                                    MasterDataState)
                                If Not bolResult Then
                                    Throw New Exception("Cannot Save Master Data")
                                End If

                                tbl_MstAllowance_Temp.AcceptChanges()

                            End If

                            ' The header write is committed before the list table is adjusted, in
                            ' the same way as in uiMstAllowance_Save.
                            dbTrans.Commit()

                            If MasterDataState = DataRowState.Added Then

                                tbl_MstAllowance.Merge(tbl_MstAllowance_Temp)
                                Me.BindingContext.Item(tbl_MstAllowance).Position = Me.BindingContext.Item(tbl_MstAllowance).Count

                            ElseIf MasterDataState = DataRowState.Modified Then

                                Dim irowaktif As Integer
                                irowaktif = Me.BindingContext.Item(tbl_MstAllowance).Position
                                tbl_MstAllowance.Rows.Remove(tbl_MstAllowance.DefaultView(irowaktif).Row)
                                tbl_MstAllowance.Merge(tbl_MstAllowance_Temp)
                                Me.BindingContext.Item(tbl_MstAllowance).Position = Me.BindingContext.Item(tbl_MstAllowance).Count
                            Else
                                'DataRowState.Unchanged
                            End If

                            'Set Save Status to Success
                            '================================
                            objFormSaveResult = FormSaveResult.SaveSuccess

                            MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)

                            bolSavePassed = True

                        Catch ex As Exception

                            'Rollback transaction even to save to temporary table failed
                            dbTrans.Rollback()

                            'Set Save Status to Error
                            '================================
                            objFormSaveResult = FormSaveResult.SaveError


                            MessageBox.Show("Data Cannot Be Saved" & ControlChars.NewLine & ex.Message, _
                             mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)

                            '================================
                            bolSavePassed = False

                        Finally

                            ' The connection is closed whatever the outcome of the save.
                            dbConn.Close()

                        End Try

                        'Raise Form AfterSave event
                        RaiseEvent FormAfterSave(ActiveIDMaster, objFormSaveResult)

                    ' No returns True with the edits still in the buffers; the caller then opens
                    ' or creates a record, which replaces the header buffer.
                    Case Windows.Forms.DialogResult.No
                        bolSavePassed = True

                    Case Windows.Forms.DialogResult.Cancel
                        bolSavePassed = False

                End Select

            Else
                bolSavePassed = True
            End If
        End If

        Return bolSavePassed
    End Function

    ''' <summary>
    ''' Checks name, description and amount in that order and stops at the first failure, marking
    ''' that field and showing the message; a result of True means invalid. Each field that passes
    ''' has its mark cleared, and when all pass the function ends without a Return and yields False.
    ''' </summary>
    Private Function uiMstAllowance_FormError() As Boolean
        Try
            Dim strMsg As String = ""
            Dim errbol As Boolean = False

            If obj_Allowance_name.Text = "" Then
                strMsg = "Allowance Name Can't be Empty!!!"
                objFormError.SetError(obj_Allowance_name, strMsg)
                Throw New Exception(strMsg)
            Else
                objFormError.SetError(obj_Allowance_name, "")
            End If
            If obj_Allowance_description.Text = "" Then
                strMsg = "Allowance Description Can't be Empty!!!"
                objFormError.SetError(obj_Allowance_description, strMsg)
                Throw New Exception(strMsg)
            Else
                objFormError.SetError(obj_Allowance_description, "")
            End If
            If obj_allowance_amount.Text = "" Then
                strMsg = "Allowance Amount Can't be Empty!!!"
                objFormError.SetError(obj_allowance_amount, strMsg)
                Throw New Exception(strMsg)
            ElseIf Not IsNumeric(obj_allowance_amount.Text) Then
                strMsg = "Amount Must be a Number"
                objFormError.SetError(obj_allowance_amount, strMsg)
                Throw New Exception(strMsg)
            Else
                objFormError.SetError(obj_allowance_amount, "")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return True
        End Try
    End Function

    Private Sub uiMstAllowance_FormAfterSave(ByRef id As Object, ByVal result As FormSaveResult) Handles Me.FormAfterSave

    End Sub

    ''' <summary>
    ''' Reads the browser parameters, points the web service at ServiceUrl, loads the page size
    ''' setting, binds the grid and fields, and sets the toolbar to the list state. Without a
    ''' browser, the channel keeps its default and both channel flags stay False.
    ''' </summary>
    Private Sub uiMstAllowance_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ParamCol As New Collection
        objFormError.Clear()

        '=====================================================
        'obtaining parameter value from browser
        '=====================================================
        If Not Browser Is Nothing Then
            'retrieve parameter from browser
            ParamCol = GetParameterCollection(Parameter)
            _PROGID = GetValueFromParameter(ParamCol, "PROGID")
            _SESSIONID = GetValueFromParameter(ParamCol, "SESSIONID")

            '=====================================================
            'obtaining application channel parameter value from browser
            '=====================================================
            _CHANNEL = GetValueFromParameter(ParamCol, "CHANNEL")
            _CHANNEL_CANBE_CHANGED = GetBolValueFromParameter(ParamCol, "CHANNEL_CANBE_CHANGED")
            _CHANNEL_CANBE_BROWSED = GetBolValueFromParameter(ParamCol, "CHANNEL_CANBE_BROWSED")
        End If


        '=====================================================
        'assign Webservice URL
        wsDataset.Url = ServiceUrl
        '=====================================================

        'Define list field
        FormatToolbarList()


        ' And binds tighter than Or, so this reads as (browser present And form named MainControl)
        ' Or (no browser And product name not the one tested). In any other case, Page keeps its
        ' default of 0.
        If Not Browser Is Nothing And Me.Name = "MainControl" Or Browser Is Nothing And Not Application.ProductName = "TransBrowser" Then

            ' The settings are loaded before the page size is read from them, as the other screens do.
            MergeProgramSetting(_PROGID)
            Page = Me.GetSetting("page")

        End If
        ' bnrow shows the page size and uiMstAllowance_Retrieve reads it back, so with 0 no list
        ' loads until the user enters a positive value.
        bnrow.Text = Page

        '=====================================================
        'assign datagrid to datasource   so that for a new record the state is list
        DgvMstAllowance.DataSource = tbl_MstAllowance
        '=====================================================

        InitLayoutUI()
        ' Bindings are cleared before being added so that binding again does not raise a duplicate
        ' binding error.
        BindingStop()
        BindingStart()

        '=====================================================
        'Form State = New
        '=====================================================
        tbtnSave.Enabled = False
        ' Delete and the row buttons start disabled because the form opens on the list tab.
        tbtnDel.Enabled = False
        tbtnLoad.Enabled = True
        tbtnRowAdd.Enabled = False
        tbtnRowDel.Enabled = False
        tbtnQuery.Enabled = True

        'Binder Channel
        chkSearchChannel.Enabled = _CHANNEL_CANBE_CHANGED
        ' The checkbox follows CHANNEL_CANBE_CHANGED and the combo box follows
        ' CHANNEL_CANBE_BROWSED.
        cboSearchChannel.Enabled = _CHANNEL_CANBE_BROWSED

        If Not Browser Is Nothing And Me.Name = "MainControl" Or Browser Is Nothing And Not Application.ProductName = "TransBrowser" Then
        End If
    End Sub

    ''' <summary>
    ''' Each switch resets the toolbar for the tab. Entering the data tab loads the current list row
    ''' from the server, or starts a blank record when the list has no current row, so whatever the
    ''' data tab held before is replaced.
    ''' </summary>
    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged

        Select Case ftabMain.SelectedIndex
            Case 0 'List

                tbtnSave.Enabled = False
                tbtnDel.Enabled = False
                tbtnLoad.Enabled = True
                tbtnQuery.Enabled = True
                tbtnRowAdd.Enabled = False
                tbtnRowDel.Enabled = False
                ftabMain.TabPages(0).BackColor = Color.WhiteSmoke
                ftabMain.TabPages(1).BackColor = Color.Gainsboro

            Case 1 'Data

                tbtnSave.Enabled = True
                tbtnDel.Enabled = True
                tbtnLoad.Enabled = False
                tbtnQuery.Enabled = False
                ' Row add and delete stay disabled on the data tab as well.
                tbtnRowAdd.Enabled = False
                tbtnRowDel.Enabled = False
                ftabMain.TabPages(0).BackColor = Color.Gainsboro
                ftabMain.TabPages(1).BackColor = Color.WhiteSmoke


                If DgvMstAllowance.CurrentRow IsNot Nothing Then
                    uiMstAllowance_OpenRow(DgvMstAllowance.CurrentRow.Index)
                Else
                    uiMstAllowance_NewData()
                End If



        End Select
    End Sub

    Private Sub ftabMain_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles ftabMain.Selecting
        Select Case ftabMain.SelectedIndex
            Case 0 'List
            Case 1 'Data
        End Select
    End Sub

    ''' <summary>
    ''' Header and row-header clicks arrive with index -1 and are ignored. A double click on a cell
    ''' switches to the data tab, whose change handler opens the row.
    ''' </summary>
    Private Sub DgvMstAllowance_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstAllowance.CellDoubleClick
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then
            Exit Sub
        End If

        If DgvMstAllowance.CurrentRow Is Nothing Then
            Exit Sub
        Else
            ftabMain.SelectedIndex = 1
        End If

    End Sub
    ''' <summary>
    ''' MyBase.New runs first so the inherited form is built before InitializeComponent places this
    ''' screen's controls.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Stores what the worker reports; setting finish to True ends the wait in
    ''' uiMstAllowance_OpenRowMaster.
    ''' </summary>
    Public Sub receiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        mdataset = mds
        finish = mfinish
        worker = mworker
    End Sub

    ''' <summary>
    ''' Fetches the record's header through clsThread_OpenRowAllowance on a worker thread, waits until
    ''' receiveThread reports it, and loads it into tbl_MstAllowance_Temp as the unchanged state.
    ''' </summary>
    Private Function uiMstAllowance_OpenRowMaster(ByVal id As String, ByVal dbConn As OleDb.OleDbConnection) As Boolean
        ' The dataset and flag are reset before the thread starts, so a finish left True by an
        ' earlier open cannot end this wait early.
        mdataset = New DataSet
        finish = False
        objThreadClass = New clsThread_OpenRowAllowance(id, mdataset, ServiceUrl, Me, _CHANNEL, proxy, proxyip, proxyport, UserName, UserPassword)
        objNewThread = New System.Threading.Thread(AddressOf objThreadClass.StartThreadOpenRowMaster)
        objNewThread.Start()
        ' Polling every 10 ms while calling Application.DoEvents keeps the window and the loading
        ' form painting; other queued UI events, clicks included, are processed during the wait.
        While Not finish
            Application.DoEvents()
            System.Threading.Thread.Sleep(10)
        End While
        ' An empty result becomes an exception, which uiMstAllowance_OpenRow shows to the user.
        If mdataset Is Nothing OrElse mdataset.Tables.Count = 0 Then
            Throw New Exception("Cannot open record " & id)
        End If
        ' The fetched header replaces the edited copy and is accepted so it counts as unchanged;
        ' its size becomes the new baseline.
        tbl_MstAllowance_Temp.Clear()
        tbl_MstAllowance_Temp.Merge(mdataset.Tables(0))
        tbl_MstAllowance_Temp.AcceptChanges()
        tbl_MstAllowance_Temp_Size = clsUtil.GetDataTableSize(tbl_MstAllowance_Temp)
        Return True
    End Function

    ''' <summary>
    ''' Enables the pager and sets its move buttons from bnpage and bntotalPages. Example: page 1 of
    ''' 5 disables First and Previous and enables Next and Last; page 5 of 5 disables Next and Last
    ''' and enables First and Previous.
    ''' </summary>
    Private Function FormatToolbarList() As Boolean

        bnList.Visible = True
        bnpage.Enabled = True
        bntotalPages.Enabled = True
        bnRefresh.Enabled = True

        ' A page of 0 is shown as 1.
        If bnList.Items("bnpage").Text = 0 Then
            bnList.Items("bnpage").Text = 1
        End If
        '
        ' terhingga set disabled button paging untu next ketika page paling terakhir
        ' sehingga cursor tidak akan melanjutkan proses paging load data
        If CInt(bntotalPages.Text) = CInt(bnpage.Text) Then
            bnMoveLastItem.Enabled = False
            bnMoveNextItem.Enabled = False
            bnMoveLastItem.Enabled = False
        Else
            bnMoveLastItem.Enabled = True
            bnMoveNextItem.Enabled = True
            bnMoveLastItem.Enabled = True
        End If

        '============================
        If (CInt(bnpage.Text) > 1) Then

            bnMovePreviousItem.Enabled = True
            bnMoveFirstItem.Enabled = True

        Else

            bnMovePreviousItem.Enabled = False
            bnMoveFirstItem.Enabled = False

        End If

    End Function

    Private Sub bnMoveNextItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveNextItem.Click

        ' The button is disabled while the page loads; the Finally re-enables it on every exit,
        ' Exit Sub included.
        bnMoveNextItem.Enabled = False

        Try

            ' ekseptks disabled button paging movenextitem
            If CInt(bnpage.Text) >= CInt(bntotalPages.Text) Then
                Exit Sub
            End If

            ' Example: on page 2 of 5 this loads page 3; on page 5 of 5 the check above returns
            ' before anything loads.
            bnpage.Text = CInt(bnpage.Text) + 1
            uiMstAllowance_Retrieve()

        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally

            bnMoveNextItem.Enabled = True

        End Try

    End Sub

    Private Sub bnMovePreviousItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMovePreviousItem.Click

        bnMovePreviousItem.Enabled = False

        Try

            ' menghandel exception ketika page kosong (0 row) disabled button paging move previous
            If CInt(bnpage.Text) <= 1 Then
                Exit Sub
            End If

            ' Page 1 is the floor; from page 3 this loads page 2.
            bnpage.Text = CInt(bnpage.Text) - 1
            uiMstAllowance_Retrieve()

        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally

            bnMovePreviousItem.Enabled = True

        End Try


    End Sub

    ''' <summary>
    ''' Jumps to the page count shown in bntotalPages and reloads; unlike Next and Previous,
    ''' exceptions here are swallowed without a message.
    ''' </summary>
    Private Sub bnMoveLastItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveLastItem.Click

        bnMoveLastItem.Enabled = False

        Try

            bnpage.Text = CInt(bntotalPages.Text)
            uiMstAllowance_Retrieve()

        Catch ex As Exception

        Finally

            bnMoveLastItem.Enabled = True

        End Try


    End Sub

    ''' <summary>
    ''' Resets to page 1 and reloads; errors are swallowed without a message.
    ''' </summary>
    Private Sub bnMoveFirstItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveFirstItem.Click
        bnMoveFirstItem.Enabled = False
        Try

            ' set pada posisi page awal
            bnpage.Text = 1
            uiMstAllowance_Retrieve()
        Catch ex As Exception

        Finally
            bnMoveFirstItem.Enabled = True
        End Try
    End Sub

    'click button refresh untuk load data ke datagrid
    Private Sub bnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnRefresh.Click
        ' Reloads the current page with the current filter.
        uiMstAllowance_Retrieve()
    End Sub

    Private Sub PnlDfFooter_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PnlDfFooter.Paint

    End Sub
End Class
