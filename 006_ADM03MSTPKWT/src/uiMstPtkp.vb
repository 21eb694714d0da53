Imports System.Data.OleDb

''' <summary>
''' A Windows Forms screen for browsing and editing PTKP master records, each with a name,
''' description, amount, company and audit fields, plus a detail grid. The list tab shows one page
''' of records at a time: DataFillPage fills tbl_MstPtkp using a filter built from the search panel.
''' The data tab edits a single record through controls bound to tbl_MstPtkp_Temp, which a
''' clsThread_OpenRowPTKP worker fills and hands back through receiveThread. Toolbar overrides pass
''' each action to a uiMstPtkp_* routine. Record moves and tab changes go through
''' uiMstPtkp_ConfirmSaveBeforeMove, which checks the tables against the sizes remembered at the
''' last new or open and may save inside an OleDb transaction. The Save button sends changes through
''' the web service instead, and both save paths then merge the saved record back into the list
''' table.
''' </summary>
Public Class uiMstPtkp

    ''' <summary>
    ''' Caption used as the title of every message box this screen shows.
    ''' </summary>
    Private Const mUiName As String = "Master PTKP"
    Private Const SHOW_SAVE_CONFIRMATION As Boolean = True


#Region "Base UI Public Event"

    ''' <summary>
    ''' Private events, so only handlers inside this class can subscribe; the id is passed ByRef so
    ''' a handler may replace it before the operation continues.
    ''' </summary>
    Private Event FormBeforeOpenRow(ByRef id As Object)
    Private Event FormAfterOpenRow(ByRef id As Object)
    Private Event FormBeforeSave(ByRef id As Object)
    Private Event FormAfterSave(ByRef id As Object, ByVal result As uiBase.FormSaveResult)
    Private Event FormBeforeNew()
    Private Event FormBeforeDelete(ByRef id As Object)
    Private Event FormAfterDelete(ByRef id As Object)

#End Region

    ''' <summary>
    ''' Tracks whether the search panel is open; btnQuery_Click keeps it in step with the panel's
    ''' visibility.
    ''' </summary>
    Private FILTER_QUERY_MODE As Boolean
    ''' <summary>
    ''' When True, First/Prev/Next/Last move on the data tab without offering to save pending
    ''' changes.
    ''' </summary>
    Private DATA_ISLOCKED As Boolean
    ''' <summary>
    ''' Shows validation messages next to the edit controls; uiMstPtkp_FormError sets and clears
    ''' them per control.
    ''' </summary>
    Dim objFormError As New ErrorProvider
    ''' <summary>
    ''' Snapshots of clsUtil.GetDataTableSize taken after a new or opened record;
    ''' uiMstPtkp_ConfirmSaveBeforeMove compares the live tables against them to decide whether
    ''' anything changed.
    ''' </summary>
    Dim tbl_MstPtkp_Temp_Size As Long
    Dim tbl_MstPtkpdetail_Size As Long

    ''' <summary>
    ''' tbl_MstPtkp holds the current list page, tbl_MstPtkp_Temp holds the one record bound to the
    ''' edit controls, and tbl_MstPtkpdetail backs the detail grid and is replaced each time new
    ''' data starts.
    ''' </summary>
    Private tbl_MstPtkp As DataTable = clsDataset.CreateTblMstPtkp()
    Private tbl_MstPtkp_Temp As DataTable = clsDataset.CreateTblMstPtkp()
    Private tbl_MstPtkpdetail As DataTable = clsDataset.CreateTblMstPtkpdetail()

    ''' <summary>
    ''' Web service proxy used for paged saves and deletes; its Url is assigned in the Load handler
    ''' before any call.
    ''' </summary>
    Friend wsDataset As New wsHRMSdtl.wsHRMSdtl
    ''' <summary>
    ''' Loading form shown while uiMstPtkp_OpenRow waits for the worker thread.
    ''' </summary>
    Public WithEvents fLoadingIndicator As New frmLoading

    ''' <summary>
    ''' Rows per list page. Load takes it from the "page" setting, and uiMstPtkp_Retrieve rereads it
    ''' from bnrow.
    ''' </summary>
    Friend Page As Integer

    Private bolcancelnewdialog As Boolean = True
    Private bolconfirmsavebeforemove As Boolean = True

    ''' <summary>
    ''' Both are recreated on every uiMstPtkp_OpenRowMaster call; the thread object is not reused
    ''' between opens.
    ''' </summary>
    Private objThreadClass As clsThread_OpenRowPTKP
    Private objNewThread As System.Threading.Thread

    ''' <summary>
    ''' Toggles the search panel, then sets both the filter flag and the toolbar button's check
    ''' state to match the new visibility.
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
    ''' Starts a blank record on the data tab. From the list tab it first switches tabs; from the
    ''' data tab it first offers to save, and Cancel or a failed save leaves the current record in
    ''' place.
    ''' </summary>
    Public Overrides Function btnNew_Click() As Boolean

        Me.Cursor = Cursors.WaitCursor
        Dim MessageBoxText As String

        ' Changing SelectedIndex raises Selecting and SelectedIndexChanged, which may prompt and
        ' open the current row, before uiMstPtkp_NewData below clears it again.
        If ftabMain.SelectedIndex = 0 Then
            ftabMain.SelectedIndex = 1
        Else
            MessageBoxText = "Data has been changed. " & vbCrLf & "Save data changes ?"
            Dim Confirmed As Boolean = uiMstPtkp_ConfirmSaveBeforeMove(MessageBoxText)
            If Confirmed = False Then
                Me.Cursor = Cursors.Arrow
                Exit Function
            End If
        End If

        Call uiMstPtkp_NewData()

        ' Row add/delete stay disabled after a new record, matching the state SelectedIndexChanged
        ' sets for the data tab.
        tbtnRowAdd.Enabled = False
        tbtnRowDel.Enabled = False
        Me.Cursor = Cursors.Arrow

        Return MyBase.btnNew_Click()

    End Function

    Public Overrides Function btnLoad_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstPtkp_Retrieve()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLoad_Click()
    End Function

    ''' <summary>
    ''' Validation runs first; when uiMstPtkp_FormError reports a problem this returns True without
    ''' saving or calling the base handler.
    ''' </summary>
    Public Overrides Function btnSave_Click() As Boolean
        If uiMstPtkp_FormError() = True Then
            Return True
        End If
        Me.Cursor = Cursors.WaitCursor
        Call uiMstPtkp_Save()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnSave_Click()
    End Function

    Public Overrides Function btnPrint_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstPtkp_Print()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrint_Click()
    End Function

    Public Overrides Function btnDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstPtkp_Delete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnDel_Click()
    End Function

    ''' <summary>
    ''' The return value comes from the base btnFirst_Click, as in btnRowDel_Click.
    ''' </summary>
    Public Overrides Function btnRowAdd_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstPtkp_RowDetilAdd()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnRowDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstPtkp_RowDetilDelete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnFirst_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstPtkp_First()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnPrev_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstPtkp_Prev()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrev_Click()
    End Function

    Public Overrides Function btnNext_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstPtkp_Next()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNext_Click()
    End Function

    Public Overrides Function btnLast_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstPtkp_Last()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLast_Click()
    End Function

    ''' <summary>
    ''' Builds the eight list columns by hand, each bound through its DataPropertyName. With
    ''' AutoGenerateColumns off, extra table columns such as company_id and rows stay hidden.
    ''' </summary>
    Private Function FormatDgvMstPtkp(ByRef objDgv As DataGridView) As Boolean
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "ptkp_modifydate", "ptkp_modifydate", "ptkp_modifydate", 100)
        ' Clearing first keeps repeated calls from duplicating columns.
        objDgv.Columns.Clear()
        objDgv.Columns.AddRange(New DataGridViewColumn() {CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "ptkp_id", "ID", "ptkp_id", 100), _
                                                         CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "ptkp_name", "Name", "ptkp_name", 100), _
                                                         CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "ptkp_description", "Description", "ptkp_description", 100), _
                                                         CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "ptkp_amount", "Amount", "ptkp_amount", 100), _
                                                         CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "ptkp_createby", "Create By", "ptkp_createby", 100), _
                                                         CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "ptkp_createdate", "Create Date", "ptkp_createdate", 100), _
                                                         CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "ptkp_modifyby", "Modify By", "ptkp_modifyby", 100), _
                                                         CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "ptkp_modifydate", "Modify Date", "ptkp_modifydate", 100)})

        With objDgv
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeRows = False
            .AutoGenerateColumns = False
            .ReadOnly = True
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
        End With
        tbtnRefresh.Enabled = False     'You must set to False then set to True in the methode of refresh procedure.
        tbtnPrintPreview.Enabled = False
        tbtnPrint.Enabled = False
    End Function

    ''' <summary>
    ''' Sets toolbar captions and lays out the tabs, search panel and list grid, then formats the
    ''' list grid.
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

        ' The anchor is built by adding flags; each flag is a distinct bit added once, so Bottom 2
        ' + Top 1 + Right 8 + Left 4 gives 15, pinning all four sides.
        ftabMain.Anchor = AnchorStyles.Bottom
        ftabMain.Anchor += AnchorStyles.Top
        ftabMain.Anchor += AnchorStyles.Right
        ftabMain.Anchor += AnchorStyles.Left

        ftabDataDetil.Anchor = AnchorStyles.Bottom
        ftabDataDetil.Anchor += AnchorStyles.Top
        ftabDataDetil.Anchor += AnchorStyles.Right
        ftabDataDetil.Anchor += AnchorStyles.Left

        ftabMain.TabPages(1).BackColor = Color.Gainsboro

        ' The search panel starts docked at the top and hidden; btnQuery_Click shows it.
        PnlDfSearch.Dock = DockStyle.Top
        PnlDfSearch.Visible = False

        PnlDfMain.Dock = DockStyle.Fill

        DgvMstPtkp.Dock = DockStyle.Fill
        Call FormatDgvMstPtkp(DgvMstPtkp)

        tbtnRowAdd.Visible = True
        tbtnRowDel.Visible = True
        ToolStripSeparator4.Visible = True

    End Function

    ''' <summary>
    ''' Clears the existing bindings so BindingStart can add new ones; adding a second Text binding
    ''' to a control that already has one raises an exception.
    ''' </summary>
    Private Function BindingStop() As Boolean

        obj_Ptkp_id.DataBindings.Clear()
        obj_Company_id.DataBindings.Clear()
        obj_Ptkp_name.DataBindings.Clear()
        obj_Ptkp_description.DataBindings.Clear()
        obj_Ptkp_amount.DataBindings.Clear()
        obj_Ptkp_createby.DataBindings.Clear()
        obj_Ptkp_createdate.DataBindings.Clear()
        obj_Ptkp_modifyby.DataBindings.Clear()
        obj_Ptkp_modifydate.DataBindings.Clear()


        Return True

    End Function

    ''' <summary>
    ''' Binds each edit control's Text to a column of tbl_MstPtkp_Temp. Because the bindings hold
    ''' that table object, the code elsewhere clears and merges it in place rather than assigning a
    ''' new table.
    ''' </summary>
    Private Function BindingStart() As Boolean

        obj_Ptkp_id.DataBindings.Add(New Binding("Text", tbl_MstPtkp_Temp, "ptkp_id"))
        obj_Company_id.DataBindings.Add(New Binding("Text", tbl_MstPtkp_Temp, "company_id"))
        obj_Ptkp_name.DataBindings.Add(New Binding("Text", tbl_MstPtkp_Temp, "ptkp_name"))
        obj_Ptkp_description.DataBindings.Add(New Binding("Text", tbl_MstPtkp_Temp, "ptkp_description"))
        obj_Ptkp_amount.DataBindings.Add(New Binding("Text", tbl_MstPtkp_Temp, "ptkp_amount"))
        obj_Ptkp_createby.DataBindings.Add(New Binding("Text", tbl_MstPtkp_Temp, "ptkp_createby"))
        obj_Ptkp_createdate.DataBindings.Add(New Binding("Text", tbl_MstPtkp_Temp, "ptkp_createdate"))
        obj_Ptkp_modifyby.DataBindings.Add(New Binding("Text", tbl_MstPtkp_Temp, "ptkp_modifyby"))
        obj_Ptkp_modifydate.DataBindings.Add(New Binding("Text", tbl_MstPtkp_Temp, "ptkp_modifydate"))

        Return True

    End Function

    ''' <summary>
    ''' Resets the form to one blank master row and an empty detail table, then records table sizes
    ''' so later change checks start from this state.
    ''' </summary>
    Private Function uiMstPtkp_NewData() As Boolean

        RaiseEvent FormBeforeNew()

        ' Clearing the temp table in place keeps the control bindings, which then show empty
        ' values.
        tbl_MstPtkp_Temp.Clear()
        objFormError.Clear()

        tbl_MstPtkpdetail.Clear()
        ' A new detail table instance replaces the old one, so the detail grid is given it as its
        ' DataSource again below.
        tbl_MstPtkpdetail = clsDataset.CreateTblMstPtkpdetail
        '======== Set Default table properties
        tbl_MstPtkpdetail.Columns("ptkp_id").DefaultValue = 0
        ' The default is cleared to DBNull before AutoIncrement is turned on, because a column
        ' cannot both auto-increment and carry a default value.
        tbl_MstPtkpdetail.Columns("ptkpdetail_line").DefaultValue = DBNull.Value
        tbl_MstPtkpdetail.Columns("ptkpdetail_line").AutoIncrement = True
        ' Detail lines number from 10 in steps of 10: the first added row gets 10, the second 20,
        ' the third 30.
        tbl_MstPtkpdetail.Columns("ptkpdetail_line").AutoIncrementSeed = 10
        tbl_MstPtkpdetail.Columns("ptkpdetail_line").AutoIncrementStep = 10
        '======== Set Data Sources For Binding
        DgvMstPtkpdetail.DataSource = tbl_MstPtkpdetail
        '======== Add New Row and Remember Intial Size of Temp Table
        Me.BindingContext(tbl_MstPtkp_Temp).EndCurrentEdit()
        Try
            ' AddNew through the currency manager creates the blank row the bound controls edit,
            ' and EndCurrentEdit commits it as an Added row before the sizes are snapshotted.
            Me.BindingContext(tbl_MstPtkp_Temp).AddNew()
            Me.BindingContext(tbl_MstPtkp_Temp).EndCurrentEdit()
            Me.BindingContext(tbl_MstPtkpdetail).EndCurrentEdit()
            ' These snapshots include the blank row, so uiMstPtkp_ConfirmSaveBeforeMove measures
            ' later edits against this state.
            tbl_MstPtkp_Temp_Size = clsUtil.GetDataTableSize(tbl_MstPtkp_Temp)
            tbl_MstPtkpdetail_Size = clsUtil.GetDataTableSize(tbl_MstPtkpdetail)
        Catch ex As Exception
            ' On failure only the exception's Source is shown and the size snapshots keep their
            ' previous values.
            MessageBox.Show(ex.Source)
        End Try

    End Function

    ''' <summary>
    ''' Reloads the current list page. It builds an optional filter from the search panel, fills
    ''' tbl_MstPtkp and recomputes the total page count.
    ''' </summary>
    Private Function uiMstPtkp_Retrieve() As Boolean

        Dim tmpRow As Integer
        Dim tmpWhere As String = ""
        Dim tmpWhere2 As Integer = 0
        Dim tmpSearch As String = ""
        Dim Categories As String
        Dim Searchtxt As String = ""

        Categories = cboCategories.SelectedItem
        tmpWhere = Searchtxt

        ' The list is emptied before the Try, so an early exit or error leaves the grid with no
        ' rows.
        tbl_MstPtkp.Clear()
        Try
            ' A zero or negative rows-per-page value exits the Try with the list empty;
            ' non-numeric text in bnrow throws and is reported by the Catch.
            Page = bnrow.Text
            If Not Page > 0 Then
                Exit Try
            End If
            ' untuk cbocategories 
            If chkCategories.Checked = True Then
                ' Categories holds one selected value, so at most one of these branches runs and
                ' Searchtxt ends as " (clause) " or stays empty for no filter. All three read
                ' txtSearchID; ID goes through RefParser, while DESCRIPTION and NAME go through
                ' RefParserLike.
                If Categories = "ID" Then
                    tmpSearch = clsUtil.RefParser("ptkp_id", txtSearchID)
                    If Searchtxt = "" Then
                        Searchtxt = " (" & tmpSearch & ") "
                    Else
                        Searchtxt = Searchtxt & " AND  (" & tmpSearch & ") "
                    End If
                End If

                If Categories = "DESCRIPTION" Then
                    tmpSearch = clsUtil.RefParserLike("ptkp_description", txtSearchID)
                    If Searchtxt = "" Then
                        Searchtxt = " (" & tmpSearch & ") "
                    Else
                        Searchtxt = Searchtxt & " AND  (" & tmpSearch & ") "
                    End If
                End If

                If Categories = "NAME" Then
                    tmpSearch = clsUtil.RefParserLike("ptkp_name", txtSearchID)
                    If Searchtxt = "" Then
                        Searchtxt = " (" & tmpSearch & ") "
                    Else
                        Searchtxt = Searchtxt & " AND  (" & tmpSearch & ") "
                    End If
                End If
            End If

            tmpWhere = Searchtxt

            ' Arguments are the target table, the stored procedure name, the filter, the page
            ' number from bnpage, the rows per page and the channel.
            DataFillPage(tbl_MstPtkp, "gcMstPtkp_SelectWS", tmpWhere, CInt(bnpage.Text), Page, _CHANNEL)
            If tbl_MstPtkp.Rows.Count > 0 Then
                ' Every returned row carries a "rows" column; the first row's value is taken as
                ' the total match count, and tmpRow stays 0 when the page is empty.
                tmpRow = tbl_MstPtkp.Rows(0)("rows")
            End If
            DgvMstPtkp.DataSource = tbl_MstPtkp
            ' Total pages is the ceiling of tmpRow / Page. With 45 rows and Page 20, 45 Mod 20 = 5
            ' is positive, so Floor(2.25) + 1 = 3. With 40 rows it is 40 / 20 = 2, and 0 rows
            ' gives 0.
            bntotalPages.Text = IIf((tmpRow Mod Page) > 0, Math.Floor(tmpRow / Page) + 1, tmpRow / Page)
            ' Called after the total is known, so the page buttons reflect the new count.
            FormatToolbarList()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Toolbar save path: commits pending edits, sends changed master rows to the web service and
    ''' refreshes the list. It raises FormBeforeSave and FormAfterSave around the work, and
    ''' FormAfterSave also runs on failure.
    ''' </summary>
    Private Function uiMstPtkp_Save() As Boolean

        Dim SenderConnection As New OleDbConnection(DSN)
        Dim SenderTransaction As OleDbTransaction
        Dim MasterKey As Integer = 0
        Dim ChangeMasterRowsState As DataRowState
        Dim ID As Object = New Object
        Dim bolRes As Boolean
        Dim FormAfterSaveResult As uiBase.FormSaveResult
        Dim dataset_temp As New DataSet

        '=== Raise event before save
        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeSave(ID)

        '=== Commit data before save
        Me.BindingContext(tbl_MstPtkp_Temp).EndCurrentEdit()
        ' GetChanges returns Nothing when no rows were added, changed or deleted; the Or test
        ' below uses that to detect changes.
        Dim tbl_MstPtkp_Temp_Changes As DataTable = tbl_MstPtkp_Temp.GetChanges()
        ' Ending the grid edit first pushes a cell still being typed into the detail table before
        ' its changes are read.
        DgvMstPtkpdetail.EndEdit()
        Me.BindingContext(tbl_MstPtkpdetail).EndCurrentEdit()
        Dim tbl_MstPtkpdetail_Changes As DataTable = tbl_MstPtkpdetail.GetChanges()

        '=== Check changes in both tables
        If tbl_MstPtkp_Temp_Changes IsNot Nothing Or _
           tbl_MstPtkpdetail_Changes IsNot Nothing Then

            '=== Save data to database
            Try

                '=== Save data to Master Data (tbl_MstPtkp_Temp)
                ChangeMasterRowsState = tbl_MstPtkp_Temp.Rows(0).RowState

                ' The row state and id are read before the service call, because the Clear, Merge
                ' and AcceptChanges below reset the temp row to Unchanged.
                ID = tbl_MstPtkp_Temp.Rows(0)("ptkp_id")
                If tbl_MstPtkp_Temp_Changes IsNot Nothing Then
                    dataset_temp.Tables.Add(tbl_MstPtkp_Temp_Changes)
                    ' The table is renamed so the merge below can find it in dataset_temp by that
                    ' name.
                    dataset_temp.Tables(dataset_temp.Tables.Count - 1).TableName = "tbl_ptkp_Temp"

                End If

                ' The service receives the dataset (holding tbl_ptkp_Temp, or no table when only
                ' detail rows changed), the id as a string and UserName. A False result becomes an
                ' exception so the Catch reports it.
                bolRes = wsDataset.uiMstPTKP_Save(dataset_temp, CType(ID, String), UserName)
                If bolRes = False Then
                    Throw New Exception("Cannot Save Master Data")
                End If

                If tbl_MstPtkp_Temp_Changes IsNot Nothing Then
                    ' The temp table is rebuilt in place from the dataset's tbl_ptkp_Temp and
                    ' accepted, so the next change check finds no modified rows.
                    tbl_MstPtkp_Temp.Clear()
                    tbl_MstPtkp_Temp.Merge(dataset_temp.Tables("tbl_ptkp_Temp"))
                    tbl_MstPtkp_Temp.AcceptChanges()
                End If


                '=== Refresh PTKP List
                If ChangeMasterRowsState = DataRowState.Added Then
                    ' A new record is merged into the list page, and the position is set to Count
                    ' to move to the end of the list.
                    tbl_MstPtkp.Merge(tbl_MstPtkp_Temp)
                    Me.BindingContext(tbl_MstPtkp).Position = Me.BindingContext(tbl_MstPtkp).Count
                ElseIf ChangeMasterRowsState = DataRowState.Modified Then
                    ' For an edited record, the list row at the current binding position, read
                    ' through DefaultView so the sorted order is used, is removed and replaced by
                    ' the merged temp row. This relies on that position still pointing at the
                    ' record being edited.
                    Dim ChangedRowidx As Integer = Me.BindingContext(tbl_MstPtkp).Position
                    tbl_MstPtkp.Rows.Remove(tbl_MstPtkp.DefaultView(ChangedRowidx).Row)
                    tbl_MstPtkp.Merge(tbl_MstPtkp_Temp)
                    Me.BindingContext(tbl_MstPtkp).Position = Me.BindingContext(tbl_MstPtkp).Count
                End If


                FormAfterSaveResult = uiBase.FormSaveResult.SaveSuccess
                MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Catch ex As Exception
                FormAfterSaveResult = uiBase.FormSaveResult.SaveError
                MessageBox.Show("Data Cannot Be Saved" & vbCrLf & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
            End Try
        Else
            ' With no pending changes nothing is sent, and FormAfterSave still runs with
            ' Nochanges.
            FormAfterSaveResult = uiBase.FormSaveResult.Nochanges
            MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        '=== Raise event after save
        RaiseEvent FormAfterSave(ID, FormAfterSaveResult)
        Me.Cursor = Cursors.Arrow

    End Function

    ''' <summary>
    ''' Writes the rows of objTbl through a DataAdapter: Added rows use the insert procedure and
    ''' Modified rows use the update procedure. Both commands join dbTrans, so the caller decides
    ''' whether to commit or roll back.
    ''' </summary>
    Private Function uiMstPtkp_SaveMaster(ByRef dbConn As OleDbConnection, ByRef dbTrans As OleDbTransaction, ByRef ptkp_id As Object, ByVal objTbl As DataTable, ByVal MasterDataState As DataRowState) As Boolean
        Dim InsertMaster As New OleDbCommand("gcMstPtkp_Insert", dbConn)
        InsertMaster.CommandType = CommandType.StoredProcedure
        ' OleDb binds parameters by position, not by name, so this order must match the stored
        ' procedure's parameter list; each parameter reads the row column named last.
        InsertMaster.Parameters.Add(New OleDbParameter("@ptkp_id", OleDbType.VarWChar, 100, "ptkp_id"))
        InsertMaster.Parameters.Add(New OleDbParameter("@company_id", OleDbType.VarWChar, 4, "company_id"))
        InsertMaster.Parameters.Add(New OleDbParameter("@ptkp_name", OleDbType.VarWChar, 50, "ptkp_name"))
        InsertMaster.Parameters.Add(New OleDbParameter("@ptkp_description", OleDbType.VarWChar, 200, "ptkp_description"))
        ' Amount is sent as a 4-byte integer and the audit dates as DBTimeStamp, matching the same
        ' layout in the update command.
        InsertMaster.Parameters.Add(New OleDbParameter("@ptkp_amount", OleDbType.Integer, 4, "ptkp_amount"))
        InsertMaster.Parameters.Add(New OleDbParameter("@ptkp_createby", OleDbType.VarWChar, 100, "ptkp_createby"))
        InsertMaster.Parameters.Add(New OleDbParameter("@ptkp_createdate", OleDbType.DBTimeStamp, 8, "ptkp_createdate"))
        InsertMaster.Parameters.Add(New OleDbParameter("@ptkp_modifyby", OleDbType.VarWChar, 100, "ptkp_modifyby"))
        InsertMaster.Parameters.Add(New OleDbParameter("@ptkp_modifydate", OleDbType.DBTimeStamp, 8, "ptkp_modifydate"))


        Dim UpdateMaster As New OleDbCommand("gcMstPtkp_Update", dbConn)
        UpdateMaster.CommandType = CommandType.StoredProcedure
        UpdateMaster.Parameters.Add(New OleDbParameter("@ptkp_id", OleDbType.VarWChar, 100, "ptkp_id"))
        UpdateMaster.Parameters.Add(New OleDbParameter("@company_id", OleDbType.VarWChar, 4, "company_id"))
        UpdateMaster.Parameters.Add(New OleDbParameter("@ptkp_name", OleDbType.VarWChar, 50, "ptkp_name"))
        UpdateMaster.Parameters.Add(New OleDbParameter("@ptkp_description", OleDbType.VarWChar, 200, "ptkp_description"))
        UpdateMaster.Parameters.Add(New OleDbParameter("@ptkp_amount", OleDbType.Integer, 4, "ptkp_amount"))
        UpdateMaster.Parameters.Add(New OleDbParameter("@ptkp_createby", OleDbType.VarWChar, 100, "ptkp_createby"))
        UpdateMaster.Parameters.Add(New OleDbParameter("@ptkp_createdate", OleDbType.DBTimeStamp, 8, "ptkp_createdate"))
        UpdateMaster.Parameters.Add(New OleDbParameter("@ptkp_modifyby", OleDbType.VarWChar, 100, "ptkp_modifyby"))
        UpdateMaster.Parameters.Add(New OleDbParameter("@ptkp_modifydate", OleDbType.DBTimeStamp, 8, "ptkp_modifydate"))

        InsertMaster.Transaction = dbTrans
        UpdateMaster.Transaction = dbTrans

        '=== Create DataAdapter and Add Command to Update Master data from form. 
        Dim DaptMaster As New OleDbDataAdapter()
        DaptMaster.UpdateCommand = UpdateMaster
        DaptMaster.InsertCommand = InsertMaster

        Try
            DaptMaster.Update(objTbl)
            ' The id is read back from the first row written and returned to the caller through
            ' the ByRef parameter; the temp table is then rebuilt in place from objTbl.
            ptkp_id = objTbl.Rows(0)("ptkp_id")
            tbl_MstPtkp_Temp.Clear()
            tbl_MstPtkp_Temp.Merge(objTbl)
        Catch ex As OleDb.OleDbException
            ' Both failure kinds are rethrown with the method name, and the OleDb case adds an
            ' "OLE DB Error" prefix, so the caller's Catch can roll back and show the text.
            Throw New Exception("Error Saving Data at Me.uiMstPtkp_SaveMaster(tbl_MstPtkp_Temp_Changes)" & vbCrLf & _
                                "OLE DB Error: " & ex.Message)
        Catch ex As Exception
            Throw New Exception("Error Saving Data at Me.uiMstPtkp_SaveMaster(tbl_MstPtkp_Temp_Changes)" & vbCrLf & _
                                ex.Message)
        End Try
        ' Returns True whenever Update finishes; every failure reaches the caller as an exception.
        Return True
    End Function

    Private Function uiMstPtkp_Print() As Boolean
    End Function

    ''' <summary>
    ''' Deletes the record under the list grid's current row after a Yes/No prompt. FormBeforeDelete
    ''' and FormAfterDelete are raised whether or not anything is deleted.
    ''' </summary>
    Private Function uiMstPtkp_Delete() As Boolean
        Dim MessageBoxResult As String = ""
        Dim MessageBoxText As String = ""
        Dim id As Object = New Object

        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeDelete(id)
        '=== Validate Data
        Me.Cursor = Cursors.WaitCursor

        '=== Delete Data
        If DgvMstPtkp.CurrentRow IsNot Nothing Then
            MessageBoxText = "Are you sure want to delete data ?"
            ' The DialogResult is stored in a string and compared with vbYes, whose value equals
            ' DialogResult.Yes.
            MessageBoxResult = MessageBox.Show(MessageBoxText, mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If MessageBoxResult = vbYes Then
                uiMstPtkp_DeleteRow(DgvMstPtkp.CurrentRow.Index)
            End If
        End If

        RaiseEvent FormAfterDelete(id)
        Me.Cursor = Cursors.Arrow

    End Function

    ''' <summary>
    ''' Deletes the record on the server, then moves the selection and removes the list row. Any
    ''' exception from the service call skips the list changes, so the grid keeps the row.
    ''' </summary>
    Private Function uiMstPtkp_DeleteRow(ByVal rowIndex As Integer) As Boolean

        Dim newSelectedRowNum As Integer
        ' The id comes from the grid cell, so rowIndex is a grid row index, not a table index.
        Dim ptkp_id As String = DgvMstPtkp.Rows(rowIndex).Cells("PTKP_id").Value
        Try
            wsDataset.uiMstPTKP_DeleteRow(ptkp_id)
            If DgvMstPtkp.Rows.Count > 1 Then
                ' Deleting the first row opens row 1 before removing row 0, so the opened record
                ' becomes the new first row.
                If rowIndex = 0 Then
                    newSelectedRowNum = rowIndex + 1
                    uiMstPtkp_OpenRow(newSelectedRowNum) ' the next row (index 1) becomes the selected row
                    tbl_MstPtkp.Rows.Remove(tbl_MstPtkp.DefaultView(rowIndex).Row)
                ElseIf rowIndex = DgvMstPtkp.Rows.Count - 1 Then

                    ' Deleting the last row opens the row above it first.
                    newSelectedRowNum = rowIndex - 1
                    uiMstPtkp_OpenRow(newSelectedRowNum)
                    tbl_MstPtkp.Rows.Remove(tbl_MstPtkp.DefaultView(rowIndex).Row)
                Else ' rowindex = > 1
                    ' For a middle row the removal happens first, so the same index then holds the
                    ' following record. With 5 rows, deleting index 2 opens what was index 3.
                    tbl_MstPtkp.Rows.Remove(tbl_MstPtkp.DefaultView(rowIndex).Row)
                    uiMstPtkp_OpenRow(rowIndex)


                End If
            Else
                ' With only one row left, the edit table is emptied as well as the list.
                tbl_MstPtkp_Temp.Clear()
                tbl_MstPtkp.Rows.Remove(tbl_MstPtkp.DefaultView(rowIndex).Row)
            End If

        Catch ex As OleDb.OleDbException
            MessageBox.Show(ex.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
        End Try
    End Function

    ''' <summary>
    ''' Opens the list row at rowIndex into the edit table through the worker thread. Errors are
    ''' shown in a message box rather than thrown, and the method returns True either way.
    ''' </summary>
    Private Function uiMstPtkp_OpenRow(ByVal rowIndex As Integer) As Boolean

        Dim dBConn As New OleDbConnection(DSN)
        ' The id is read from the grid before the events fire; a FormBeforeOpenRow handler may
        ' replace it.
        Dim ID As String = DgvMstPtkp.Rows(rowIndex).Cells("ptkp_id").Value


        Me.Cursor = Cursors.WaitCursor

        '=== Raise Event FormBeforeOpenRow
        RaiseEvent FormBeforeOpenRow(ID)


        ' The loading form is hidden in Finally, so it also closes when the open fails.
        Me.fLoadingIndicator.Show()

        Try
            uiMstPtkp_OpenRowMaster(ID, dBConn)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Master PTKP: uiMstPtkp_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            fLoadingIndicator.Hide()

        End Try

        '=== Raise Event FormAfterOpenRow
        RaiseEvent FormAfterOpenRow(ID)
        Me.Cursor = Cursors.Arrow

        Return True

    End Function

    ''' <summary>
    ''' Adds a detail row through the currency manager; ptkpdetail_line takes the next
    ''' auto-increment value, and the row is committed by a later EndCurrentEdit in a save or change
    ''' check.
    ''' </summary>
    Private Function uiMstPtkp_RowDetilAdd() As Boolean
        Me.BindingContext(tbl_MstPtkpdetail).AddNew()
    End Function

    ''' <summary>
    ''' Removes the detail grid's current row. SelectedCells(0) throws when no cell is selected, and
    ''' that exception ends the method.
    ''' </summary>
    Private Function uiMstPtkp_RowDetilDelete() As Boolean
        Dim SelectedCell As DataGridViewCell
        Try
            SelectedCell = DgvMstPtkpdetail.SelectedCells(0)
        Catch ex As Exception

            Exit Function
        End Try
        If DgvMstPtkpdetail.CurrentRow IsNot Nothing Then
            ' The grid's new-row placeholder is skipped; removing a bound row deletes the matching
            ' row in tbl_MstPtkpdetail.
            If Not DgvMstPtkpdetail.CurrentRow.IsNewRow Then
                DgvMstPtkpdetail.Rows.Remove(DgvMstPtkpdetail.CurrentRow)
            End If
        End If

    End Function

    ''' <summary>
    ''' Moves to the first list row. On the data tab it first offers to save unless DATA_ISLOCKED,
    ''' and a False answer leaves the selection where it is.
    ''' </summary>
    Private Function uiMstPtkp_First() As Boolean
        Dim MessageBoxText As String
        Dim CurrentTab As Integer
        Dim Confirmed As Boolean
        MessageBoxText = "Data has been changed. " & vbCrLf & "Save data changes before move to first record ?"
        CurrentTab = ftabMain.SelectedIndex

        If DgvMstPtkp.Rows.Count > 0 Then
            If CurrentTab = 1 Then
                If DATA_ISLOCKED Then
                    Confirmed = True
                Else
                    Confirmed = uiMstPtkp_ConfirmSaveBeforeMove(MessageBoxText)
                End If
            Else
                Confirmed = True
            End If
            If Confirmed Then
                ' Setting CurrentCell on column 1 (Name) of row 0 moves the grid's current row,
                ' which uiMstPtkp_RefreshPosition then reads.
                DgvMstPtkp.CurrentCell = DgvMstPtkp.Item(1, 0)
                uiMstPtkp_RefreshPosition()
            End If
        End If
    End Function

    ''' <summary>
    ''' Same confirmation pattern as uiMstPtkp_First; the move happens only when the current row is
    ''' not already the first.
    ''' </summary>
    Private Function uiMstPtkp_Prev() As Boolean
        Dim MessageBoxText As String
        Dim CurrentTab As Integer
        Dim Confirmed As Boolean
        MessageBoxText = "Data has been changed. " & vbCrLf & "Save data changes before move to previous record ?"
        CurrentTab = ftabMain.SelectedIndex

        If DgvMstPtkp.Rows.Count > 0 Then
            If CurrentTab = 1 Then
                If DATA_ISLOCKED Then
                    Confirmed = True
                Else
                    Confirmed = uiMstPtkp_ConfirmSaveBeforeMove(MessageBoxText)
                End If
            Else
                Confirmed = True
            End If

            If Confirmed Then
                If DgvMstPtkp.CurrentCell.RowIndex > 0 Then
                    DgvMstPtkp.CurrentCell = DgvMstPtkp.Item(1, DgvMstPtkp.CurrentCell.RowIndex - 1)
                    uiMstPtkp_RefreshPosition()
                End If
            End If
        End If

    End Function

    ''' <summary>
    ''' Same confirmation pattern; the move happens only while the current row is below the last
    ''' index.
    ''' </summary>
    Private Function uiMstPtkp_Next() As Boolean
        Dim MessageBoxText As String
        Dim CurrentTab As Integer
        Dim Confirmed As Boolean
        MessageBoxText = "Data has been changed. " & vbCrLf & "Save data changes before move to next record ?"
        CurrentTab = ftabMain.SelectedIndex

        If DgvMstPtkp.Rows.Count > 0 Then
            If CurrentTab = 1 Then
                If DATA_ISLOCKED Then
                    Confirmed = True
                Else
                    Confirmed = uiMstPtkp_ConfirmSaveBeforeMove(MessageBoxText)
                End If
            Else
                Confirmed = True
            End If

            If Confirmed Then
                If DgvMstPtkp.CurrentCell.RowIndex < DgvMstPtkp.Rows.Count - 1 Then
                    DgvMstPtkp.CurrentCell = DgvMstPtkp.Item(1, DgvMstPtkp.CurrentCell.RowIndex + 1)
                    uiMstPtkp_RefreshPosition()
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Same confirmation pattern, targeting the last grid row.
    ''' </summary>
    Private Function uiMstPtkp_Last() As Boolean
        Dim MessageBoxText As String
        Dim CurrentTab As Integer
        Dim Confirmed As Boolean
        MessageBoxText = "Data has been changed. " & vbCrLf & "Save data changes before move to next record ?"
        CurrentTab = ftabMain.SelectedIndex

        If DgvMstPtkp.Rows.Count > 0 Then
            If CurrentTab = 1 Then
                If DATA_ISLOCKED Then
                    Confirmed = True
                Else
                    Confirmed = uiMstPtkp_ConfirmSaveBeforeMove(MessageBoxText)
                End If
            Else
                Confirmed = True
            End If

            If Confirmed Then
                DgvMstPtkp.CurrentCell = DgvMstPtkp.Item(1, DgvMstPtkp.Rows.Count - 1)
                uiMstPtkp_RefreshPosition()
            End If
        End If

    End Function

    ''' <summary>
    ''' Reopens the grid's current row only when the data tab is showing; on the list tab moving the
    ''' selection is enough.
    ''' </summary>
    Private Function uiMstPtkp_RefreshPosition() As Boolean
        Dim CurrentTab As Integer
        CurrentTab = ftabMain.SelectedIndex
        If CurrentTab = 1 Then
            uiMstPtkp_OpenRow(DgvMstPtkp.CurrentRow.Index)
        End If
    End Function

    ''' <summary>
    ''' Returns True when the caller may move on and False to stop it. It offers to save when the
    ''' tables differ from the last snapshot, and on Yes saves the master through
    ''' uiMstPtkp_SaveMaster inside one OleDb transaction.
    ''' </summary>
    Private Function uiMstPtkp_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean

        Dim SenderConnection As New OleDbConnection(DSN)
        Dim SenderTransaction As OleDbTransaction
        Dim MasterKey As Integer = 0
        Dim MessageBoxResult As DialogResult
        Dim ChangeMasterRowsState As DataRowState
        Dim objResult As DialogResult
        Dim ID As Object = New Object

        Dim IsDataSaved As Boolean = True
        Dim FormAfterSaveResult As uiBase.FormSaveResult
        Dim IsDataSaveFinish As Boolean = False

        ' Pending control edits are committed first so the size and change checks see them.
        Me.BindingContext(tbl_MstPtkp_Temp).EndCurrentEdit()
        Me.BindingContext(tbl_MstPtkpdetail).EndCurrentEdit()

        ' Fast path with no prompt: both table sizes match their snapshots and neither table has
        ' Modified rows. And evaluates all four tests.
        If clsUtil.GetDataTableSize(tbl_MstPtkp_Temp) = tbl_MstPtkp_Temp_Size And tbl_MstPtkp_Temp.GetChanges(DataRowState.Modified) Is Nothing And clsUtil.GetDataTableSize(tbl_MstPtkpdetail) = tbl_MstPtkpdetail_Size And tbl_MstPtkpdetail.GetChanges(DataRowState.Modified) Is Nothing Then
            IsDataSaveFinish = False
            Return True
        End If

        ' IsDataSaveFinish is True here, so the block below runs whether or not the list grid has
        ' a current cell.
        IsDataSaveFinish = True
        If DgvMstPtkp.CurrentCell IsNot Nothing Or IsDataSaveFinish = True Then
            '=== Commit data before save
            Me.BindingContext(tbl_MstPtkp_Temp).EndCurrentEdit()
            Dim tbl_MstPtkp_Temp_Changes As DataTable = tbl_MstPtkp_Temp.GetChanges()
            DgvMstPtkpdetail.EndEdit()
            Me.BindingContext(tbl_MstPtkpdetail).EndCurrentEdit()
            Dim tbl_MstPtkpdetail_Changes As DataTable = tbl_MstPtkpdetail.GetChanges()

            '=== Check changes in both tables
            If tbl_MstPtkp_Temp_Changes IsNot Nothing Or _
               tbl_MstPtkpdetail_Changes IsNot Nothing Then

                '=== Ask user before save
                objResult = MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

                ' Yes saves, No lets the move continue with the edits left in the tables until the
                ' next open or new clears them, and Cancel returns False.
                Select Case objResult
                    Case DialogResult.Yes       '=== Save data

                        '=== Raise event before save
                        RaiseEvent FormBeforeSave(ID)

                        ' The connection and transaction are opened outside the Try, so a failure
                        ' here propagates to the caller.
                        SenderConnection.Open()
                        SenderTransaction = SenderConnection.BeginTransaction

                        '=== Save data to database
                        Try

                            '=== Save data to Master Data (tbl_MstPtkp_Temp)
                            ChangeMasterRowsState = tbl_MstPtkp_Temp.Rows(0).RowState

                            ID = tbl_MstPtkp_Temp.Rows(0)("ptkp_id")

                            If tbl_MstPtkp_Temp_Changes IsNot Nothing Then
                                Dim bolMasterSave As Boolean
                                ' ID is passed ByRef and comes back with the id of the row just
                                ' written.
                                bolMasterSave = uiMstPtkp_SaveMaster(SenderConnection, SenderTransaction, ID, tbl_MstPtkp_Temp_Changes, ChangeMasterRowsState)
                                If bolMasterSave = False Then
                                    Throw New Exception("Cannot Save Master Data")
                                End If
                                tbl_MstPtkp_Temp.AcceptChanges()
                            End If

                            ' The commit happens only after the master write succeeds; the list is
                            ' refreshed afterwards from the rebuilt temp table.
                            SenderTransaction.Commit()

                            '=== Refresh PTKP List
                            If ChangeMasterRowsState = DataRowState.Added Then
                                ' Same list refresh as in uiMstPtkp_Save: append for a new record,
                                ' or replace the row at the current position for an edited one.
                                tbl_MstPtkp.Merge(tbl_MstPtkp_Temp)
                                Me.BindingContext(tbl_MstPtkp).Position = Me.BindingContext(tbl_MstPtkp).Count
                            ElseIf ChangeMasterRowsState = DataRowState.Modified Then
                                Dim ChangedRowidx As Integer = Me.BindingContext(tbl_MstPtkp).Position
                                tbl_MstPtkp.Rows.Remove(tbl_MstPtkp.DefaultView(ChangedRowidx).Row)
                                tbl_MstPtkp.Merge(tbl_MstPtkp_Temp)
                                Me.BindingContext(tbl_MstPtkp).Position = Me.BindingContext(tbl_MstPtkp).Count
                            End If

                            FormAfterSaveResult = uiBase.FormSaveResult.SaveSuccess
                            MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            IsDataSaved = True

                        Catch ex As Exception
                            ' On any failure the transaction is rolled back and False is returned,
                            ' so the move or tab change is cancelled.
                            SenderTransaction.Rollback()
                            FormAfterSaveResult = uiBase.FormSaveResult.SaveError
                            MessageBox.Show("Data Cannot Be Saved" & vbCrLf & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            IsDataSaved = False
                        Finally
                            ' The connection is closed whether the save succeeded or not.
                            SenderConnection.Close()
                        End Try

                        '=== Raise event after save
                        RaiseEvent FormAfterSave(ID, FormAfterSaveResult)

                    Case DialogResult.No        '=== Without save
                        IsDataSaved = True

                    Case DialogResult.Cancel    '=== Cancel process
                        IsDataSaved = False

                    Case DialogResult.Abort     '=== not use here
                    Case DialogResult.Retry     '=== not use here
                    Case DialogResult.Ignore    '=== not use here

                End Select
            Else
                ' Sizes differed but GetChanges found nothing, so the move proceeds without a
                ' prompt.
                IsDataSaved = True
            End If
        End If
        Return IsDataSaved
    End Function

    ''' <summary>
    ''' Returns True after showing a warning for the first failed check, and False when all pass;
    ''' the error icon is set on the offending control.
    ''' </summary>
    Private Function uiMstPtkp_FormError() As Boolean
        Try
            Dim txt As String = ""
            Dim bolRes As Boolean = False

            If obj_Ptkp_name.Text = "" Then
                txt = "PTKP Name Can't be Empty!!!"
                objFormError.SetError(obj_Ptkp_name, txt)
                Throw New Exception(txt)
            Else
                objFormError.SetError(obj_Ptkp_name, "")
            End If

            ' The test compares text, so "0" fails here while "00" or "0.0" passes this check.
            If obj_Ptkp_amount.Text = "0" Then
                txt = "PTKP Amount Can't be Zero!!!"
                objFormError.SetError(obj_Ptkp_amount, txt)
                Throw New Exception(txt)
            End If
            ' An empty amount fails IsNumeric here, so it receives the "Amount Must be a Number"
            ' message.
            If Not IsNumeric(obj_Ptkp_amount.Text) Then
                txt = "Amount Must be a Number"
                objFormError.SetError(obj_Ptkp_amount, txt)
                Throw New Exception(txt)
            Else
                objFormError.SetError(obj_Ptkp_amount, "")
            End If

            '=== check amount ptkp
            If obj_Ptkp_amount.Text = "" Then
                txt = "PTKP Amount Can't be Empty!!!"
                objFormError.SetError(obj_Ptkp_amount, txt)
                Throw New Exception(txt)
            End If
            If Not IsNumeric(obj_Ptkp_amount.Text) Then
                txt = "Amount Must be a Number"
                objFormError.SetError(obj_Ptkp_amount, txt)
                Throw New Exception(txt)
            Else
                objFormError.SetError(obj_Ptkp_amount, "")
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return True
        End Try

        Return False

    End Function

    ''' <summary>
    ''' Reads host parameters, sets the service URL and page size, then lays out, binds and starts a
    ''' blank record. InitLayoutUI, BindingStop, BindingStart and uiMstPtkp_NewData must run in that
    ''' order so the blank row exists for the new bindings.
    ''' </summary>
    Private Sub uiMstPtkp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim Parameters As New Collection
        objFormError.Clear()

        ' When hosted in a browser, program, session and company settings come from the parameter
        ' collection; otherwise the field defaults stay.
        If Not Browser Is Nothing Then

            Parameters = GetParameterCollection(Parameter)
            _PROGID = GetValueFromParameter(Parameters, "PROGID")
            _SESSIONID = GetValueFromParameter(Parameters, "SESSIONID")
            _Company = GetValueFromParameter(Parameters, "Company")
            _Company_CANBE_CHANGED = GetBolValueFromParameter(Parameters, "COMPANY_CANBE_CHANGED")
            _Company_CANBE_BROWSED = GetBolValueFromParameter(Parameters, "Company_CANBE_BROWSED")
        End If

        DgvMstPtkp.DataSource = Me.tbl_MstPtkp

        ' Settings are merged and the page size read only when running as MainControl under a
        ' browser or outside TransBrowser. Otherwise Page stays 0, bnrow shows 0, and
        ' uiMstPtkp_Retrieve loads nothing until a positive value is entered.
        If (Not Browser Is Nothing And Me.Name = "MainControl") Or (Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then
            MergeProgramSetting(_PROGID)
        End If

        ' The URL must be set before any web service call or worker thread uses it.
        wsDataset.Url = ServiceUrl

        FormatToolbarList()

        If (Not Browser Is Nothing And Me.Name = "MainControl") Or (Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then
            Page = CInt(GetSetting("page"))
        End If

        bnrow.Text = CStr(Page)

        Call InitLayoutUI()
        Call BindingStop()
        Call BindingStart()
        Call uiMstPtkp_NewData()

        ' Initial toolbar state matches the list tab set in ftabMain_SelectedIndexChanged.
        tbtnSave.Enabled = False
        tbtnDel.Enabled = False
        tbtnLoad.Enabled = True
        tbtnRowAdd.Enabled = False
        tbtnRowDel.Enabled = False
        tbtnQuery.Enabled = True
        ' Company search controls follow the flags read from the host parameters.
        chkSearchCompany.Enabled = _Company_CANBE_CHANGED
        cboSearchCompany.Enabled = _Company_CANBE_BROWSED


        If (Not Browser Is Nothing And Me.Name = "MainControl") Or (Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then
        End If


    End Sub

    ''' <summary>
    ''' Sets the toolbar for the tab just shown. On the data tab it opens the list's current row, or
    ''' starts a blank record when the list has none.
    ''' </summary>
    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged

        Dim CurrentTab As Integer = ftabMain.SelectedIndex

        Select Case CurrentTab
            Case 0      'Tab List Pressed

                tbtnSave.Enabled = False
                tbtnDel.Enabled = False
                tbtnLoad.Enabled = True
                tbtnQuery.Enabled = True
                tbtnRowAdd.Enabled = False
                tbtnRowDel.Enabled = False
                ftabMain.TabPages(0).BackColor = Color.WhiteSmoke
                ftabMain.TabPages(1).BackColor = Color.Gainsboro

            Case 1      'Tab Data Pressed

                tbtnSave.Enabled = True
                tbtnDel.Enabled = True
                tbtnLoad.Enabled = False
                tbtnQuery.Enabled = False
                tbtnRowAdd.Enabled = False
                tbtnRowDel.Enabled = False
                ftabMain.TabPages(0).BackColor = Color.Gainsboro
                ftabMain.TabPages(1).BackColor = Color.WhiteSmoke

                If Not DgvMstPtkp.CurrentRow Is Nothing Then
                    uiMstPtkp_OpenRow(DgvMstPtkp.CurrentRow.Index)
                Else
                    uiMstPtkp_NewData()
                End If
        End Select

    End Sub

    ''' <summary>
    ''' When ftabMain.SelectedIndex reads 0, offers to save pending changes; a False answer sets
    ''' e.Cancel so the tab change is blocked.
    ''' </summary>
    Private Sub ftabMain_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles ftabMain.Selecting
        Dim CurrentTab As Integer = ftabMain.SelectedIndex
        Dim ConfirmationBeforeLeaving As Boolean

        Select Case CurrentTab
            Case 0      'Tab List Pressed

                Dim confirmationMessageBoxText As String = "Data has been changed. " & vbCrLf & "Save data changes ?"
                ConfirmationBeforeLeaving = uiMstPtkp_ConfirmSaveBeforeMove(confirmationMessageBoxText)
                If ConfirmationBeforeLeaving = False Then
                    e.Cancel = True
                End If

            Case 1      'Tab Data Pressed
        End Select

    End Sub

    Private Sub DgvMstPtkp_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstPtkp.CellDoubleClick

        ' Header cells report index -1 and are ignored.
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then
            Exit Sub
        End If

        ' Switching tabs opens the row through ftabMain_SelectedIndexChanged.
        If Not DgvMstPtkp.CurrentRow Is Nothing Then
            ftabMain.SelectedIndex = 1
        End If

    End Sub

    ''' <summary>
    ''' Only warns: e.Cancel is not set, so focus can still leave the box, and uiMstPtkp_FormError
    ''' repeats the check on save.
    ''' </summary>
    Private Sub obj_Ptkp_amount_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles obj_Ptkp_amount.Validating
        If Not IsNumeric(obj_Ptkp_amount.Text) Then
            MsgBox("PTKP Amount Must be a Number")
        End If
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub

#Region "Class Variable (model-model)"

    ''' <summary>
    ''' Callback through which the worker hands back its dataset and completion flag;
    ''' uiMstPtkp_OpenRowMaster polls finish to know when mdataset is ready.
    ''' </summary>
    Public Sub receiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        mdataset = mds
        finish = mfinish
        worker = mworker
    End Sub

    ''' <summary>
    ''' Fetches the record's header through clsThread_OpenRowPTKP on a worker thread, waits until
    ''' receiveThread reports it, and loads it into tbl_MstPtkp_Temp as the unchanged state.
    ''' </summary>
    Private Function uiMstPtkp_OpenRowMaster(ByVal id As String, ByVal dbConn As OleDb.OleDbConnection) As Boolean
        ' Both are reset before the thread starts so a finish left over from an earlier open
        ' cannot end the wait early.
        mdataset = New DataSet
        finish = False
        objThreadClass = New clsThread_OpenRowPTKP(id, mdataset, ServiceUrl, Me, _CHANNEL, proxy, proxyip, proxyport, UserName, UserPassword)
        objNewThread = New System.Threading.Thread(AddressOf objThreadClass.StartThreadOpenRowMaster)
        objNewThread.Start()
        ' The loop pumps messages every 10 ms so the loading form keeps painting, and ends only
        ' when receiveThread sets finish to True. Other UI events can run during the wait.
        While Not finish
            Application.DoEvents()
            System.Threading.Thread.Sleep(10)
        End While
        ' A missing or table-less result becomes an exception, which uiMstPtkp_OpenRow shows to
        ' the user.
        If mdataset Is Nothing OrElse mdataset.Tables.Count = 0 Then
            Throw New Exception("Cannot open record " & id)
        End If
        ' Clearing and merging in place keeps the bindings; AcceptChanges and the fresh size
        ' snapshot mean uiMstPtkp_ConfirmSaveBeforeMove sees no change until the user edits.
        tbl_MstPtkp_Temp.Clear()
        tbl_MstPtkp_Temp.Merge(mdataset.Tables(0))
        tbl_MstPtkp_Temp.AcceptChanges()
        tbl_MstPtkp_Temp_Size = clsUtil.GetDataTableSize(tbl_MstPtkp_Temp)
        Return True
    End Function

    ''' <summary>
    ''' Shared between the worker callback and the UI thread's wait loop.
    ''' </summary>
    Private mdataset As DataSet
    Private worker As Boolean = True
    Private finish As Boolean = False


    Private _PROGID As String = ""
    Private _SESSIONID As String = ""
    ''' <summary>
    ''' Defaults used when the form is not hosted in a browser; _CHANNEL is passed to DataFillPage
    ''' and the worker thread.
    ''' </summary>
    Private _Company As String = "BR"
    Private _CHANNEL As String = "BR"

    Private _Company_CANBE_CHANGED As Boolean = False
    Private _Company_CANBE_BROWSED As Boolean = False

#End Region

    ''' <summary>
    ''' Shows the page navigator, forces the page number to at least 1, and enables buttons by
    ''' position. At page 3 of 3, Next and Last are off while Previous and First are on; at page 1
    ''' of 1 all four are off.
    ''' </summary>
    Private Function FormatToolbarList() As Boolean

        bnList.Visible = True
        bnpage.Enabled = True
        bntotalPages.Enabled = True
        bnRefresh.Enabled = True


        ' The item's text is compared with 0 through implicit numeric conversion.
        If bnList.Items("bnpage").Text = 0 Then
            bnList.Items("bnpage").Text = 1
        End If

        ' With 0 total pages and page 1, the two differ, so Next and Last stay enabled;
        ' bnMoveNextItem_Click then exits on its own bounds check.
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
    ''' The button is disabled while the page loads to prevent double clicks. Exit Sub inside the
    ''' Try still runs Finally, which re-enables it, and exceptions are discarded.
    ''' </summary>
    Private Sub bnMoveNextItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveNextItem.Click
        bnMoveNextItem.Enabled = False
        Try

            If CInt(bnpage.Text) >= CInt(bntotalPages.Text) Then
                Exit Sub
            End If
            bnpage.Text = CInt(bnpage.Text) + 1
            Call uiMstPtkp_Retrieve()

        Catch ex As Exception

        Finally
            bnMoveNextItem.Enabled = True
        End Try

    End Sub

    ''' <summary>
    ''' Mirror of the next-page handler; it does nothing on page 1.
    ''' </summary>
    Private Sub bnMovePreviousItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMovePreviousItem.Click
        bnMovePreviousItem.Enabled = False
        Try
            If CInt(bnpage.Text) <= 1 Then
                Exit Sub
            End If
            bnpage.Text = CInt(bnpage.Text) - 1
            Call uiMstPtkp_Retrieve()

        Catch ex As Exception

        Finally
            bnMovePreviousItem.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Jumps to the last page computed by the previous load and reloads with the current filter.
    ''' </summary>
    Private Sub bnMoveLastItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveLastItem.Click
        bnMoveLastItem.Enabled = False
        Try
            bnpage.Text = CInt(bntotalPages.Text)
            Call uiMstPtkp_Retrieve()
        Catch ex As Exception

        Finally
            bnMoveLastItem.Enabled = True
        End Try

    End Sub

    ''' <summary>
    ''' Resets to page 1 and reloads with the current filter and page size.
    ''' </summary>
    Private Sub bnMoveFirstItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveFirstItem.Click
        bnMoveFirstItem.Enabled = False
        Try
            bnpage.Text = 1
            Call uiMstPtkp_Retrieve()
        Catch ex As Exception

        Finally
            bnMoveFirstItem.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the current page, picking up any change to the filter fields or rows per page.
    ''' </summary>
    Private Sub bnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnRefresh.Click
        Call uiMstPtkp_Retrieve()

    End Sub
End Class
