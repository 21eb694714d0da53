Option Strict Off
Imports System.ComponentModel
Imports System.Data.OleDb
Imports ADM03MSTTRAINING.clsDataset
Imports ADM03MSTTRAINING.clsUtil
Imports ADM03MSTTRAINING.clsSystem
Imports System.Windows.Forms
''' <summary>
''' Windows Forms screen built on uiBase for one header record with its detail rows. Tab 0 shows a
''' paged, read-only list, and tab 1 edits a single header in bound text boxes plus a grid of detail
''' rows. Each toolbar override sets the wait cursor, runs the matching private uiMstGroupSchema_
''' method and then returns the base class result.
''' </summary>
Public Class uiMstGroupSchema
    Inherits uiBase
    ''' <summary>
    ''' Used as the caption of every message box this screen shows.
    ''' </summary>
    Const mUiName As String = "Master Employee Type"           'UBah sesuai dengan nama modul/menu masing-masing
    Const SHOW_SAVE_CONFIRMATION As Boolean = True      'Ubah jika ingin men-disable tampilan konfirmasi 'Do you want to save ?'
#Region " WINDOWS FORM DESIGNER CODE "
    ''' <summary>
    ''' Flips the search panel's visibility first, then sets FILTER_QUERY_MODE and the toolbar
    ''' button's check state from the new visibility, so all three always agree after each click.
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
#Region "Event Handles"
    'Standart Events that must be defined by each user:
    Private Event FormBeforeOpenRow(ByRef id As Object)     'Sebelum
    ''' <summary>
    ''' Raised by OpenRow after the master and detail have been loaded, even if loading failed and
    ''' the error was shown.
    ''' </summary>
    Private Event FormAfterOpenRow(ByRef id As Object)     'Sebelum
    ''' <summary>
    ''' Raised at the start of Save with a fresh, empty object, before the header id has been read
    ''' from the edit buffer.
    ''' </summary>
    Private Event FormBeforeSave(ByRef id As Object)
    ''' <summary>
    ''' Raised at the end of every Save call with the header id and one of SaveSuccess, SaveError or
    ''' Nochanges.
    ''' </summary>
    Private Event FormAfterSave(ByRef id As Object, ByVal result As FormSaveResult)
    ''' <summary>
    ''' Raised at the top of NewData, before the edit buffer and the detail table are cleared.
    ''' </summary>
    Private Event FormBeforeNew()
    ''' <summary>
    ''' Raised before the delete prompt, so it fires even when the user then answers No or no row is
    ''' selected.
    ''' </summary>
    Private Event FormBeforeDelete(ByRef id As Object)
    ''' <summary>
    ''' Raised after the delete attempt, whatever its outcome.
    ''' </summary>
    Private Event FormAfterDelete(ByRef id As Object)
#End Region 'Event Handles

#Region "Toolbars Events"
    ''' <summary>
    ''' Starts a new record. From the list tab it only switches to the edit tab; from the edit tab
    ''' it first offers to save pending changes.
    ''' </summary>
    Public Overrides Function btnNew_Click() As Boolean
        Dim bolcancelnewdialog As Boolean
        Me.Cursor = Cursors.WaitCursor

        ' Selecting tab 1 fires ftabMain_SelectedIndexChanged, which opens the current list row or
        ' starts a new record; NewData below then replaces that with a blank record.
        If ftabMain.SelectedIndex = 0 Then
            ftabMain.SelectedIndex = 1
        Else
            Dim msgtext As String = "Data has been changed. " & vbNewLine & "Save data changes ?"
            ' ConfirmSaveBeforeMove returns False only when the user picks Cancel, so Cancel
            ' leaves the current record untouched.
            bolcancelnewdialog = uiMstGroupSchema_ConfirmSaveBeforeMove(msgtext)
            If bolcancelnewdialog = False Then
                Me.Cursor = Cursors.Arrow
                Exit Function
            End If
        End If
        ' Add Row stays disabled while a new, unsaved header is on screen; btnSave_Click enables
        ' it again.
        tbtnRowAdd.Enabled = False
        uiMstGroupSchema_NewData()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNew_Click()
    End Function
    ''' <summary>
    ''' Reloads the current list page using the search panel's filter.
    ''' </summary>
    Public Overrides Function btnLoad_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstGroupSchema_Retrieve()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLoad_Click()
    End Function
    Public Overrides Function btnSave_Click() As Boolean
        ' FormError returns True when validation fails. In that case the click ends here, nothing
        ' is saved, and Add Row keeps its current state.
        If uiMstGroupSchema_FormError() Then
            Return True
        End If
        ' Add Row is enabled before the save runs, so it stays enabled even if the save then
        ' fails.
        tbtnRowAdd.Enabled = True
        Me.Cursor = Cursors.WaitCursor
        uiMstGroupSchema_Save()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnSave_Click()
    End Function
    Public Overrides Function btnPrint_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstGroupSchema_Print()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrint_Click()
    End Function
    Public Overrides Function btnDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstGroupSchema_Delete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnDel_Click()
    End Function
    ''' <summary>
    ''' Adds one blank detail row and disables Add Row, so only one new row can be added per save.
    ''' </summary>
    Public Overrides Function btnRowAdd_Click() As Boolean
        tbtnRowAdd.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        uiMstGroupSchema_RowDetilAdd()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function
    ''' <summary>
    ''' Removes the selected detail row from the grid; the removal goes to the database only when
    ''' the record is saved.
    ''' </summary>
    Public Overrides Function btnRowDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstGroupSchema_RowDetilDelete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function
    ''' <summary>
    ''' The four record-move buttons share one pattern. On the edit tab each asks to save first; on
    ''' the list tab each just moves the list selection.
    ''' </summary>
    Public Overrides Function btnFirst_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstGroupSchema_First()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function
    Public Overrides Function btnPrev_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstGroupSchema_Prev()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrev_Click()
    End Function
    Public Overrides Function btnNext_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstGroupSchema_Next()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNext_Click()
    End Function
    Public Overrides Function btnLast_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstGroupSchema_Last()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLast_Click()
    End Function

