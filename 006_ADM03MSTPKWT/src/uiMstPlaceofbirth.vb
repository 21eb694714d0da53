Imports System.Data
Imports System.Data.OleDb
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports System
Imports System.Threading

''' <summary>
''' Maintenance form for place-of-birth master records, built on uiBase. Tab 0 lists one page of
''' records in DgvMstPlaceofbirth, fetched through DataFillPage. Tab 1 edits the record held in
''' tbl_MstPlaceofbirth_Temp, a one-row working copy bound to the data-tab controls. Toolbar
''' overrides call the private uiMstPlaceofbirth_* procedures and then the matching base handler. A
''' record is opened on a worker thread, and it is saved either through the web service or, from the
''' save-before-move prompt, through an OleDb transaction.
''' </summary>
Public Class uiMstPlaceofbirth
    Inherits uiBase

#Region "Member"
    ''' <summary>
    ''' Used as the caption of every message box the form shows.
    ''' </summary>
    Const mUiName As String = "Master PlaceOfBirth"
    Private Const SHOW_SAVE_CONFIRMATION As Boolean = True

    'Event Handler Delegates
    Private Event FormBeforeOpenRow(ByRef id As Object)
    Private Event FormAfterOpenRow(ByRef id As Object)
    Private Event FormBeforeSave(ByRef id As Object)
    ''' <summary>
    ''' Handlers receive the outcome that the save paths set: SaveSuccess, SaveError or Nochanges.
    ''' </summary>
    Private Event FormAfterSave(ByRef id As Object, ByVal result As uiBase.FormSaveResult)
    Private Event FormBeforeNew()
    Private Event FormBeforeDelete(ByRef id As Object)
    Private Event FormAfterDelete(ByRef id As Object)

    ''' <summary>
    ''' Mirrors the visibility of the search panel and is set only by btnQuery_Click.
    ''' </summary>
    Private FILTER_QUERY_MODE As Boolean
    ''' <summary>
    ''' When True, First, Prev, Next and Last move without asking to save pending edits.
    ''' </summary>
    Private DATA_ISLOCKED As Boolean

    ''' <summary>
    ''' Shows the validation marker beside the name box; NewData and Load clear it.
    ''' </summary>
    Private objFormError As New ErrorProvider
    ''' <summary>
    ''' Sizes taken with clsUtil.GetDataTableSize right after a record is loaded or created.
    ''' ConfirmSaveBeforeMove compares against them, because GetChanges(Modified) alone does not
    ''' report added rows.
    ''' </summary>
    Dim tbl_MstPlaceofbirth_Temp_Size, tbl_MstPlaceofbirthdetail_Size As Long

    ''' <summary>
    ''' Rows of the current list page and the list grid's data source; each row also carries a
    ''' "rows" column that Retrieve reads as the total record count.
    ''' </summary>
    Dim tbl_MstPlaceofbirth As DataTable = clsDataset.CreateTblMstPlaceofbirth
    ''' <summary>
    ''' Same schema as the list table, holding the one record being edited. The tables are cleared
    ''' and merged rather than reassigned, so the control bindings made in BindingStart stay
    ''' attached to this instance.
    ''' </summary>
    Dim tbl_MstPlaceofbirth_Temp As DataTable = clsDataset.CreateTblMstPlaceofbirth
    ''' <summary>
    ''' Detail lines for the open record. NewData replaces this instance and rebinds
    ''' DgvMstPlaceofbirthdetail to the new one.
    ''' </summary>
    Dim tbl_MstPlaceofbirthdetail As DataTable = clsDataset.CreateTblMstPlaceofbirthdetail

    ''' <summary>
    ''' Web service proxy used for save and delete; Load sets its Url.
    ''' </summary>
    Friend wsDataset As New wsHRMSdtl.wsHRMSdtl
    ''' <summary>
    ''' Shown by OpenRow while OpenRowMaster waits for the worker thread.
    ''' </summary>
    Public WithEvents fLoadingIndicator As New frmLoading
    ''' <summary>
    ''' Rows per page, taken from bnrow. Retrieve passes it to DataFillPage as the page size and
    ''' divides the total count by it to get the page count.
    ''' </summary>
    Friend Page As Int32

    Dim bolcancelnewdialog As Boolean = True
    Dim bolconfirmsavebeforemove As Boolean = True
    ''' <summary>
    ''' Worker object and thread created anew by each OpenRowMaster call.
    ''' </summary>
    Dim objThreadClass As clsThread_OpenRowPlaceOfBirth
    Dim objNewThread As System.Threading.Thread
    ''' <summary>
    ''' mdataset, worker and finish are written by receiveThread from the worker side and polled by
    ''' the loop in OpenRowMaster.
    ''' </summary>
    Private mdataset As DataSet
    Private worker As Boolean = True
    Private finish As Boolean = False

    ''' <summary>
    ''' Filled from the host parameters in Load when Browser is set. _CHANNEL is never overwritten
    ''' here and goes to DataFillPage and the open-row thread.
    ''' </summary>
    Private _PROGID As String = ""
    Private _SESSIONID As String = ""
    Private _Company As String = "BR"
    Private _CHANNEL As String = "BR"

    ''' <summary>
    ''' Load copies these into the Enabled state of the search company controls.
    ''' </summary>
    Private _Company_CANBE_CHANGED As Boolean = False
    Private _Company_CANBE_BROWSED As Boolean = False

#End Region

    ''' <summary>
    ''' Each click flips the search panel, and the Query button's checked state follows the panel.
    ''' </summary>
    Public Overrides Function btnQuery_Click() As Boolean
        PnlDfSearch.Visible = Not PnlDfSearch.Visible
        If PnlDfSearch.Visible Then
            FILTER_QUERY_MODE = True
            tbtnQuery.CheckState = Windows.Forms.CheckState.Checked
        Else
            FILTER_QUERY_MODE = False
            tbtnQuery.CheckState = Windows.Forms.CheckState.Unchecked
        End If
        Return MyBase.btnQuery_Click()
    End Function

    ''' <summary>
    ''' From the list tab, switching to tab 1 raises SelectedIndexChanged, which opens the current
    ''' row; NewData below then replaces it with a blank record. From the data tab, the user is
    ''' asked first. Cancel or a failed save returns False with the current record untouched.
    ''' </summary>
    Public Overrides Function btnNew_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        If ftabMain.SelectedIndex = 0 Then
            ftabMain.SelectedIndex = 1
        Else
            Dim Message As String = "Data has been changed. " & vbNewLine & "Save data changes ?"
            Dim Confirm As Boolean = uiMstPlaceofbirth_ConfirmSaveBeforeMove(Message)
            If Confirm = False Then
                Me.Cursor = Cursors.Arrow
                Return False
            End If
        End If
        uiMstPlaceofbirth_NewData()
        tbtnRowAdd.Enabled = False
        tbtnRowDel.Enabled = False
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNew_Click()
    End Function

    Public Overrides Function btnLoad_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstPlaceofbirth_Retrieve()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLoad_Click()
    End Function

    Public Overrides Function btnSave_Click() As Boolean
        ' An empty name makes FormError warn and return True. Returning here skips both the save
        ' and the base handler.
        If uiMstPlaceofbirth_FormError() Then Return True '<--- Error Handling
        Me.Cursor = Cursors.WaitCursor
        uiMstPlaceofbirth_Save()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnSave_Click()
    End Function

    Public Overrides Function btnPrint_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstPlaceofbirth_Print()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrint_Click()
    End Function

    Public Overrides Function btnDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstPlaceofbirth_Delete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnDel_Click()
    End Function

    Public Overrides Function btnRowAdd_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstPlaceofbirth_RowDetilAdd()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnRowDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstPlaceofbirth_RowDetilDelete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function


    ''' <summary>
    ''' The four navigation handlers move the list grid's cursor, asking to save first when the data
    ''' tab is showing.
    ''' </summary>
    Public Overrides Function btnFirst_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstPlaceofbirth_First()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnPrev_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstPlaceofbirth_Prev()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrev_Click()
    End Function

    Public Overrides Function btnNext_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstPlaceofbirth_Next()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNext_Click()
    End Function

    Public Overrides Function btnLast_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstPlaceofbirth_Last()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLast_Click()
    End Function

#Region "Procedure"
    ''' <summary>
    ''' Replaces the grid's columns with seven fixed text columns, makes the grid read-only with
    ''' whole-row selection, and turns off the refresh and print buttons.
    ''' </summary>
    Private Function FormatDgvMstPlaceofbirth(ByRef objDgv As DataGridView) As Boolean

        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "placeofbirth_modifydate", "placeofbirth_modifydate", "placeofbirth_modifydate", 100)

        ' Clearing first keeps a repeated call from doubling the columns.
        objDgv.Columns.Clear()

        objDgv.Columns.AddRange( _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "placeofbirth_id", "ID", "placeofbirth_id", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "placeofbirth_name", "Name", "placeofbirth_name", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "placeofbirth_description", "Description", "placeofbirth_description", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "placeofbirth_createby", "Create By", "placeofbirth_createby", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "placeofbirth_createdate", "Create Date", "placeofbirth_createdate", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "placeofbirth_modifyby", "Modify By", "placeofbirth_modifyby", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "placeofbirth_modifydate", "Modify Date", "placeofbirth_modifydate", 100) _
        )

        'Additional Property 
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False
        ' With auto-generation off, columns of the bound table that are not listed above, such as
        ' company_id and the "rows" count, stay hidden.
        objDgv.AutoGenerateColumns = False
        objDgv.ReadOnly = True

        objDgv.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        'ToolStrip Navigation SplitButton Disabled
        tbtnRefresh.Enabled = False
        tbtnPrintPreview.Enabled = False
        tbtnPrint.Enabled = False

    End Function
    ''' <summary>
    ''' Called once from Load. Sets toolbar captions, anchoring and docking, then formats the list
    ''' grid.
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

        ' The anchor flags are added one by one so both tab controls end up anchored on all four
        ' sides and resize with the form. This works because each AnchorStyles value is a distinct
        ' bit.
        ftabMain.Anchor = AnchorStyles.Bottom
        ftabMain.Anchor += AnchorStyles.Top
        ftabMain.Anchor += AnchorStyles.Right
        ftabMain.Anchor += AnchorStyles.Left
        ftabDataDetil.Anchor = AnchorStyles.Bottom
        ftabDataDetil.Anchor += AnchorStyles.Top
        ftabDataDetil.Anchor += AnchorStyles.Right
        ftabDataDetil.Anchor += AnchorStyles.Left

        ' The data tab starts grey; SelectedIndexChanged swaps the two colours from then on.
        ftabMain.TabPages(1).BackColor = Color.Gainsboro

        PnlDfSearch.Dock = DockStyle.Top
        PnlDfSearch.Visible = False

        PnlDfMain.Dock = DockStyle.Fill
        DgvMstPlaceofbirth.Dock = DockStyle.Fill

        FormatDgvMstPlaceofbirth(DgvMstPlaceofbirth)

        tbtnRowAdd.Visible = True
        tbtnRowDel.Visible = True

        ToolStripSeparator4.Visible = True
    End Function
    ''' <summary>
    ''' WinForms refuses a second binding to the same property of a control, so Load clears every
    ''' binding before BindingStart adds them again.
    ''' </summary>
    Private Function BindingStop() As Boolean
        obj_Placeofbirth_id.DataBindings.Clear()
        obj_Company_id.DataBindings.Clear()
        obj_Placeofbirth_name.DataBindings.Clear()
        obj_Placeofbirth_description.DataBindings.Clear()
        obj_Placeofbirth_createby.DataBindings.Clear()
        obj_Placeofbirth_createdate.DataBindings.Clear()
        obj_Placeofbirth_modifyby.DataBindings.Clear()
        obj_Placeofbirth_modifydate.DataBindings.Clear()
        Return True
    End Function
    ''' <summary>
    ''' Binds the Text of each data-tab control to a column of the working table; edits reach the
    ''' row when EndCurrentEdit is called.
    ''' </summary>
    Private Function BindingStart() As Boolean
        obj_Placeofbirth_id.DataBindings.Add(New Binding("Text", tbl_MstPlaceofbirth_Temp, "placeofbirth_id"))
        obj_Company_id.DataBindings.Add(New Binding("Text", tbl_MstPlaceofbirth_Temp, "company_id"))
        obj_Placeofbirth_name.DataBindings.Add(New Binding("Text", tbl_MstPlaceofbirth_Temp, "placeofbirth_name"))
        obj_Placeofbirth_description.DataBindings.Add(New Binding("Text", tbl_MstPlaceofbirth_Temp, "placeofbirth_description"))
        obj_Placeofbirth_createby.DataBindings.Add(New Binding("Text", tbl_MstPlaceofbirth_Temp, "placeofbirth_createby"))
        obj_Placeofbirth_createdate.DataBindings.Add(New Binding("Text", tbl_MstPlaceofbirth_Temp, "placeofbirth_createdate"))
        obj_Placeofbirth_modifyby.DataBindings.Add(New Binding("Text", tbl_MstPlaceofbirth_Temp, "placeofbirth_modifyby"))
        obj_Placeofbirth_modifydate.DataBindings.Add(New Binding("Text", tbl_MstPlaceofbirth_Temp, "placeofbirth_modifydate"))

        Return True
    End Function
    ''' <summary>
    ''' Starts a blank record. The working table is emptied, the detail table is rebuilt, and one
    ''' empty master row is added through the binding manager so the bound controls have a row to
    ''' edit. The size snapshots are taken last, so a blank form counts as unchanged in
    ''' ConfirmSaveBeforeMove.
    ''' </summary>
    Private Function uiMstPlaceofbirth_NewData() As Boolean
        RaiseEvent FormBeforeNew()

        tbl_MstPlaceofbirth_Temp.Clear()
        objFormError.Clear()

        tbl_MstPlaceofbirthdetail.Clear()

        'structure
        tbl_MstPlaceofbirthdetail = clsDataset.CreateTblMstPlaceofbirthdetail()
        ' New detail rows carry placeofbirth_id 0 until something assigns the real id.
        tbl_MstPlaceofbirthdetail.Columns("placeofbirth_id").DefaultValue = 0
        tbl_MstPlaceofbirthdetail.Columns("placeofbirthdetail_line").DefaultValue = DBNull.Value
        ' Line numbers run 10, 20, 30 and so on: the first added row gets 10 and the second gets
        ' 20.
        tbl_MstPlaceofbirthdetail.Columns("placeofbirthdetail_line").AutoIncrement = True
        tbl_MstPlaceofbirthdetail.Columns("placeofbirthdetail_line").AutoIncrementSeed = 10
        tbl_MstPlaceofbirthdetail.Columns("placeofbirthdetail_line").AutoIncrementStep = 10

        DgvMstPlaceofbirthdetail.DataSource = tbl_MstPlaceofbirthdetail

        'EndCurrentEdit
        Me.BindingContext(tbl_MstPlaceofbirth_Temp).EndCurrentEdit()
        Try
            ' AddNew followed by EndCurrentEdit commits the blank row, so Rows(0) exists in the
            ' Added state for the save paths to read.
            Me.BindingContext(tbl_MstPlaceofbirth_Temp).AddNew()
            Me.BindingContext(tbl_MstPlaceofbirth_Temp).EndCurrentEdit()
            Me.BindingContext(tbl_MstPlaceofbirthdetail).EndCurrentEdit()

            tbl_MstPlaceofbirth_Temp_Size = clsUtil.GetDataTableSize(tbl_MstPlaceofbirth_Temp)
            tbl_MstPlaceofbirthdetail_Size = clsUtil.GetDataTableSize(tbl_MstPlaceofbirthdetail)
        Catch exp As Exception
            ' Only the exception's Source is shown, not its Message.
            MessageBox.Show(exp.Source)
        End Try

    End Function
    ''' <summary>
    ''' Loads one page of the list. It builds an optional filter from the search category and text,
    ''' calls DataFillPage with the page number from bnpage and the page size from bnrow, and then
    ''' derives the page count from the total held in the first row.
    ''' </summary>
    Private Function uiMstPlaceofbirth_Retrieve() As Boolean
        Dim n As Integer
        Dim strSelect As String = ""
        Dim SrNbr As Integer = 0
        Dim strFind As String = ""
        Dim strFilter As String = ""

        Dim Categories As String
        Dim Criteria As String
        ' Only "ID", "NAME" and "DESCRIPTION" add a clause; any other selection leaves the filter
        ' empty, which DataFillPage receives as is.
        Categories = cboCategories.SelectedItem

        Criteria = strFilter

        ' The old page is dropped first, so a page size of 0 or less leaves the list empty.
        tbl_MstPlaceofbirth.Clear()

        Try
            ' Non-numeric text in bnrow makes CInt throw; the Catch below shows the message.
            Page = CInt(bnrow.Text)
            If Page <= 0 Then Exit Function


            ' With the category box unchecked, no filter is built.
            If chkCategories.Checked = True Then '-----Categories----
                If Categories = "ID" Then
                    ' ID uses RefParser while NAME and DESCRIPTION use RefParserLike. Each clause
                    ' is wrapped in parentheses and would be joined to an earlier one with AND.
                    strFind = clsUtil.RefParser("placeofbirth_id", txtSearchID)

                    If strFilter = "" Then
                        strFilter = " (" & strFind & ") "
                    Else
                        strFilter = strFilter & " AND  " & " (" & strFind & ") "
                    End If
                End If


                If Categories = "DESCRIPTION" Then
                    strFind = clsUtil.RefParserLike("placeofbirth_description", txtSearchID)
                    If strFilter = "" Then
                        strFilter = " (" & strFind & ") "
                    Else
                        strFilter = strFilter & " AND  " & " (" & strFind & ") "
                    End If

                End If
                If Categories = "NAME" Then
                    strFind = clsUtil.RefParserLike("placeofbirth_name", txtSearchID)
                    If strFilter = "" Then
                        strFilter = " (" & strFind & ") "
                    Else
                        strFilter = strFilter & " AND  " & " (" & strFind & ") "
                    End If
                End If

            End If
            Criteria = strFilter
            Call DataFillPage(tbl_MstPlaceofbirth, "gcMstPlaceofbirth_SelectWS", Criteria, CInt(bnpage.Text), Page, _CHANNEL)

            If tbl_MstPlaceofbirth.Rows.Count > 0 Then
                ' n stays 0 when the page comes back empty.
                n = tbl_MstPlaceofbirth.Rows(0).Item("rows")

            End If

            DgvMstPlaceofbirth.DataSource = tbl_MstPlaceofbirth
            ' The page count is the total rounded up to whole pages. For example, n = 45 with 20
            ' per page gives 45 Mod 20 = 5, so Floor(2.25) + 1 = 3 pages. n = 40 gives remainder
            ' 0, so 40 / 20 = 2 pages.
            bntotalPages.Text = IIf((n Mod Page) > 0, Math.Floor(n / Page) + 1, n / Page)
            ' Re-evaluates the pager buttons against the new page count.
            FormatToolbarList()
        Catch exp As Exception
            MsgBox(exp.Message)
        End Try
    End Function
    ''' <summary>
    ''' Saves through the web service. Pending edits are committed, and the call proceeds only if
    ''' the master or detail table has changes. Only the master changes go into the dataset sent,
    ''' under the table name "tbl_placeofbirth_Temp". The table read back from that dataset replaces
    ''' the working row, and the list page is updated to match.
    ''' </summary>
    Private Function uiMstPlaceofbirth_Save() As Boolean
        Dim dbConn As New OleDb.OleDbConnection(DSN)
        Dim dbTrans As OleDb.OleDbTransaction


        ' Passed ByRef to the events, so a handler of FormBeforeSave can replace it before the
        ' row's own id overwrites it.
        Dim placeofbirth_id As Object = New Object
        Dim counter As Integer = 0
        Dim tbl_changes As DataSet = New DataSet


        Dim Result As FormSaveResult

        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeSave(placeofbirth_id)
        Dim bolRes As Boolean

        'Pengecekan Master
        Me.BindingContext(tbl_MstPlaceofbirth_Temp).EndCurrentEdit()
        Dim tbl_MstPlaceofbirth_Temp_Changes As DataTable = tbl_MstPlaceofbirth_Temp.GetChanges()
        ' Ends a cell edit still open in the detail grid before its binding manager commits.
        DgvMstPlaceofbirthdetail.EndEdit()
        Me.BindingContext(tbl_MstPlaceofbirthdetail).EndCurrentEdit()
        Dim tbl_MstPlaceofbirthdetail_Changes As DataTable = tbl_MstPlaceofbirthdetail.GetChanges()
        If tbl_MstPlaceofbirth_Temp_Changes IsNot Nothing Or _
            tbl_MstPlaceofbirthdetail_Changes IsNot Nothing Then
            Try
                ' The state is read before AcceptChanges turns the row Unchanged; without it the
                ' code below could not tell an insert from an update. An empty working table makes
                ' Rows(0) throw, which ends as SaveError.
                Dim dstate As DataRowState = tbl_MstPlaceofbirth_Temp.Rows(0).RowState
                placeofbirth_id = tbl_MstPlaceofbirth_Temp.Rows(0).Item("placeofbirth_id")
                If tbl_MstPlaceofbirth_Temp_Changes IsNot Nothing Then    'If tbl_MstPlaceofbirth_Temp changed
                    tbl_changes.Tables.Add(tbl_MstPlaceofbirth_Temp_Changes)
                    ' The name given here is how the table is found again after the service call.
                    tbl_changes.Tables(tbl_changes.Tables.Count - 1).TableName = "tbl_placeofbirth_Temp"
                End If

                bolRes = wsDataset.uiMstplaceofbirth_Save(tbl_changes, placeofbirth_id, UserName)
                ' A False result becomes an exception so that the single catch path reports
                ' SaveError.
                If Not bolRes Then Throw New Exception("Cannot Save Data")


                If tbl_MstPlaceofbirth_Temp_Changes IsNot Nothing Then
                    ' The working row is replaced by the saved version and accepted, so the next
                    ' save or move prompt finds nothing pending.
                    tbl_MstPlaceofbirth_Temp.Clear()
                    tbl_MstPlaceofbirth_Temp.Merge(tbl_changes.Tables("tbl_placeofbirth_Temp"))
                    tbl_MstPlaceofbirth_Temp.AcceptChanges()
                End If

                ' A new record is merged into the list page, and the position is set to Count, one
                ' past the last index.
                If dstate = DataRowState.Added Then
                    tbl_MstPlaceofbirth.Merge(tbl_MstPlaceofbirth_Temp)
                    Me.BindingContext(tbl_MstPlaceofbirth).Position = Me.BindingContext(tbl_MstPlaceofbirth).Count
                ElseIf dstate = DataRowState.Modified Then
                    'update header
                    Dim row_index As Integer = Me.BindingContext(tbl_MstPlaceofbirth).Position
                    ' For an edited record, the row at the list's current binding position is
                    ' removed through DefaultView, which indexes rows the way the grid shows them,
                    ' and the saved version is merged in. This assumes the list position still
                    ' points at the record being edited.
                    tbl_MstPlaceofbirth.Rows.Remove(tbl_MstPlaceofbirth.DefaultView(row_index).Row)
                    tbl_MstPlaceofbirth.Merge(tbl_MstPlaceofbirth_Temp)
                    Me.BindingContext(tbl_MstPlaceofbirth).Position = Me.BindingContext(tbl_MstPlaceofbirth).Count
                End If


                Result = FormSaveResult.SaveSuccess
                MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch exp As Exception
                Result = FormSaveResult.SaveError
                MessageBox.Show("Data Cannot Be Saved" & vbNewLine & exp.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
            End Try

        Else
            ' Reached when neither table has changes; no service call is made.
            Result = FormSaveResult.Nochanges
            MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        ' Raised for every outcome, including Nochanges and SaveError.
        RaiseEvent FormAfterSave(placeofbirth_id, Result)

        Me.Cursor = Cursors.Arrow

    End Function
    ''' <summary>
    ''' Writes changed master rows inside the caller's open transaction. The adapter sends Added
    ''' rows to the insert procedure and Modified rows to the update procedure. Afterwards the id of
    ''' the first row is handed back ByRef and the working table is refreshed from objTbl. Errors
    ''' are rethrown with context so that ConfirmSaveBeforeMove can roll back.
    ''' </summary>
    Private Function uiMstPlaceofbirth_SaveMaster(ByRef dbConn As OleDb.OleDbConnection, ByRef dbTrans As OleDb.OleDbTransaction, ByRef placeofbirth_id As Object, ByVal objTbl As DataTable, ByVal MasterDataState As DataRowState) As Boolean
        'Inserting Data Master
        Dim cmInsert As New OleDbCommand("gcMstPlaceofbirth_Insert", dbConn)
        cmInsert.CommandType = CommandType.StoredProcedure
        ' Each parameter takes its value from the source column of the row being written. OleDb
        ' passes parameters by position, so this order must match the stored procedure's parameter
        ' list.
        cmInsert.Parameters.Add(New OleDbParameter("@placeofbirth_id", OleDb.OleDbType.VarWChar, 100, "placeofbirth_id"))
        cmInsert.Parameters.Add(New OleDbParameter("@company_id", OleDb.OleDbType.VarWChar, 4, "company_id"))
        cmInsert.Parameters.Add(New OleDbParameter("@placeofbirth_name", OleDb.OleDbType.VarWChar, 50, "placeofbirth_name"))
        cmInsert.Parameters.Add(New OleDbParameter("@placeofbirth_description", OleDb.OleDbType.VarWChar, 255, "placeofbirth_description"))
        cmInsert.Parameters.Add(New OleDbParameter("@placeofbirth_createby", OleDb.OleDbType.VarWChar, 100, "placeofbirth_createby"))
        cmInsert.Parameters.Add(New OleDbParameter("@placeofbirth_createdate", OleDb.OleDbType.DBTimeStamp, 8, "placeofbirth_createdate"))
        cmInsert.Parameters.Add(New OleDbParameter("@placeofbirth_modifyby", OleDb.OleDbType.VarWChar, 100, "placeofbirth_modifyby"))
        cmInsert.Parameters.Add(New OleDbParameter("@placeofbirth_modifydate", OleDb.OleDbType.DBTimeStamp, 8, "placeofbirth_modifydate"))


        'Updating Data Master
        Dim cmUpdate As New OleDbCommand("gcMstPlaceofbirth_Update", dbConn)
        cmUpdate.CommandType = CommandType.StoredProcedure
        cmUpdate.Parameters.Add(New OleDbParameter("@placeofbirth_id", OleDb.OleDbType.VarWChar, 100, "placeofbirth_id"))
        cmUpdate.Parameters.Add(New OleDbParameter("@company_id", OleDb.OleDbType.VarWChar, 4, "company_id"))
        cmUpdate.Parameters.Add(New OleDbParameter("@placeofbirth_name", OleDb.OleDbType.VarWChar, 50, "placeofbirth_name"))
        cmUpdate.Parameters.Add(New OleDbParameter("@placeofbirth_description", OleDb.OleDbType.VarWChar, 255, "placeofbirth_description"))
        cmUpdate.Parameters.Add(New OleDbParameter("@placeofbirth_createby", OleDb.OleDbType.VarWChar, 100, "placeofbirth_createby"))
        cmUpdate.Parameters.Add(New OleDbParameter("@placeofbirth_createdate", OleDb.OleDbType.DBTimeStamp, 8, "placeofbirth_createdate"))
        cmUpdate.Parameters.Add(New OleDbParameter("@placeofbirth_modifyby", OleDb.OleDbType.VarWChar, 100, "placeofbirth_modifyby"))
        cmUpdate.Parameters.Add(New OleDbParameter("@placeofbirth_modifydate", OleDb.OleDbType.DBTimeStamp, 8, "placeofbirth_modifydate"))



        ' Commands on a connection with an open transaction must carry that transaction, or
        ' ADO.NET refuses to run them.
        cmInsert.Transaction = dbTrans
        cmUpdate.Transaction = dbTrans


        'Data Adapter
        Dim daMstPlaceofbirth As New OleDb.OleDbDataAdapter
        daMstPlaceofbirth.UpdateCommand = cmUpdate
        daMstPlaceofbirth.InsertCommand = cmInsert

        'Update Data
        Try
            ' The adapter accepts the changes on objTbl's rows after writing them.
            daMstPlaceofbirth.Update(objTbl)
            ' The id is read after the write, so a value set during the insert reaches the caller.
            placeofbirth_id = objTbl.Rows(0).Item("placeofbirth_id")
            tbl_MstPlaceofbirth_Temp.Clear()
            tbl_MstPlaceofbirth_Temp.Merge(objTbl)
        Catch exOleDb As OleDb.OleDbException
            Throw New Exception("Error Saving Data at Me.uiMstPlaceofbirth_SaveMaster(tbl_MstPlaceofbirth_Temp_Changes)" & vbNewLine & "OLE DB Error: " & exOleDb.Message)
        Catch exp As Exception
            Throw New Exception("Error Saving Data at Me.uiMstPlaceofbirth_SaveMaster(tbl_MstPlaceofbirth_Temp_Changes)" & vbNewLine & exp.Message)
        End Try


        Return True

    End Function
    Private Function uiMstPlaceofbirth_Print() As Boolean

    End Function
    ''' <summary>
    ''' Asks for confirmation only when the list grid has a current row; the before and after events
    ''' are raised either way.
    ''' </summary>
    Private Function uiMstPlaceofbirth_Delete() As Boolean
        Dim strId As String = ""

        Dim obj As Object = New Object

        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeDelete(obj)
        Me.Cursor = Cursors.WaitCursor

        If DgvMstPlaceofbirth.CurrentRow IsNot Nothing Then
            ' The DialogResult is stored as text and compared with vbYes. DialogResult.Yes and
            ' vbYes share the same numeric value, so a Yes answer matches.
            strId = MessageBox.Show("Are you sure want to delete data ?", mUiName, _
                                    MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If strId = vbYes Then
                uiMstPlaceofbirth_DeleteRow(DgvMstPlaceofbirth.CurrentRow.Index)
            End If
        End If
        RaiseEvent FormAfterDelete(obj)

        Me.Cursor = Cursors.Arrow

    End Function
    ''' <summary>
    ''' Deletes the record through the web service and removes it from the list page, then opens a
    ''' neighbour. Deleting row 0 opens row 1 and removes row 0. Deleting the last row opens the
    ''' previous row and removes the last. For a middle row, say index 2 of 5, the row is removed
    ''' first, so index 2 then holds the following record, which is opened. With only one row, the
    ''' working table is cleared.
    ''' </summary>
    Private Function uiMstPlaceofbirth_DeleteRow(ByVal rowIndex As Integer) As Boolean

        Dim LastPos As Integer
        Dim strId As String
        ' Grid row indices match DefaultView indices because the grid is bound to the table, so
        ' the same rowIndex addresses the record in both.
        strId = DgvMstPlaceofbirth.Rows(rowIndex).Cells("Placeofbirth_id").Value

        Try
            wsDataset.uiMstplaceofbirth_DeleteRow(strId)
            If DgvMstPlaceofbirth.Rows.Count > 1 Then
                If rowIndex = 0 Then
                    LastPos = rowIndex + 1
                    uiMstPlaceofbirth_OpenRow(LastPos)
                    tbl_MstPlaceofbirth.Rows.Remove(tbl_MstPlaceofbirth.DefaultView(rowIndex).Row)

                ElseIf rowIndex = DgvMstPlaceofbirth.Rows.Count - 1 Then
                    LastPos = rowIndex - 1
                    uiMstPlaceofbirth_OpenRow(LastPos)
                    tbl_MstPlaceofbirth.Rows.Remove(tbl_MstPlaceofbirth.DefaultView(rowIndex).Row)
                Else
                    tbl_MstPlaceofbirth.Rows.Remove(tbl_MstPlaceofbirth.DefaultView(rowIndex).Row)
                    uiMstPlaceofbirth_OpenRow(rowIndex)
                End If
            Else
                tbl_MstPlaceofbirth_Temp.Clear()
                tbl_MstPlaceofbirth.Rows.Remove(tbl_MstPlaceofbirth.DefaultView(rowIndex).Row)
            End If

        Catch exOleDb As OleDbException
            ' A failing service call lands here, and the list is left as it was.
            MessageBox.Show(exOleDb.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch exp As Exception
            MessageBox.Show(exp.Message)
        Finally
        End Try

    End Function
    ''' <summary>
    ''' Opens the record at a list-grid row into the working table. A failure is shown in a message
    ''' box, but the method still returns True and raises FormAfterOpenRow.
    ''' </summary>
    Private Function uiMstPlaceofbirth_OpenRow(ByVal rowIndex As Integer) As Boolean
        Dim dbConn As New OleDb.OleDbConnection(DSN)
        Dim placeofbirth_id As String = DgvMstPlaceofbirth.Rows(rowIndex).Cells("placeofbirth_id").Value

        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeOpenRow(placeofbirth_id)

        fLoadingIndicator.Show()
        Try
            uiMstPlaceofbirth_OpenRowMaster(placeofbirth_id, dbConn)

        Catch exp As Exception
            MessageBox.Show(exp.Message, "Master PlaceOfBirth: uiMstPlaceofbirth_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            ' Hidden in Finally so the loading form also closes when the fetch fails.
            fLoadingIndicator.Hide()
        End Try
        RaiseEvent FormAfterOpenRow(placeofbirth_id)

        Me.Cursor = Cursors.Arrow

        Return True

    End Function

    Private Function uiMstPlaceofbirth_RowDetilAdd() As Boolean
        ' The new detail row gets the next line number from the auto-increment set up in NewData.
        Me.BindingContext(tbl_MstPlaceofbirthdetail).AddNew()
    End Function
    Private Function uiMstPlaceofbirth_RowDetilDelete() As Boolean
        Try
            ' SelectedCells(0) throws when nothing is selected, and the Catch turns that into a
            ' silent exit.
            Dim obj = DgvMstPlaceofbirthdetail.SelectedCells(0)
        Catch ex As Exception
            Exit Function
        End Try
        If DgvMstPlaceofbirthdetail.CurrentRow IsNot Nothing Then
            ' The grid's placeholder row for new entries cannot be removed, so it is skipped.
            If DgvMstPlaceofbirthdetail.CurrentRow.IsNewRow = False Then
                DgvMstPlaceofbirthdetail.Rows.Remove(DgvMstPlaceofbirthdetail.CurrentRow)
            End If
        End If
    End Function

    ''' <summary>
    ''' The save prompt appears only on the data tab and only when the data is not locked. On the
    ''' list tab the cursor simply moves.
    ''' </summary>
    Private Function uiMstPlaceofbirth_First() As Boolean
        Dim ConfirmMessage As String = "Data has been changed. " & vbNewLine & "Save data changes before move to first record ?"
        Dim intSelectedIndex As Integer = ftabMain.SelectedIndex
        If DgvMstPlaceofbirth.Rows.Count > 0 Then
            Dim Confirm As Boolean
            If intSelectedIndex = 1 Then
                If DATA_ISLOCKED Then
                    Confirm = True
                Else
                    Confirm = uiMstPlaceofbirth_ConfirmSaveBeforeMove(ConfirmMessage)
                End If
            Else
                Confirm = True
            End If
            If Confirm Then
                ' Column 1 is used because a current cell must be a visible cell, and the grid has
                ' only the columns set by FormatDgvMstPlaceofbirth.
                DgvMstPlaceofbirth.CurrentCell = DgvMstPlaceofbirth.Item(1, 0)
                uiMstPlaceofbirth_RefreshPosition()
            End If
        End If
    End Function

    Private Function uiMstPlaceofbirth_Prev() As Boolean
        Dim ConfirmMessage As String = "Data has been changed. " & vbNewLine & "Save data changes before move to previous record ?"
        Dim intSelectedIndex As Integer = ftabMain.SelectedIndex
        If DgvMstPlaceofbirth.Rows.Count > 0 Then
            Dim Confirm As Boolean
            If intSelectedIndex = 1 Then
                If DATA_ISLOCKED Then
                    Confirm = True
                Else
                    Confirm = uiMstPlaceofbirth_ConfirmSaveBeforeMove(ConfirmMessage)
                End If
            Else
                Confirm = True
            End If
            If Confirm Then
                ' At row 0 the cursor stays put and nothing is reopened.
                If DgvMstPlaceofbirth.CurrentCell.RowIndex > 0 Then
                    DgvMstPlaceofbirth.CurrentCell = DgvMstPlaceofbirth.Item(1, DgvMstPlaceofbirth.CurrentCell.RowIndex - 1)
                    uiMstPlaceofbirth_RefreshPosition()
                End If
            End If
        End If
    End Function

    Private Function uiMstPlaceofbirth_Next() As Boolean
        Dim ConfirmMessage As String = "Data has been changed. " & vbNewLine & "Save data changes before move to next record ?"
        Dim intSelectedIndex As Integer = ftabMain.SelectedIndex
        If DgvMstPlaceofbirth.Rows.Count > 0 Then
            Dim Confirm As Boolean
            If intSelectedIndex = 1 Then
                If DATA_ISLOCKED Then
                    Confirm = True
                Else
                    Confirm = uiMstPlaceofbirth_ConfirmSaveBeforeMove(ConfirmMessage)
                End If
            Else
                Confirm = True
            End If
            If Confirm Then
                ' At the last row of the page the cursor stays put; moving to another page is done
                ' with the pager buttons.
                If DgvMstPlaceofbirth.CurrentCell.RowIndex < (DgvMstPlaceofbirth.Rows.Count - 1) Then
                    DgvMstPlaceofbirth.CurrentCell = DgvMstPlaceofbirth.Item(1, DgvMstPlaceofbirth.CurrentCell.RowIndex + 1)
                    uiMstPlaceofbirth_RefreshPosition()
                End If
            End If
        End If
    End Function

    Private Function uiMstPlaceofbirth_Last() As Boolean
        Dim ConfirmMessage As String = "Data has been changed. " & vbNewLine & "Save data changes before move to next record ?"
        Dim intSelectedIndex As Integer = ftabMain.SelectedIndex
        If DgvMstPlaceofbirth.Rows.Count > 0 Then
            Dim Confirm As Boolean
            If intSelectedIndex = 1 Then
                If DATA_ISLOCKED Then
                    Confirm = True
                Else
                    Confirm = uiMstPlaceofbirth_ConfirmSaveBeforeMove(ConfirmMessage)
                End If
            Else
                Confirm = True
            End If
            If Confirm Then
                ' Moves to the last row of the current page, not of the whole result set.
                DgvMstPlaceofbirth.CurrentCell = DgvMstPlaceofbirth.Item(1, DgvMstPlaceofbirth.Rows.Count - 1)
                uiMstPlaceofbirth_RefreshPosition()
            End If
        End If
    End Function

    ''' <summary>
    ''' Reloads the record only while the data tab is showing; on the list tab the grid cursor is
    ''' all that changes.
    ''' </summary>
    Private Function uiMstPlaceofbirth_RefreshPosition() As Boolean
        Dim intSelectedIndex As Integer = ftabMain.SelectedIndex
        If intSelectedIndex = 1 Then
            uiMstPlaceofbirth_OpenRow(DgvMstPlaceofbirth.CurrentRow.Index)
        End If
    End Function
    ''' <summary>
    ''' Returns True when the caller may move on: no changes, a successful save, or the answer No.
    ''' It returns False on Cancel or a failed save. A Yes answer saves the master through
    ''' SaveMaster in an OleDb transaction, then updates the list page the same way
    ''' uiMstPlaceofbirth_Save does.
    ''' </summary>
    Private Function uiMstPlaceofbirth_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean

        Dim dbConn As New OleDb.OleDbConnection(DSN)
        Dim dbTrans As OleDb.OleDbTransaction
        Dim substatus As Int32 = 0
        Dim masterDataState As DataRowState

        Dim placeofbirth_id As Object = New Object
        Dim bolConfirm As Boolean
        Dim bolConfirmDetail As Boolean = False

        bolConfirm = True

        Me.BindingContext(tbl_MstPlaceofbirth_Temp).EndCurrentEdit()
        Me.BindingContext(tbl_MstPlaceofbirthdetail).EndCurrentEdit()

        ' No prompt appears when both size snapshots still match and neither table has Modified
        ' rows. GetChanges(Modified) does not return Added rows, so edits to a record that has
        ' never been saved are caught only by the size comparison.
        If clsUtil.GetDataTableSize(tbl_MstPlaceofbirth_Temp) = tbl_MstPlaceofbirth_Temp_Size And tbl_MstPlaceofbirth_Temp.GetChanges(DataRowState.Modified) Is Nothing And _
            clsUtil.GetDataTableSize(tbl_MstPlaceofbirthdetail) = tbl_MstPlaceofbirthdetail_Size And tbl_MstPlaceofbirthdetail.GetChanges(DataRowState.Modified) Is Nothing Then

            bolConfirmDetail = False
            Return True
        End If
        bolConfirmDetail = True
        If Not DgvMstPlaceofbirth.CurrentCell Is Nothing Or bolConfirmDetail Then
            Me.BindingContext(tbl_MstPlaceofbirth_Temp).EndCurrentEdit()
            Dim tbl_MstPlaceofbirth_Temp_Changes As DataTable = tbl_MstPlaceofbirth_Temp.GetChanges()
            DgvMstPlaceofbirthdetail.EndEdit()
            Me.BindingContext(tbl_MstPlaceofbirthdetail).EndCurrentEdit()
            Dim tbl_MstPlaceofbirthdetail_Changes As DataTable = tbl_MstPlaceofbirthdetail.GetChanges()
            ' If the sizes differed but GetChanges finds nothing, the method returns True without
            ' asking.
            If tbl_MstPlaceofbirth_Temp_Changes IsNot Nothing Or tbl_MstPlaceofbirthdetail_Changes IsNot Nothing Then
                Dim Answer As DialogResult
                Dim Result As FormSaveResult

                Answer = MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Select Case Answer
                    Case Windows.Forms.DialogResult.Yes
                        RaiseEvent FormBeforeSave(placeofbirth_id)
                        'Saving Change
                        Dim bolResult As Boolean
                        dbConn.Open()
                        dbTrans = dbConn.BeginTransaction()
                        Try
                            ' Captured before SaveMaster and AcceptChanges alter the row state,
                            ' for the same reason as in uiMstPlaceofbirth_Save.
                            masterDataState = tbl_MstPlaceofbirth_Temp.Rows(0).RowState
                            placeofbirth_id = tbl_MstPlaceofbirth_Temp.Rows(0).Item("placeofbirth_id")

                            If tbl_MstPlaceofbirth_Temp_Changes IsNot Nothing Then

                                bolResult = uiMstPlaceofbirth_SaveMaster(dbConn, dbTrans, placeofbirth_id, tbl_MstPlaceofbirth_Temp_Changes, masterDataState)
                                If bolResult = False Then
                                    Throw New Exception("Cannot Save Master Data")
                                End If

                                tbl_MstPlaceofbirth_Temp.AcceptChanges()

                            End If


                            ' The commit happens only after the master write succeeded; any
                            ' exception in between rolls back instead.
                            dbTrans.Commit()

                            If masterDataState = DataRowState.Added Then
                                tbl_MstPlaceofbirth.Merge(tbl_MstPlaceofbirth_Temp)
                                Me.BindingContext(tbl_MstPlaceofbirth).Position = Me.BindingContext(tbl_MstPlaceofbirth).Count
                            ElseIf masterDataState = DataRowState.Modified Then
                                'update header
                                Dim row_index As Integer = Me.BindingContext(tbl_MstPlaceofbirth).Position
                                tbl_MstPlaceofbirth.Rows.Remove(tbl_MstPlaceofbirth.DefaultView(row_index).Row)
                                tbl_MstPlaceofbirth.Merge(tbl_MstPlaceofbirth_Temp)
                                Me.BindingContext(tbl_MstPlaceofbirth).Position = Me.BindingContext(tbl_MstPlaceofbirth).Count
                            End If
                            Result = FormSaveResult.SaveSuccess
                            MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            bolConfirm = True
                        Catch exp As Exception
                            ' Rolling back and returning False keeps the caller on the current
                            ' record with its edits intact.
                            dbTrans.Rollback()
                            Result = FormSaveResult.SaveError
                            MessageBox.Show("Data Cannot Be Saved" & vbNewLine & exp.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            bolConfirm = False
                        Finally
                            ' The connection is closed on both the success and the failure path.
                            dbConn.Close()
                        End Try
                        RaiseEvent FormAfterSave(placeofbirth_id, Result)
                    Case Windows.Forms.DialogResult.No
                        ' Moving on without saving leaves the pending edits in the working table
                        ' until it is next cleared or reloaded.
                        bolConfirm = True
                    Case Windows.Forms.DialogResult.Cancel
                        bolConfirm = False
                End Select
            Else
                bolConfirm = True
            End If
        End If
        Return bolConfirm

    End Function
    ''' <summary>
    ''' Returns True when the form is invalid; the only rule is a non-empty name. The Throw routes
    ''' the failure to the single warning in the Catch.
    ''' </summary>
    Private Function uiMstPlaceofbirth_FormError() As Boolean
        Try
            Dim issue As String = ""
            Dim bolFound As Boolean = False


            If obj_Placeofbirth_name.Text = "" Then
                issue = "Place of Birth Name Can't be Empty!!!"
                ' The marker is set before the throw, so it stays visible next to the field after
                ' the warning closes.
                objFormError.SetError(obj_Placeofbirth_name, issue)
                Throw New Exception(issue)
            End If
            ' The marker is cleared once the name passes.
            objFormError.SetError(obj_Placeofbirth_name, "")

        Catch exp As Exception
            MessageBox.Show(exp.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return True
        End Try
        Return False

    End Function
#End Region
    ''' <summary>
    ''' Reads the host parameters, binds the list grid, applies program settings and the service
    ''' URL, and takes the page size. It then lays out the form, binds the data controls, and starts
    ''' a blank record with the toolbar in its list-tab state.
    ''' </summary>
    Private Sub uiMstPlaceofbirth_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim objColl As New Collection

        objFormError.Clear()

        If Not Browser Is Nothing Then
            objColl = GetParameterCollection(Parameter)
            _PROGID = GetValueFromParameter(objColl, "PROGID")
            _SESSIONID = GetValueFromParameter(objColl, "SESSIONID")
            _Company = GetValueFromParameter(objColl, "Company")

            _Company_CANBE_CHANGED = GetBolValueFromParameter(objColl, "COMPANY_CANBE_CHANGED")
            _Company_CANBE_BROWSED = GetBolValueFromParameter(objColl, "Company_CANBE_BROWSED")
        End If

        DgvMstPlaceofbirth.DataSource = tbl_MstPlaceofbirth

        ' VB's And binds tighter than Or, so this reads as hosted with the name "MainControl", or
        ' standalone under any product name other than "TransBrowser".
        If (Not Browser Is Nothing And Me.Name = "MainControl" _
            Or Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then

            MergeProgramSetting(_PROGID)

        End If

        ' Set before any web service call; the open-row thread receives ServiceUrl separately.
        wsDataset.Url = ServiceUrl

        FormatToolbarList()

        If (Not Browser Is Nothing And Me.Name = "MainControl" _
            Or Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then

            ' Outside those two cases Page keeps its default of 0, so bnrow shows 0 and Retrieve
            ' returns without loading until a row count is entered.
            Page = GetSetting("page")
        End If
        bnrow.Text = Page
        InitLayoutUI()
        ' Bindings are cleared before being added, because adding the same binding twice throws.
        BindingStop()
        BindingStart()

        ' Gives the bound controls a row before the user switches to the data tab.
        uiMstPlaceofbirth_NewData()
        tbtnSave.Enabled = False
        tbtnDel.Enabled = False
        tbtnLoad.Enabled = True
        tbtnRowAdd.Enabled = False
        tbtnRowDel.Enabled = False
        tbtnQuery.Enabled = True

        chkSearchCompany.Enabled = _Company_CANBE_CHANGED
        cboSearchCompany.Enabled = _Company_CANBE_BROWSED
        If (Not Browser Is Nothing And Me.Name = "MainControl" _
            Or Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then



        End If
    End Sub

    ''' <summary>
    ''' Sets the toolbar and tab colours for the tab now shown. Entering the data tab opens the list
    ''' grid's current row, or starts a blank record when the list has none.
    ''' </summary>
    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged
        Select Case ftabMain.SelectedIndex
            Case 0 '--- List Tab Activated
                tbtnSave.Enabled = False
                tbtnDel.Enabled = False
                tbtnLoad.Enabled = True
                tbtnQuery.Enabled = True
                tbtnRowAdd.Enabled = False
                tbtnRowDel.Enabled = False
                ftabMain.TabPages(0).BackColor = System.Drawing.Color.WhiteSmoke
                ftabMain.TabPages(1).BackColor = System.Drawing.Color.Gainsboro
            Case 1 '--- Data Tab Activated
                tbtnSave.Enabled = True
                tbtnDel.Enabled = True
                tbtnLoad.Enabled = False
                tbtnQuery.Enabled = False
                tbtnRowAdd.Enabled = False
                tbtnRowDel.Enabled = False
                ftabMain.TabPages(0).BackColor = System.Drawing.Color.Gainsboro
                ftabMain.TabPages(1).BackColor = System.Drawing.Color.WhiteSmoke
                If DgvMstPlaceofbirth.CurrentRow IsNot Nothing Then
                    uiMstPlaceofbirth_OpenRow(DgvMstPlaceofbirth.CurrentRow.Index)
                Else
                    uiMstPlaceofbirth_NewData()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' During Selecting, SelectedIndex still holds the tab being left. So the save prompt runs when
    ''' moving away from the list tab, including programmatic switches from btnNew_Click and a
    ''' double-click, and Cancel keeps the list tab showing.
    ''' </summary>
    Private Sub ftabMain_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles ftabMain.Selecting
        Select Case ftabMain.SelectedIndex
            Case 0 '--- List Tab Receive Focus
                Dim Message As String = "Data has been changed. " & vbNewLine & "Save data changes ?"
                Dim Confirm As Boolean = uiMstPlaceofbirth_ConfirmSaveBeforeMove(Message)
                If Confirm = False Then
                    e.Cancel = True
                End If
            Case 1 '--- Data Tab Receive Focus
        End Select
    End Sub

    Private Sub DgvMstPlaceofbirth_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstPlaceofbirth.CellDoubleClick
        ' A double-click on a header has index -1 and is ignored.
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then
            Return
        End If
        If DgvMstPlaceofbirth.CurrentRow IsNot Nothing Then
            ' Changing the tab raises Selecting and SelectedIndexChanged, which load the row.
            ftabMain.SelectedIndex = 1
        End If
    End Sub

#Region "Constructor"
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
#End Region


    ''' <summary>
    ''' Called by the open-row worker when its fetch is done. Setting finish ends the wait loop in
    ''' OpenRowMaster.
    ''' </summary>
    Public Sub receiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        mdataset = mds
        finish = mfinish
        worker = mworker
    End Sub

    ''' <summary>
    ''' Fetches the record's header through clsThread_OpenRowPlaceOfBirth on a worker thread, waits until
    ''' receiveThread reports it, and loads it into tbl_MstPlaceofbirth_Temp as the unchanged state.
    ''' </summary>
    Private Function uiMstPlaceofbirth_OpenRowMaster(ByVal id As String, ByVal dbConn As OleDb.OleDbConnection) As Boolean
        ' Both fields are reset before the thread starts, so the loop waits for this call's result
        ' and not an earlier one.
        mdataset = New DataSet
        finish = False
        objThreadClass = New clsThread_OpenRowPlaceOfBirth(id, mdataset, ServiceUrl, Me, _CHANNEL, proxy, proxyip, proxyport, UserName, UserPassword)
        objNewThread = New System.Threading.Thread(AddressOf objThreadClass.StartThreadOpenRowMaster)
        objNewThread.Start()
        ' The loop keeps pumping messages so the loading form paints. Clicks on the form are also
        ' processed while it waits.
        While Not finish
            Application.DoEvents()
            System.Threading.Thread.Sleep(10)
        End While
        ' A missing or empty result becomes an exception that OpenRow reports.
        If mdataset Is Nothing OrElse mdataset.Tables.Count = 0 Then
            Throw New Exception("Cannot open record " & id)
        End If
        tbl_MstPlaceofbirth_Temp.Clear()
        tbl_MstPlaceofbirth_Temp.Merge(mdataset.Tables(0))
        ' Accepting the loaded row makes it Unchanged, and the new size snapshot means
        ' ConfirmSaveBeforeMove sees no edits right after opening.
        tbl_MstPlaceofbirth_Temp.AcceptChanges()
        tbl_MstPlaceofbirth_Temp_Size = clsUtil.GetDataTableSize(tbl_MstPlaceofbirth_Temp)
        Return True
    End Function

    ''' <summary>
    ''' Shows the pager and forces the page box to at least 1. It disables Next and Last on the last
    ''' page and Previous and First on page 1. For example, page 3 of 3 disables Next and Last and
    ''' enables Previous and First.
    ''' </summary>
    Private Function FormatToolbarList() As Boolean

        bnList.Visible = True
        bnpage.Enabled = True
        bntotalPages.Enabled = True

        bnRefresh.Enabled = True

        ' The text is compared with a number, so VB converts it; "0" matches and is replaced by 1.
        If bnList.Items.Item("bnpage").Text = 0 Then
            bnList.Items.Item("bnpage").Text = 1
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

    Private Sub bnMoveNextItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveNextItem.Click
        ' The button stays disabled while the page loads, so repeated clicks cannot stack
        ' requests; Finally enables it again.
        bnMoveNextItem.Enabled = False
        Try
            ' Stops at the page count from the last Retrieve. Non-numeric page text makes CInt
            ' throw, and the empty Catch leaves the page as it was.
            If CInt(bnpage.Text) >= CInt(bntotalPages.Text) Then Exit Sub
            bnpage.Text = CInt(bnpage.Text) + 1
            uiMstPlaceofbirth_Retrieve()
        Catch ex As Exception

        Finally
            bnMoveNextItem.Enabled = True
        End Try
    End Sub

    Private Sub bnMovePreviousItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMovePreviousItem.Click
        bnMovePreviousItem.Enabled = False
        Try
            ' Page 1 is the lower bound.
            If CInt(bnpage.Text) <= 1 Then Exit Sub
            bnpage.Text = CInt(bnpage.Text) - 1
            uiMstPlaceofbirth_Retrieve()
        Catch ex As Exception

        Finally
            bnMovePreviousItem.Enabled = True
        End Try
    End Sub

    Private Sub bnMoveLastItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveLastItem.Click
        bnMoveLastItem.Enabled = False
        Try
            ' Jumps to the page count computed by the last Retrieve.
            bnpage.Text = CInt(bntotalPages.Text)
            uiMstPlaceofbirth_Retrieve()
        Catch ex As Exception

        Finally
            bnMoveLastItem.Enabled = True
        End Try
    End Sub

    Private Sub bnMoveFirstItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveFirstItem.Click
        bnMoveFirstItem.Enabled = False
        Try
            ' Always reloads page 1 with the current filter and page size.
            bnpage.Text = 1
            uiMstPlaceofbirth_Retrieve()
        Catch ex As Exception

        Finally
            bnMoveFirstItem.Enabled = True
        End Try
    End Sub

    Private Sub bnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnRefresh.Click
        ' Reloads the current page with the current filter.
        uiMstPlaceofbirth_Retrieve()
    End Sub


End Class