#End Region 'Toolbar Events
#End Region


    ''' <summary>
    ''' Mirrors the search panel's visibility, as set in btnQuery_Click.
    ''' </summary>
    Private FILTER_QUERY_MODE As Boolean
    ''' <summary>
    ''' When True, record moves on the edit tab skip the save prompt.
    ''' </summary>
    Private DATA_ISLOCKED As Boolean
    ''' <summary>
    ''' Marks the name text box with an error icon when validation fails.
    ''' </summary>
    Private objFormError As New ErrorProvider
    ''' <summary>
    ''' Size of the edit buffer from clsUtil.GetDataTableSize, recorded after each new or opened
    ''' record. ConfirmSaveBeforeMove compares against it to spot edits.
    ''' </summary>
    Private tbl_MstGroupSchema_Temp_Size As Long
    ''' <summary>
    ''' Size of the detail table at the moment NewData last set it up, compared in
    ''' ConfirmSaveBeforeMove.
    ''' </summary>
    Private tbl_MstGroupSchemadetail_Size As Long
    ''' <summary>
    ''' Component lookup rows, filled at Load and used as the item source of the detail grid's
    ''' component combo column.
    ''' </summary>
    Private tbl_Component As New DataTable
    ''' <summary>
    ''' Rows of the current list page. It is also the DataSource of the list grid, so the grid and
    ''' this table share one row order through DefaultView.
    ''' </summary>
    Private tbl_MstGroupSchema As DataTable = CreateTblMstGroupSchema()
    ''' <summary>
    ''' One-row edit buffer for the open header. The header text boxes bind to it in BindingStart,
    ''' and Save sends its changes.
    ''' </summary>
    Private tbl_MstGroupSchema_Temp As DataTable = CreateTblMstGroupSchema()
    ''' <summary>
    ''' Detail rows of the open header. NewData and OpenRowDetil replace the instance, so each of
    ''' them reassigns the detail grid's DataSource.
    ''' </summary>
    Private tbl_MstGroupSchemadetail As DataTable = CreateTblMstGroupSchemadetail()
    ''' <summary>
    ''' Web service proxy used to save, delete and load detail rows; its Url is set in the Load
    ''' handler.
    ''' </summary>
    Friend wsDataset As New wsHRMS.wsHRMS02
    Public WithEvents fLoadingIndicator As New frmLoading
    ''' <summary>
    ''' Rows per page. It is read from the "page" setting at Load and from the bnrow box in
    ''' Retrieve, and is also the divisor for the page count.
    ''' </summary>
    Friend Page As Integer
    Private bolcancelnewdialog As Boolean = True
    Private bolconfirmsavebeforemove As Boolean = True
    Private objNewThread As System.Threading.Thread
    Private mdataset As DataSet
    Private worker As Boolean = True
    Private finish As Boolean = False
    Private _PROGID As String = ""
    Private _SESSIONID As String = ""
    ''' <summary>
    ''' Overwritten from the host parameters at Load when a Browser is present.
    ''' </summary>
    Private _Company As String = "BR"
    ''' <summary>
    ''' Passed to DataFillPage with every list query.
    ''' </summary>
    Private _CHANNEL As String = "BR"
    ''' <summary>
    ''' Decides whether the company search check box is enabled.
    ''' </summary>
    Private _Company_CANBE_CHANGED As Boolean = False
    ''' <summary>
    ''' Decides whether the company search combo box is enabled.
    ''' </summary>
    Private _Company_CANBE_BROWSED As Boolean = False

    ''' <summary>
    ''' Rebuilds the list grid's columns and makes the grid a read-only, full-row selection list. It
    ''' also disables Refresh, Print Preview and Print.
    ''' </summary>
    Private Function FormatDgvMstGroupSchema(ByRef objDgv As DataGridView) As Boolean

        Dim objDgvColHidden As DataGridViewColumn = CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "GroupSchema_modifydate", "GroupSchema_modifydate", "GroupSchema_modifydate", 100)
        objDgv.Columns.Clear()
        With objDgv.Columns
            ' DeleteRow and OpenRow read the "GroupSchema_id" cell by column name, so that
            ' column's name must not change.
            .AddRange( _
                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "GroupSchema_id", "ID", "GroupSchema_id", 100), _
                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "GroupSchema_name", "Name", "GroupSchema_name", 100), _
                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "GroupSchema_createby", "Create By", "GroupSchema_createby", 100), _
                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "GroupSchema_createdate", "Create Date", "GroupSchema_createdate", 100), _
                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "GroupSchema_modifyby", "Modify By", "GroupSchema_modifyby", 100), _
                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "GroupSchema_modifydate", "Modify Date", "GroupSchema_modifydate", 100) _
        )
        End With
        Dim columnItem As DataGridViewColumn
        With objDgv
            'KONFIGURASI UMUM UNTUK DATAGRID
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeRows = False
            ' With auto-generation off, only the columns listed above appear, even though the
            ' bound table also carries other columns such as "rows".
            .AutoGenerateColumns = False
            ' The list is for browsing only; editing happens on tab 1.
            .ReadOnly = True
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
        End With

        tbtnRefresh.Enabled = False
        tbtnPrintPreview.Enabled = False
        tbtnPrint.Enabled = False

    End Function
    ''' <summary>
    ''' Rebuilds the detail grid's columns. The component column is a combo box whose items are
    ''' bound in the Load handler after this runs.
    ''' </summary>
    Private Function FormatDgvMstGroupSchemadetail(ByRef objDgv As DataGridView) As Boolean
        'KONFIGURASI KOLOM DATAGRID
        objDgv.Columns.Clear()
        With objDgv.Columns
            ' The detail rows are read by the column name "GroupSchema_id", so the Columns lookup
            ' further down depends on that name.
            .AddRange( _
                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "groupschemadetil_id", "ID", "groupschemadetil_id", _
                                         100), _
                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "GroupSchema_id", "GroupSchema_id", "GroupSchema_id", _
                                         100), _
                CreateDataGridViewColumn(New DataGridViewComboBoxColumn, "component_id", "Component", "component_id", _
                                         100), _
                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "groupschemadetil_amount", "Amount", "groupschemadetil_amount", _
                                         100) _
)
        End With

        objDgv.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' Users cannot add rows directly in the grid; rows come only from Add Row, which calls
        ' AddNew on the binding context.
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False

        'sembunyikan kolom GroupSchema_id karena digunakan hanya sebagai acuan saat save
        objDgv.Columns("GroupSchema_id").Visible = False

    End Function
    ''' <summary>
    ''' Sets toolbar captions, layout and grid columns once at Load. It must run before the
    ''' component combo binding, which targets a column created here.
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

        ' AnchorStyles values are separate bits, so adding the four gives the same result as
        ' Or-ing them: the tab control stretches on all sides with the form.
        ftabMain.Anchor = AnchorStyles.Bottom
        ftabMain.Anchor += AnchorStyles.Top
        ftabMain.Anchor += AnchorStyles.Right
        ftabMain.Anchor += AnchorStyles.Left

        ' Same four-side anchoring for the inner tab control.
        ftabDataDetil.Anchor = AnchorStyles.Bottom
        ftabDataDetil.Anchor += AnchorStyles.Top
        ftabDataDetil.Anchor += AnchorStyles.Right
        ftabDataDetil.Anchor += AnchorStyles.Left
        ftabMain.TabPages(1).BackColor = Color.Gainsboro
        ' The search panel docks at the top and starts hidden; the main panel and the list grid
        ' fill the rest.
        PnlDfSearch.Dock = DockStyle.Top
        PnlDfSearch.Visible = False
        PnlDfMain.Dock = DockStyle.Fill
        DgvMstGroupSchema.Dock = DockStyle.Fill
        ' Both grids get their fixed columns here.
        FormatDgvMstGroupSchema(DgvMstGroupSchema)
        FormatDgvMstGroupSchemadetail(DgvMstGroupSchemadetail)

        tbtnRowAdd.Visible = True
        tbtnRowDel.Visible = True
        ToolStripSeparator4.Visible = True

    End Function
#Region "Bussiness Rules"
    ''' <summary>
    ''' Removes every header text box binding. This lets BindingStart add them again without binding
    ''' the same Text property twice, which WinForms rejects with an exception.
    ''' </summary>
    Private Function BindingStop() As Boolean
        obj_GroupSchema_id.DataBindings.Clear()
        obj_GroupSchema_name.DataBindings.Clear()
        obj_GroupSchema_description.DataBindings.Clear()
        obj_GroupSchema_createby.DataBindings.Clear()
        obj_GroupSchema_createdate.DataBindings.Clear()
        obj_GroupSchema_modifyby.DataBindings.Clear()
        obj_GroupSchema_modifydate.DataBindings.Clear()
        Return True
    End Function
    ''' <summary>
    ''' Binds each header text box's Text to the matching edit buffer column. It must follow
    ''' BindingStop, as it does in the Load handler and in OpenRowMaster.
    ''' </summary>
    Private Function BindingStart() As Boolean
        obj_GroupSchema_id.DataBindings.Add(New Binding("Text", tbl_MstGroupSchema_Temp, "GroupSchema_id"))
        obj_GroupSchema_name.DataBindings.Add(New Binding("Text", tbl_MstGroupSchema_Temp, "GroupSchema_name"))
        obj_GroupSchema_description.DataBindings.Add(New Binding("Text", tbl_MstGroupSchema_Temp, "GroupSchema_description"))
        obj_GroupSchema_createby.DataBindings.Add(New Binding("Text", tbl_MstGroupSchema_Temp, "GroupSchema_createby"))
        obj_GroupSchema_createdate.DataBindings.Add(New Binding("Text", tbl_MstGroupSchema_Temp, "GroupSchema_createdate"))
        obj_GroupSchema_modifyby.DataBindings.Add(New Binding("Text", tbl_MstGroupSchema_Temp, "GroupSchema_modifyby"))
        obj_GroupSchema_modifydate.DataBindings.Add(New Binding("Text", tbl_MstGroupSchema_Temp, "GroupSchema_modifydate"))
        Return True
    End Function
    ''' <summary>
    ''' Prepares a blank header and an empty detail table and records their sizes, so an untouched
    ''' new record counts as unchanged.
    ''' </summary>
    Private Function uiMstGroupSchema_NewData() As Boolean
        RaiseEvent FormBeforeNew()
        tbl_MstGroupSchema_Temp.Clear()
        objFormError.Clear()
        tbtnRowAdd.Enabled = False
        tbtnRowDel.Enabled = False

        'Unbound Temporary datagridview
        tbl_MstGroupSchemadetail.Clear()
        ' A fresh table instance drops any column settings and rows left over from the previously
        ' opened record.
        tbl_MstGroupSchemadetail = CreateTblMstGroupSchemadetail()
        'Set Default Value and Primary Key
        tbl_MstGroupSchemadetail.Columns("GroupSchema_id").DefaultValue = 0
        tbl_MstGroupSchemadetail.Columns("groupschemadetil_id").DefaultValue = System.DBNull.Value
        tbl_MstGroupSchemadetail.Columns("groupschemadetil_id").AutoIncrement = True
        ' Local ids count from 10 in steps of 10. For example, the first Add Row gives 10, the
        ' next 20 and the next 30.
        tbl_MstGroupSchemadetail.Columns("groupschemadetil_id").AutoIncrementSeed = 10
        tbl_MstGroupSchemadetail.Columns("groupschemadetil_id").AutoIncrementStep = 10

        DgvMstGroupSchemadetail.DataSource = tbl_MstGroupSchemadetail

        ' Commits any pending text box edit, so it is not carried into the row that AddNew
        ' creates.
        Me.BindingContext(tbl_MstGroupSchema_Temp).EndCurrentEdit()
        Try
            ' Appends the single blank row that the bound text boxes then show.
            Me.BindingContext(tbl_MstGroupSchema_Temp).AddNew()
            Me.BindingContext(tbl_MstGroupSchema_Temp).EndCurrentEdit()
            Me.BindingContext(tbl_MstGroupSchemadetail).EndCurrentEdit()
            ' The sizes are recorded after the blank row exists, so ConfirmSaveBeforeMove sees no
            ' change until the user types.
            tbl_MstGroupSchema_Temp_Size = clsUtil.GetDataTableSize(tbl_MstGroupSchema_Temp)
            tbl_MstGroupSchemadetail_Size = clsUtil.GetDataTableSize(tbl_MstGroupSchemadetail)
        Catch ex As Exception
            ' Only the exception's Source is shown, not its message.
            MessageBox.Show(ex.Source)
        End Try
    End Function

    ''' <summary>
    ''' Builds a filter string from the search panel, fetches one page into tbl_MstGroupSchema,
    ''' computes the total page count and refreshes the pager buttons.
    ''' </summary>
    Private Function uiMstGroupSchema_Retrieve() As Boolean
        Dim rows As Integer
        Dim strcategories As String = ""
        Dim indx As Integer = 0
        Dim strsasaran As String = ""   'Tanpa kriteria
        Dim strquery As String = ""
        Dim strSelected As String = ""
        Dim stroperand As String = ""

        ' With Option Strict Off the selected item converts to String, and Nothing when no item is
        ' selected.
        strSelected = cboCategories.SelectedItem

        strsasaran = stroperand

        ' Cleared before the page-size check, so an invalid page size leaves the list empty.
        tbl_MstGroupSchema.Clear()
        Try

            ' bnrow holds the page size. Zero or less stops here; non-numeric text throws into the
            ' catch below.
            Page = CInt(bnrow.Text)
            If Page <= 0 Then
                Exit Function
            End If


            ' The filter is applied only when the check box is ticked. "ID" builds an exact
            ' condition and "NAME" a LIKE condition, both from txtSearchID.
            If chkCategories.Checked Then
                If strSelected = "ID" Then
                    strquery = RefParser("groupschema_id", txtSearchID)
                    ' stroperand starts empty, so the first condition is just wrapped in
                    ' parentheses and any later one is joined with AND.
                    If stroperand = "" Then
                        stroperand = " (" & strquery & ") "
                    Else
                        stroperand = stroperand & " AND  (" & strquery & ") "
                    End If
                End If
                If strSelected = "NAME" Then
                    strquery = RefParserLike("groupschema_name", txtSearchID)
                    If stroperand = "" Then
                        stroperand = " (" & strquery & ") "
                    Else
                        stroperand = stroperand & " AND  (" & strquery & ") "
                    End If
                End If


            End If

            strsasaran = stroperand

            ' Uses the filter, the page number from bnpage, the page size and _CHANNEL.
            Call DataFillPage(tbl_MstGroupSchema, "gcMstGroupSchema_SelectWS", strsasaran, CInt(bnpage.Text), Page, _CHANNEL)
            If tbl_MstGroupSchema.Rows.Count > 0 Then
                ' The total row count comes from the "rows" column of the first returned row. An
                ' empty page leaves rows at 0, so the total becomes 0.
                rows = tbl_MstGroupSchema.Rows(0)("rows")
            End If

            DgvMstGroupSchema.DataSource = tbl_MstGroupSchema
            ' Rounds up. For example, 25 rows at 10 per page gives 25 Mod 10 = 5 > 0, so
            ' Floor(2.5) + 1 = 3 pages, while 20 rows gives exactly 2.
            bntotalPages.Text = IIf(rows Mod Page > 0, Math.Floor(rows / Page) + 1, rows / Page)
            ' Runs after the total page count is set, because FormatToolbarList compares it with
            ' the current page.
            Call FormatToolbarList()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Collects header and detail changes into one DataSet, sends them to the web service, merges
    ''' the returned header back into the edit buffer and the list, then reloads the detail rows.
    ''' </summary>
    Private Function uiMstGroupSchema_Save() As Boolean
        Dim dbConn As New OleDbConnection(DSN)
        Dim dbTrans As OleDbTransaction
        Dim Changes As DataSet
        Dim GroupSchema_id As New Object
        Dim I As Integer = 0
        Dim result As FormSaveResult

        Changes = New DataSet
        Me.Cursor = Cursors.WaitCursor


        RaiseEvent FormBeforeSave(GroupSchema_id)

        'end concurrency
        Me.BindingContext(tbl_MstGroupSchema_Temp).EndCurrentEdit()

        ' GetChanges returns Nothing when the edit buffer has no added, modified or deleted rows.
        Dim tbl_MstGroupSchema_Temp_Changes As DataTable = tbl_MstGroupSchema_Temp.GetChanges

        ' Ending the grid's cell edit and then the binding edit puts a cell that is still being
        ' typed into the detail table before its changes are read.
        DgvMstGroupSchemadetail.EndEdit()
        Me.BindingContext(tbl_MstGroupSchemadetail).EndCurrentEdit()

        Dim tbl_MstGroupSchemadetail_Changes As DataTable = tbl_MstGroupSchemadetail.GetChanges


        If Not tbl_MstGroupSchema_Temp_Changes Is Nothing Or Not tbl_MstGroupSchemadetail_Changes Is Nothing Then
            'jika ada masterdata berubah lakukan proses
            Try
                ' The row state is captured before AcceptChanges resets it, because it decides
                ' below whether the list gets a new row or a replaced one.
                Dim MasterDataState As DataRowState = tbl_MstGroupSchema_Temp.Rows(0).RowState
                GroupSchema_id = tbl_MstGroupSchema_Temp.Rows(0)("GroupSchema_id")
                'Save Master
                If Not tbl_MstGroupSchema_Temp_Changes Is Nothing Then
                    ' The service and the merge below find the tables by name:
                    ' "tbl_GroupSchema_Temp" for the header and "tbl_GroupSchemaDetil_Temp" for
                    ' the details.
                    Changes.Tables.Add(tbl_MstGroupSchema_Temp_Changes)
                    Changes.Tables(Changes.Tables.Count - 1).TableName = "tbl_GroupSchema_Temp"
                End If

                'Save Detil
                If Not tbl_MstGroupSchemadetail_Changes Is Nothing Then
                    ' Only rows in the Added state get the header id; modified and deleted rows
                    ' keep the header id they were loaded with.
                    For I = 0 To tbl_MstGroupSchemadetail.Rows.Count - 1
                        If tbl_MstGroupSchemadetail.Rows(I).RowState = DataRowState.Added Then
                            tbl_MstGroupSchemadetail.Rows(I)("GroupSchema_id") = GroupSchema_id
                        End If
                    Next
                    Changes.Tables.Add(tbl_MstGroupSchemadetail_Changes)
                    Changes.Tables(Changes.Tables.Count - 1).TableName = "tbl_GroupSchemaDetil_Temp"
                End If

                ' A False result is turned into an exception, so it reaches the catch and is
                ' reported as SaveError like any other failure.
                Dim bolresult As Boolean = wsDataset.uiMstGroupSchema_Save(Changes, GroupSchema_id, UserName)
                If bolresult = False Then Throw New Exception("Cannot Save Data")

                'Merge data
                If Not tbl_MstGroupSchema_Temp_Changes Is Nothing Then
                    ' The edit buffer is replaced by the header table from Changes, then accepted,
                    ' so a later GetChanges on it returns Nothing.
                    tbl_MstGroupSchema_Temp.Clear()
                    tbl_MstGroupSchema_Temp.Merge(Changes.Tables("tbl_GroupSchema_Temp"))
                    tbl_MstGroupSchema_Temp.AcceptChanges()
                End If


                ' A new header is merged into the list page. Setting the position to Count moves
                ' the binding manager to the last row.
                If MasterDataState = DataRowState.Added Then
                    tbl_MstGroupSchema.Merge(tbl_MstGroupSchema_Temp)
                    Me.BindingContext(tbl_MstGroupSchema).Position = Me.BindingContext(tbl_MstGroupSchema).Count
                End If
                ' The list row at the current binding position is removed through DefaultView,
                ' which follows the grid's order, then the updated copy is merged in. As a result,
                ' the edited record moves to the end of the list.
                If MasterDataState = DataRowState.Modified Then
                    Dim pos As Integer = Me.BindingContext(tbl_MstGroupSchema).Position
                    tbl_MstGroupSchema.Rows.Remove(tbl_MstGroupSchema.DefaultView(pos).Row)
                    tbl_MstGroupSchema.Merge(tbl_MstGroupSchema_Temp)
                    Me.BindingContext(tbl_MstGroupSchema).Position = Me.BindingContext(tbl_MstGroupSchema).Count
                End If
                result = FormSaveResult.SaveSuccess
                If True Then
                    MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                'refresh open row detail (a new header has its id from the save)
                GroupSchema_id = tbl_MstGroupSchema_Temp.Rows(0)("GroupSchema_id")
                ' Reloads details when the grid shows rows or details were changed, so locally
                ' numbered rows (10, 20, ...) are replaced by the stored ones.
                If DgvMstGroupSchemadetail.Rows.Count > 0 Or Not tbl_MstGroupSchemadetail_Changes Is Nothing Then
                    uiMstGroupSchema_OpenRowDetil(GroupSchema_id, dbConn)
                End If

            Catch ex As Exception
                ' The catch shows the error and still falls through to FormAfterSave with
                ' SaveError.
                result = FormSaveResult.SaveError
                MessageBox.Show("Data Cannot Be Saved" & vbNewLine & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally

            End Try
        Else
            ' Nothing was pending, so no service call is made.
            result = FormSaveResult.Nochanges
            If True Then
                MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If

        ' Raised on every path, with the id read before or after the save depending on how far it
        ' got.
        RaiseEvent FormAfterSave(GroupSchema_id, result)
        Me.Cursor = Cursors.Arrow
    End Function

    ''' <summary>
    ''' Writes header rows straight to the database through stored procedures inside the given
    ''' transaction. The adapter runs the insert command for Added rows and the update command for
    ''' Modified rows.
    ''' </summary>
    Private Function uiMstGroupSchema_SaveMaster(ByRef dbConn As OleDbConnection, ByRef dbTrans As OleDbTransaction, _
                ByRef GroupSchema_id As Object, objTbl As DataTable, MasterDataState As DataRowState) As Boolean

        Dim dbInsert As New OleDbCommand("gcMstGroupSchema_Insert", dbConn)
        dbInsert.CommandType = CommandType.StoredProcedure
        ' The fourth argument maps each parameter to a row column, so the adapter fills its value
        ' from the row it is writing.
        dbInsert.Parameters.Add(New OleDbParameter("@GroupSchema_id", OleDbType.VarWChar, 100, "GroupSchema_id"))
        dbInsert.Parameters.Add(New OleDbParameter("@GroupSchema_name", OleDbType.VarWChar, 50, "GroupSchema_name"))
        dbInsert.Parameters.Add(New OleDbParameter("@GroupSchema_description", OleDbType.VarWChar, 200, "GroupSchema_description"))
        dbInsert.Parameters.Add(New OleDbParameter("@GroupSchema_createby", OleDbType.VarWChar, 50, "GroupSchema_createby"))
        ' Date columns go as timestamps; the size argument has no effect for this fixed-size type.
        dbInsert.Parameters.Add(New OleDbParameter("@GroupSchema_createdate", OleDbType.DBTimeStamp, 8, "GroupSchema_createdate"))
        dbInsert.Parameters.Add(New OleDbParameter("@GroupSchema_modifyby", OleDbType.VarWChar, 50, "GroupSchema_modifyby"))
        dbInsert.Parameters.Add(New OleDbParameter("@GroupSchema_modifydate", OleDbType.DBTimeStamp, 8, "GroupSchema_modifydate"))

        Dim dbUpdate As New OleDbCommand("gcMstGroupSchema_Update", dbConn)
        dbUpdate.CommandType = CommandType.StoredProcedure
        dbUpdate.Parameters.Add(New OleDbParameter("@GroupSchema_id", OleDbType.VarWChar, 100, "GroupSchema_id"))
        dbUpdate.Parameters.Add(New OleDbParameter("@GroupSchema_name", OleDbType.VarWChar, 50, "GroupSchema_name"))
        dbUpdate.Parameters.Add(New OleDbParameter("@GroupSchema_description", OleDbType.VarWChar, 200, "GroupSchema_description"))
        dbUpdate.Parameters.Add(New OleDbParameter("@GroupSchema_createby", OleDbType.VarWChar, 50, "GroupSchema_createby"))
        dbUpdate.Parameters.Add(New OleDbParameter("@GroupSchema_createdate", OleDbType.DBTimeStamp, 8, "GroupSchema_createdate"))
        dbUpdate.Parameters.Add(New OleDbParameter("@GroupSchema_modifyby", OleDbType.VarWChar, 50, "GroupSchema_modifyby"))
        dbUpdate.Parameters.Add(New OleDbParameter("@GroupSchema_modifydate", OleDbType.DBTimeStamp, 8, "GroupSchema_modifydate"))

        ' Both commands join the caller's transaction, which must belong to the same connection
        ' given to the commands.
        dbInsert.Transaction = dbTrans
        dbUpdate.Transaction = dbTrans

        ' No DeleteCommand is set, so a Deleted row in objTbl makes Update throw, which ends up in
        ' the catch below.
        Dim dbDataAdapter As New OleDbDataAdapter
        dbDataAdapter.UpdateCommand = dbUpdate
        dbDataAdapter.InsertCommand = dbInsert

        Try
            dbDataAdapter.Update(objTbl)
            ' Returns the first row's id through the ByRef argument and copies the written rows
            ' into the edit buffer.
            GroupSchema_id = objTbl.Rows(0)("GroupSchema_id")
            tbl_MstGroupSchema_Temp.Clear()
            tbl_MstGroupSchema_Temp.Merge(objTbl)
        Catch ex As OleDbException
            ' Both catches rethrow with the method name in the text. Driver errors are labelled
            ' "OLE DB Error".
            Throw New Exception("Error Saving Data at Me.uiMstGroupSchema_SaveMaster(tbl_MstGroupSchema_Temp_Changes)" & vbNewLine & "OLE DB Error: " & ex.Message)
        Catch ex As Exception
            Throw New Exception("Error Saving Data at Me.uiMstGroupSchema_SaveMaster(tbl_MstGroupSchema_Temp_Changes)" & vbNewLine & ex.Message)
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Writes detail rows through insert, update and delete stored procedures inside the caller's
    ''' transaction. The adapter picks the command from each row's state.
    ''' </summary>
    Private Function uiMstGroupSchema_SaveDetil(ByRef dbConn As OleDbConnection, ByRef dbTrans As OleDbTransaction, _
                ByRef GroupSchema_id As Object, objTbl As DataTable, MasterDataState As DataRowState) As Boolean
        Dim dbInsert As New OleDbCommand("gcMstGroupSchemadetail_Insert", dbConn)
        dbInsert.CommandType = CommandType.StoredProcedure
        dbInsert.Parameters.Add(New OleDbParameter("@GroupSchemadetail_id", OleDbType.VarWChar, 100, "GroupSchemadetail_id"))
        ' This parameter has no source column; it gets one fixed value below, so every row written
        ' in this call carries the same header id.
        dbInsert.Parameters.Add(New OleDbParameter("@GroupSchema_id", OleDbType.VarWChar, 100))
        dbInsert.Parameters.Add(New OleDbParameter("@GroupSchemadetail_name", OleDbType.VarWChar, 50, "GroupSchemadetail_name"))
        dbInsert.Parameters.Add(New OleDbParameter("@GroupSchemadetail_description", OleDbType.VarWChar, 255, "GroupSchemadetail_description"))
        ' CStr turns the Object id into text for the VarWChar parameter.
        dbInsert.Parameters("@GroupSchema_id").Value = CStr(GroupSchema_id)

        Dim dbUpdate As New OleDbCommand("gcMstGroupSchemadetail_Update", dbConn)
        dbUpdate.CommandType = CommandType.StoredProcedure
        dbUpdate.Parameters.Add(New OleDbParameter("@GroupSchemadetail_id", OleDbType.VarWChar, 100, "GroupSchemadetail_id"))
        dbUpdate.Parameters.Add(New OleDbParameter("@GroupSchema_id", OleDbType.VarWChar, 100))
        dbUpdate.Parameters.Add(New OleDbParameter("@GroupSchemadetail_name", OleDbType.VarWChar, 50, "GroupSchemadetail_name"))
        dbUpdate.Parameters.Add(New OleDbParameter("@GroupSchemadetail_description", OleDbType.VarWChar, 255, "GroupSchemadetail_description"))
        dbUpdate.Parameters("@GroupSchema_id").Value = CStr(GroupSchema_id)

        Dim dbDelete As New OleDbCommand("gcMstGroupSchemadetail_Delete", dbConn)
        dbDelete.CommandType = CommandType.StoredProcedure
        dbDelete.Parameters.Add(New OleDbParameter("@GroupSchemadetail_id", OleDbType.VarWChar, 100, "GroupSchemadetail_id"))
        dbDelete.Parameters.Add(New OleDbParameter("@GroupSchema_id", OleDbType.VarWChar, 100))
        dbDelete.Parameters.Add(New OleDbParameter("@GroupSchemadetail_name", OleDbType.VarWChar, 50, "GroupSchemadetail_name"))
        dbDelete.Parameters.Add(New OleDbParameter("@GroupSchemadetail_description", OleDbType.VarWChar, 255, "GroupSchemadetail_description"))
        dbDelete.Parameters("@GroupSchema_id").Value = CStr(GroupSchema_id)

        dbInsert.Transaction = dbTrans
        dbUpdate.Transaction = dbTrans
        dbDelete.Transaction = dbTrans

        Dim dbDataAdapter As New OleDbDataAdapter
        dbDataAdapter.UpdateCommand = dbUpdate
        dbDataAdapter.InsertCommand = dbInsert
        ' With a DeleteCommand present, rows removed in the grid are deleted here too.
        dbDataAdapter.DeleteCommand = dbDelete

        Try
            ' Update opens and closes the connection itself only if it is closed; with a
            ' transaction it expects the caller to have opened it.
            dbDataAdapter.Update(objTbl)
        Catch ex As OleDbException
            Throw New Exception("Error Saving Data at Me.uiMstGroupSchema_SaveDetil(tbl_MstGroupSchemadetail_Changes)" & vbNewLine & "OLE DB Error: " & ex.Message)
        Catch ex As Exception
            Throw New Exception("Error Saving Data at Me.uiMstGroupSchema_SaveDetil(tbl_MstGroupSchemadetail_Changes)" & vbNewLine & ex.Message)
        End Try

        Return True

    End Function
    Private Function uiMstGroupSchema_Print() As Boolean
    End Function

    ''' <summary>
    ''' Asks for confirmation and deletes the list row that has focus. With no current row, nothing
    ''' is asked or deleted.
    ''' </summary>
    Private Function uiMstGroupSchema_Delete() As Boolean
        Dim bolresult As Boolean
        Dim selectedrowindex As Integer
        Dim strid As String = ""
        Dim stOpenResult As String = ""
        Dim GroupSchema_id As New Object
        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeDelete(GroupSchema_id)
        Me.Cursor = Cursors.WaitCursor
        If Not DgvMstGroupSchema.CurrentRow Is Nothing Then
            ' MessageBox.Show returns a DialogResult, kept here as text under Option Strict Off;
            ' only a Yes answer passes the check below.
            strid = MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If strid = vbYes Then
                uiMstGroupSchema_DeleteRow(DgvMstGroupSchema.CurrentRow.Index)
            End If
        End If
        RaiseEvent FormAfterDelete(GroupSchema_id)
        Me.Cursor = Cursors.Arrow
    End Function
    ''' <summary>
    ''' Deletes the header by id through the service, then picks which record to show before
    ''' removing the row from the list page.
    ''' </summary>
    Private Function uiMstGroupSchema_DeleteRow(ByVal rowIndex As Integer) As Boolean
        Dim selectedrowindex As Integer
        Dim strid As String = DgvMstGroupSchema.Rows(rowIndex).Cells("GroupSchema_id").Value

        Try

            ' The service's return value is not checked. Only an exception stops the list update,
            ' leaving the row in place.
            wsDataset.uiMstGroupSchema_DeleteRow(strid)
            If DgvMstGroupSchema.Rows.Count > 1 Then
                ' Deleting the first of several rows opens row 1 while indexes are still
                ' unchanged, then removes row 0.
                If rowIndex = 0 Then    'If the row is the first
                    selectedrowindex = rowIndex + 1
                    uiMstGroupSchema_OpenRow(selectedrowindex)
                    tbl_MstGroupSchema.Rows.Remove(tbl_MstGroupSchema.DefaultView(rowIndex).Row)
                ElseIf rowIndex = DgvMstGroupSchema.Rows.Count - 1 Then     'If the row is the last
                    selectedrowindex = rowIndex - 1
                    uiMstGroupSchema_OpenRow(selectedrowindex)
                    tbl_MstGroupSchema.Rows.Remove(tbl_MstGroupSchema.DefaultView(rowIndex).Row)
                Else                'If row is in between first and last
                    ' For a middle row the removal comes first, so the same index now holds the
                    ' following record. For example, deleting index 2 of 5 opens the former index
                    ' 3.
                    tbl_MstGroupSchema.Rows.Remove(tbl_MstGroupSchema.DefaultView(rowIndex).Row)
                    uiMstGroupSchema_OpenRow(rowIndex)
                End If

            Else 'if there is only one row in datagrid
                ' With only one row left, the edit buffer is cleared and the list ends up empty.
                tbl_MstGroupSchema_Temp.Clear() 'empty the master data
                tbl_MstGroupSchema.Rows.Remove(tbl_MstGroupSchema.DefaultView(rowIndex).Row)
            End If

        Catch ex As OleDbException
            MessageBox.Show(ex.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            'Catch exception for debug
            MessageBox.Show(ex.Message)
        Finally

        End Try


    End Function
    ''' <summary>
    ''' Loads the header and detail of the list row at rowIndex into the edit tab, with the loading
    ''' window shown during the load.
    ''' </summary>
    Private Function uiMstGroupSchema_OpenRow(ByVal rowIndex As Integer) As Boolean
        Dim dbConn As New OleDbConnection(DSN)
        ' The id comes from the grid cell named GroupSchema_id, so the index must be valid for the
        ' grid's current rows.
        Dim GroupSchema_id As String = DgvMstGroupSchema.Rows(rowIndex).Cells("GroupSchema_id").Value

        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeOpenRow(GroupSchema_id)

        fLoadingIndicator.Show()

        ' Any failure in either load is shown in a message box, and the loading window is still
        ' hidden in Finally.
        Try
            uiMstGroupSchema_OpenRowMaster(GroupSchema_id, dbConn)
            uiMstGroupSchema_OpenRowDetil(GroupSchema_id, dbConn)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Master Employee Type: uiMstGroupSchema_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            fLoadingIndicator.Hide()
        End Try

        RaiseEvent FormAfterOpenRow(GroupSchema_id)
        Me.Cursor = Cursors.Arrow
        Return True
    End Function
    ''' <summary>
    ''' Fills the edit buffer with the header whose id matches, via the select stored procedure and
    ''' a criteria string.
    ''' </summary>
    Private Function uiMstGroupSchema_OpenRowMaster(ByVal GroupSchema_id As String, ByVal dbConn As OleDbConnection) As Boolean
        Dim cmdSelect As New OleDbCommand("gcMstGroupSchema_Select", dbConn)
        Dim da As OleDbDataAdapter

        cmdSelect.Parameters.Add("@Criteria", OleDbType.VarChar)
        ' Single quotes are doubled inside the quoted value. For example, id AB'C becomes
        ' groupschema_id='AB''C'.
        cmdSelect.Parameters("@Criteria").Value = String.Format("groupschema_id='{0}'", Replace(GroupSchema_id, "'", "''"))
        cmdSelect.CommandType = CommandType.StoredProcedure
        ' Fill opens and closes the connection itself, so dbConn can be passed in closed.
        da = New OleDbDataAdapter(cmdSelect)

        tbl_MstGroupSchema_Temp.Clear()
        Try
            ' Bindings are removed during the fill and added again afterwards, so the text boxes
            ' pick up the newly loaded row.
            BindingStop()
            da.Fill(tbl_MstGroupSchema_Temp)
            BindingStart()
            ' Recorded after loading, so ConfirmSaveBeforeMove treats the loaded state as
            ' unchanged.
            tbl_MstGroupSchema_Temp_Size = clsUtil.GetDataTableSize(tbl_MstGroupSchema_Temp)
        Catch ex As Exception
            Throw New Exception("Master Group Schema: uiMstGroupSchema_OpenRowMaster()" & vbNewLine & ex.Message)
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Asks the web service for the detail rows of one header and makes the returned table the
    ''' detail table and the grid's source.
    ''' </summary>
    Private Function uiMstGroupSchema_OpenRowDetil(ByVal GroupSchema_id As String, ByVal dbConn As OleDbConnection) As Boolean

        Dim GroupSchemadetail As New DataSet
        fLoadingIndicator.SetMessage("Loading Open Data Master")
        fLoadingIndicator.Refresh()

        tbl_MstGroupSchemadetail.Clear()

        Try
            wsDataset.uiMstgroupschema_OpenRowDetil(GroupSchemadetail, GroupSchema_id)
            ' The returned table replaces the field, so this table's schema comes from the
            ' service.
            tbl_MstGroupSchemadetail = GroupSchemadetail.Tables("tbl_MstGroupSchemadetail")
            DgvMstGroupSchemadetail.DataSource = tbl_MstGroupSchemadetail


        Catch ex As Exception
            ' Rethrown with the method name, so OpenRow or Save show it in their own message box.
            Throw New Exception("Master Employee Type: uiMstGroupSchema_OpenRowDetil()" & vbNewLine & ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' AddNew on the detail table's binding manager appends a row with the column defaults.
    ''' </summary>
    Private Function uiMstGroupSchema_RowDetilAdd() As Boolean

        Me.BindingContext(tbl_MstGroupSchemadetail).AddNew()

    End Function

    ''' <summary>
    ''' Removes the current detail row from the grid; the underlying data row is marked deleted, so
    ''' Save sends it as a deletion.
    ''' </summary>
    Private Function uiMstGroupSchema_RowDetilDelete() As Boolean
        Try
            ' Reading item 0 throws when no cell is selected, and the catch then exits without
            ' removing anything.
            If DgvMstGroupSchemadetail.SelectedCells.Item(0) Is Nothing Then
                'do nothing
            End If
        Catch ex As Exception
            Exit Function
        End Try
        If Not DgvMstGroupSchemadetail.CurrentRow Is Nothing Then
            ' The grid's new-row placeholder cannot be removed, so it is skipped.
            If Not DgvMstGroupSchemadetail.CurrentRow.IsNewRow Then
                DgvMstGroupSchemadetail.Rows.Remove(DgvMstGroupSchemadetail.CurrentRow)
            End If
        End If

    End Function
    ''' <summary>
    ''' Moves the list selection to the first row. On the edit tab this also reloads the form after
    ''' the save prompt.
    ''' </summary>
    Private Function uiMstGroupSchema_First() As Boolean
        Dim msgtext As String = "Data has been changed. " & vbNewLine & "Save data changes before move to first record ?"

        If DgvMstGroupSchema.Rows.Count <= 0 Then
            'if there is no data to move
            Exit Function
        End If

        Dim bolresult As Boolean
        Dim ftabMainindex As Integer
        ftabMainindex = ftabMain.SelectedIndex
        ' Only the edit tab can hold unsaved edits, so the prompt is skipped on the list tab.
        If ftabMainindex = 1 Then
            If DATA_ISLOCKED Then
                bolresult = True
            Else
                bolresult = uiMstGroupSchema_ConfirmSaveBeforeMove(msgtext)
            End If
        Else
            bolresult = True
        End If
        If bolresult Then
            ' Setting the current cell moves the current row. Column 1 is a visible column of the
            ' list grid.
            DgvMstGroupSchema.CurrentCell = DgvMstGroupSchema.Item(1, 0)
            uiMstGroupSchema_RefreshPosition()

        End If

    End Function
    ''' <summary>
    ''' Moves one row up; on the first row nothing moves and nothing is reloaded.
    ''' </summary>
    Private Function uiMstGroupSchema_Prev() As Boolean
        Dim msgtext As String = "Data has been changed. " & vbNewLine & "Save data changes before move to previous record ?"

        If DgvMstGroupSchema.Rows.Count <= 0 Then
            'if there is no data to move
            Exit Function
        End If

        Dim bolresult As Boolean
        Dim ftabMainindex As Integer
        ftabMainindex = ftabMain.SelectedIndex
        If ftabMainindex = 1 Then
            If DATA_ISLOCKED Then
                bolresult = True
            Else
                bolresult = uiMstGroupSchema_ConfirmSaveBeforeMove(msgtext)
            End If
        Else
            bolresult = True
        End If
        If bolresult Then
            If DgvMstGroupSchema.CurrentCell.RowIndex > 0 Then
                DgvMstGroupSchema.CurrentCell = DgvMstGroupSchema.Item(1, DgvMstGroupSchema.CurrentCell.RowIndex - 1)
                uiMstGroupSchema_RefreshPosition()
            End If
        End If

    End Function
    ''' <summary>
    ''' Moves one row down; on the last row nothing moves.
    ''' </summary>
    Private Function uiMstGroupSchema_Next() As Boolean
        Dim msgtext As String = "Data has been changed. " & vbNewLine & "Save data changes before move to next record ?"

        If DgvMstGroupSchema.Rows.Count <= 0 Then
            'if there is no data to move
            Exit Function
        End If

        Dim bolresult As Boolean
        Dim ftabMainindex As Integer
        ftabMainindex = ftabMain.SelectedIndex
        If ftabMainindex = 1 Then
            If DATA_ISLOCKED Then
                bolresult = True
            Else
                bolresult = uiMstGroupSchema_ConfirmSaveBeforeMove(msgtext)
            End If
        Else
            bolresult = True
        End If
        If bolresult Then
            ' The last valid row index is Rows.Count - 1; the move stops there.
            If DgvMstGroupSchema.CurrentCell.RowIndex < DgvMstGroupSchema.Rows.Count - 1 Then
                DgvMstGroupSchema.CurrentCell = DgvMstGroupSchema.Item(1, DgvMstGroupSchema.CurrentCell.RowIndex + 1)
                uiMstGroupSchema_RefreshPosition()
            End If
        End If
    End Function
    ''' <summary>
    ''' Moves to the last row of the current list page, not of the whole result.
    ''' </summary>
    Private Function uiMstGroupSchema_Last() As Boolean

        Dim msgtext As String = "Data has been changed. " & vbNewLine & "Save data changes before move to next record ?"

        If DgvMstGroupSchema.Rows.Count <= 0 Then
            'if there is no data to move
            Exit Function
        End If

        Dim bolresult As Boolean
        Dim ftabMainindex As Integer
        ftabMainindex = ftabMain.SelectedIndex
        If ftabMainindex = 1 Then
            If DATA_ISLOCKED Then
                bolresult = True
            Else
                bolresult = uiMstGroupSchema_ConfirmSaveBeforeMove(msgtext)
            End If
        Else
            bolresult = True
        End If
        If bolresult Then
            DgvMstGroupSchema.CurrentCell = DgvMstGroupSchema.Item(1, DgvMstGroupSchema.Rows.Count - 1)
            uiMstGroupSchema_RefreshPosition()
        End If
    End Function
    ''' <summary>
    ''' Reloads the edit tab from the new current list row; on the list tab the moved selection is
    ''' enough.
    ''' </summary>
    Private Function uiMstGroupSchema_RefreshPosition() As Boolean
        Dim ftabMainindex As Integer
        ftabMainindex = ftabMain.SelectedIndex
        If ftabMainindex = 1 Then
            uiMstGroupSchema_OpenRow(DgvMstGroupSchema.CurrentRow.Index)
        End If
    End Function

    ''' <summary>
    ''' Returns True when the caller may leave the current record and False when the user cancels.
    ''' It offers to save when the header or detail looks edited.
    ''' </summary>
    Private Function uiMstGroupSchema_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean
        Dim dbConn As New OleDbConnection(DSN)
        Dim dbTrans As OleDbTransaction

        Dim I As Integer = 0
        Dim GroupSchema_id As New Object
        Dim MasterDataState As DataRowState
        Dim result As Boolean = True
        Dim bolEditingData As Boolean = False
        Dim saveResult As FormSaveResult

        ' Pending edits are committed so the size and change checks see them.
        Me.BindingContext(tbl_MstGroupSchema_Temp).EndCurrentEdit()
        Me.BindingContext(tbl_MstGroupSchemadetail).EndCurrentEdit()

        'bandingin ukuran Datatable-nya sekarang dengan ukuran awal
        'jika sama, maka kemungkinan tidak ada perubahan
        'jika beda, maka beneran berubah
        If clsUtil.GetDataTableSize(tbl_MstGroupSchema_Temp) = tbl_MstGroupSchema_Temp_Size And tbl_MstGroupSchema_Temp.GetChanges(DataRowState.Modified) Is Nothing And _
        clsUtil.GetDataTableSize(tbl_MstGroupSchemadetail) = tbl_MstGroupSchemadetail_Size And tbl_MstGroupSchemadetail.GetChanges(DataRowState.Modified) Is Nothing Then
            ' Both sizes match their recorded values and no row is Modified, so this returns at
            ' once without asking.
            bolEditingData = False
            Return True
        Else
            bolEditingData = True
        End If


        'jika user follow tab button (re-able kalo tdk perlu)
        If (Not DgvMstGroupSchema.CurrentCell Is Nothing) Or bolEditingData = True Then
            ' Gathers the same changes that Save would send, to decide whether the prompt is
            ' needed.
            Me.BindingContext(tbl_MstGroupSchema_Temp).EndCurrentEdit()
            Dim tbl_GroupSchema_Temp_Changes As DataTable = tbl_MstGroupSchema_Temp.GetChanges
            DgvMstGroupSchemadetail.EndEdit()
            Me.BindingContext(tbl_MstGroupSchemadetail).EndCurrentEdit()
            Dim tbl_GroupSchemaDetil_Changes As DataTable = tbl_MstGroupSchemadetail.GetChanges

            If Not tbl_GroupSchema_Temp_Changes Is Nothing Or Not tbl_GroupSchemaDetil_Changes Is Nothing Then
                ' Yes saves and moves on, No moves on without saving, and Cancel stays.
                Dim prompt As DialogResult = MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

                Select Case prompt

                    Case DialogResult.Yes

                        ' result keeps its initial True, so the move goes ahead once Save returns,
                        ' whatever its outcome.
                        uiMstGroupSchema_Save()

                    Case DialogResult.No

                        result = True

                    Case DialogResult.Cancel
                        result = False

                End Select
            Else
                ' Size or state looked different but GetChanges found nothing, so the move goes
                ' ahead without a prompt.
                result = True
            End If
        End If

        Return result
    End Function

    ''' <summary>
    ''' Returns True when the form is invalid. The only rule is a non-empty name; the icon is set on
    ''' failure and cleared on success.
    ''' </summary>
    Private Function uiMstGroupSchema_FormError() As Boolean
        Try
            Dim msgtext As String = ""
            Dim bolError As Boolean = False
            If obj_GroupSchema_name.Text = "" Then
                msgtext = "Employee Type Name Can't be Empty!!!"
                objFormError.SetError(obj_GroupSchema_name, msgtext)
                ' Throwing jumps to the shared catch, which shows the message and blocks the save.
                Throw New Exception(msgtext)
            End If
            objFormError.SetError(obj_GroupSchema_name, "")
        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return True
        End Try

        Return False
    End Function

#End Region 'Bussiness Rules


#Region "Form Events"

    ''' <summary>
    ''' Reads host parameters, binds the list grid, loads settings and component lookups, builds the
    ''' layout and starts on a blank record with the list-tab toolbar state.
    ''' </summary>
    Private Sub uiMstGroupSchema_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim objCol As New Collection
        objFormError.Clear()
        ' Parameters are read only when a Browser is present; otherwise the field defaults stay.
        If Not Browser Is Nothing Then
            objCol = GetParameterCollection(Parameter)
            _PROGID = GetValueFromParameter(objCol, "PROGID")
            _SESSIONID = GetValueFromParameter(objCol, "SESSIONID")
            _Company = GetValueFromParameter(objCol, "Company")
            _Company_CANBE_CHANGED = GetBolValueFromParameter(objCol, "COMPANY_CANBE_CHANGED")
            _Company_CANBE_BROWSED = GetBolValueFromParameter(objCol, "Company_CANBE_BROWSED")

        End If
        DgvMstGroupSchema.DataSource = tbl_MstGroupSchema

        ' In VB, And binds tighter than Or, so this runs when hosted as "MainControl" or when
        ' standalone outside TransBrowser.
        If Not Browser Is Nothing And Me.Name = "MainControl" Or Browser Is Nothing And Not Application.ProductName = "TransBrowser" Then
            Call MergeProgramSetting(_PROGID)
            Call DataFillFromCache(tbl_Component, "gcMstComponent_Select", "", "")
        End If
        ' Must be set before any web service call, such as the ones in Save and OpenRowDetil.
        wsDataset.Url = ServiceUrl
        Call FormatToolbarList()
        If Not Browser Is Nothing And Me.Name = "MainControl" Or Browser Is Nothing And Not Application.ProductName = "TransBrowser" Then
            ' The page size is loaded only in those hosting cases; otherwise Page stays 0 and
            ' Retrieve stops early.
            Page = GetSetting("page")
        End If
        bnrow.Text = Page
        InitLayoutUI()
        ' Clearing first means the bindings exist exactly once before NewData adds the blank row.
        BindingStop()
        BindingStart()
        ' Records the blank record's sizes, so the first move prompts only after real edits.
        uiMstGroupSchema_NewData()

        ' These match the list tab's state in ftabMain_SelectedIndexChanged.
        tbtnSave.Enabled = False
        tbtnDel.Enabled = False
        tbtnLoad.Enabled = True
        tbtnRowAdd.Enabled = False
        tbtnRowDel.Enabled = False
        tbtnQuery.Enabled = True

        ' Whether the company search controls work depends on the host parameters.
        chkSearchCompany.Enabled = _Company_CANBE_CHANGED
        cboSearchCompany.Enabled = _Company_CANBE_BROWSED

        If Not Browser Is Nothing And Me.Name = "MainControl" Or Browser Is Nothing And Not Application.ProductName = "TransBrowser" Then
            ' Must follow InitLayoutUI, because that call recreates the detail columns, including
            ' component_id.
            CreateDataGridViewComboBinding(DgvMstGroupSchemadetail, "component_id", "component_id", "component_name", tbl_Component)
        End If

    End Sub


    ''' <summary>
    ''' Switches the toolbar between list mode (tab 0) and edit mode (tab 1). Entering tab 1 opens
    ''' the current list row, or a blank record when the list has no current row.
    ''' </summary>
    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ftabMain.SelectedIndexChanged

        Dim ftabMainindex As Integer
        ftabMainindex = ftabMain.SelectedIndex
        Select Case ftabMainindex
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
                If DgvMstGroupSchema.CurrentRow Is Nothing = False Then
                    uiMstGroupSchema_OpenRow(DgvMstGroupSchema.CurrentRow.Index)
                Else
                    uiMstGroupSchema_NewData()
                End If
        End Select
    End Sub
    Private Sub ftabMain_Selecting(ByVal sender As Object, ByVal e As TabControlCancelEventArgs) Handles ftabMain.Selecting
        Select Case ftabMain.SelectedIndex
            Case 0
            Case 1
        End Select
    End Sub
    ''' <summary>
    ''' A double-click on a data cell opens that row's edit tab through the tab change handler.
    ''' </summary>
    Private Sub DgvMstGroupSchema_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DgvMstGroupSchema.CellDoubleClick
        ' Header cells report index -1, so they are ignored.
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then 'seandainya celldoubleclick pada headercell, maka tdk perlu lanjut 
            Exit Sub
        End If
        If Not DgvMstGroupSchema.CurrentRow Is Nothing Then
            ftabMain.SelectedIndex = 1
        End If

    End Sub

#End Region 'Form Events
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call. 

    End Sub
    ''' <summary>
    ''' Stores the values it receives in the dataset, finish and worker fields.
    ''' </summary>
    Sub receiveThread(mds As DataSet, mfinish As Boolean, mworker As Boolean)
        mdataset = mds
        finish = mfinish
        worker = mworker
    End Sub

#Region "Toolbar List Handle"
    ''' <summary>
    ''' Shows the pager and enables its buttons from the current and total page numbers. For
    ''' example, page 3 of 3 turns off Next and Last and turns on Previous and First.
    ''' </summary>
    Private Function FormatToolbarList() As Boolean
        bnList.Visible = True
        bnpage.Enabled = True
        bntotalPages.Enabled = True
        bnRefresh.Enabled = True

        ' With Option Strict Off, the text is compared as a number; page 0 is shown as 1.
        If bnList.Items("bnpage").Text = 0 Then
            bnList.Items("bnpage").Text = 1
        End If

        ' Being on the last page disables moving forward.
        If CInt(bntotalPages.Text) = CInt(bnpage.Text) Then
            bnMoveLastItem.Enabled = False
            bnMoveNextItem.Enabled = False
            bnMoveLastItem.Enabled = False
        Else
            bnMoveLastItem.Enabled = True
            bnMoveNextItem.Enabled = True
            bnMoveLastItem.Enabled = True
        End If

        ' Moving back is allowed only above page 1.
        If CInt(bnpage.Text) > 1 Then
            bnMovePreviousItem.Enabled = True
            bnMoveFirstItem.Enabled = True
        Else
            bnMovePreviousItem.Enabled = False
            bnMoveFirstItem.Enabled = False
        End If
    End Function

    ''' <summary>
    ''' The button is disabled during the fetch to block repeated clicks and re-enabled in Finally;
    ''' errors are ignored.
    ''' </summary>
    Private Sub bnMoveNextItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bnMoveNextItem.Click
        bnMoveNextItem.Enabled = False
        Try
            ' Moves only while below the total page count.
            If CInt(bnpage.Text) < CInt(bntotalPages.Text) Then
                bnpage.Text = CInt(bnpage.Text) + 1
                uiMstGroupSchema_Retrieve()
            End If
        Catch ex As Exception
        Finally
            bnMoveNextItem.Enabled = True
        End Try
    End Sub

    Private Sub bnMovePreviousItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bnMovePreviousItem.Click
        bnMovePreviousItem.Enabled = False
        Try
            ' Moves only while above page 1.
            If CInt(bnpage.Text) > 1 Then
                bnpage.Text = CInt(bnpage.Text) - 1
                uiMstGroupSchema_Retrieve()
            End If
        Catch ex As Exception
        Finally
            bnMovePreviousItem.Enabled = True
        End Try
    End Sub

    Private Sub bnMoveLastItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bnMoveLastItem.Click
        bnMoveLastItem.Enabled = False
        Try
            ' Jumps to the total page count and reloads.
            bnpage.Text = CInt(bntotalPages.Text)
            uiMstGroupSchema_Retrieve()
        Catch ex As Exception
        Finally
            bnMoveLastItem.Enabled = True
        End Try
    End Sub

    Private Sub bnMoveFirstItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bnMoveFirstItem.Click
        bnMoveFirstItem.Enabled = False
        Try
            ' Jumps to page 1 and reloads.
            bnpage.Text = 1
            uiMstGroupSchema_Retrieve()
        Catch ex As Exception
        Finally
            bnMoveFirstItem.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the current page with the current filter.
    ''' </summary>
    Private Sub bnRefresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bnRefresh.Click
        uiMstGroupSchema_Retrieve()
    End Sub

#End Region


    Private Sub obj_Employeetype_name_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles obj_GroupSchema_name.TextChanged

    End Sub


    ''' <summary>
    ''' Having a handler, even an empty one, stops the grid from showing its default error dialog
    ''' for bad cell values.
    ''' </summary>
    Private Sub DgvMstGroupSchemadetail_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DgvMstGroupSchemadetail.DataError

    End Sub
End Class 'uiMstGroupSchema
