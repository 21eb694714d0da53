Public Class uiMstLocation
    Inherits uiBase

    ''' <summary>
    ''' Caption on every message box raised by saving, deleting and validation on this screen.
    ''' </summary>
    Const mUiName As String = "Master Location"
    Const SHOW_SAVE_CONFIRMATION As Boolean = True

    'Events for BeforeOpenRow
    Private Event FormBeforeOpenRow(ByRef id As Object)
    ''' <summary>
    ''' The open-row events pass the record id ByRef, so a handler receives the same variable the
    ''' routine goes on to use.
    ''' </summary>
    Private Event FormAfterOpenRow(ByRef id As Object)
    'Events for save
    Private Event FormBeforeSave(ByRef id As Object)
    ''' <summary>
    ''' Raised once per save attempt with the outcome SaveSuccess, SaveError or Nochanges, whichever
    ''' branch ran.
    ''' </summary>
    Private Event FormAfterSave(ByRef id As Object, ByVal result As FormSaveResult)
    ''' <summary>
    ''' Raised at the start of uiMstLocation_NewData, before either table is cleared.
    ''' </summary>
    Private Event FormBeforeNew()
    ''' <summary>
    ''' Both delete events fire whether or not a row was actually deleted, and they receive an empty
    ''' Object rather than the record id.
    ''' </summary>
    Private Event FormBeforeDelete(ByRef id As Object)
    Private Event FormAfterDelete(ByRef id As Object)

    ''' <summary>
    ''' Mirrors the search panel's visibility; btnQuery_Click always sets the two together.
    ''' </summary>
    Dim FILTER_QUERY_MODE As Boolean
    ''' <summary>
    ''' When True, the First/Prev/Next/Last routines move without asking to save pending edits.
    ''' </summary>
    Dim DATA_ISLOCKED As Boolean
    ''' <summary>
    ''' Puts error icons on the mandatory text boxes that uiMstLocation_FormError finds empty; it is
    ''' cleared when the form loads and when a new record is started.
    ''' </summary>
    Dim objFormError As New ErrorProvider
    ''' <summary>
    ''' Baseline sizes taken when a record is started (both) or opened (header only);
    ''' uiMstLocation_ConfirmSaveBeforeMove compares fresh sizes against them to decide whether
    ''' anything changed.
    ''' </summary>
    Dim tbl_MstLocation_Temp_Size, tbl_MstLocationdetail_Size As Long
    ''' <summary>
    ''' The current page of the list tab, bound to DgvMstLocation; it is cleared and refilled on
    ''' each retrieve.
    ''' </summary>
    Dim tbl_MstLocation As DataTable = clsDataset.CreateTblMstLocation
    ''' <summary>
    ''' The one record shown on the detail tab. Every obj_Location_* text box binds to it, and both
    ''' save routines read its Rows(0), so it needs a row before a save.
    ''' </summary>
    Dim tbl_MstLocation_Temp As DataTable = clsDataset.CreateTblMstLocation
    ''' <summary>
    ''' Detail lines of the open record, shown in DgvMstLocationdetail. uiMstLocation_NewData
    ''' replaces this instance, which is why the grid is rebound there.
    ''' </summary>
    Dim tbl_MstLocationdetail As DataTable = clsDataset.CreateTblMstLocationdetail
    ''' <summary>
    ''' Web service proxy used by the Save button and by deletes; the Load handler sets its Url from
    ''' ServiceUrl before any call.
    ''' </summary>
    Friend wsDataset As New ADM03MSTPKWT.wsHRMSdtl.wsHRMSdtl
    ''' <summary>
    ''' Shown while uiMstLocation_OpenRow loads a record and hidden in its Finally.
    ''' </summary>
    Public WithEvents fLoadingIndicator As frmLoading = New frmLoading
    ''' <summary>
    ''' Rows per page, taken from bnrow. It is also the divisor for the total page count, so
    ''' uiMstLocation_Retrieve skips the fetch when it is zero or less.
    ''' </summary>
    Friend Page As Integer

    Private bolcancelnewdialog As Boolean = True
    Private bolconfirmsavebeforemove As Boolean = True
    ''' <summary>
    ''' Worker-thread hand-off for uiMstLocation_OpenRowMaster: the thread object fetches the record
    ''' and returns mdataset, finish and worker through receiveThread.
    ''' </summary>
    Private objThreadClass As clsThread_OpenRowLocation
    Private objNewThread As Threading.Thread
    Private mdataset As DataSet
    Private worker As Boolean = True
    ''' <summary>
    ''' The polling loop in uiMstLocation_OpenRowMaster waits until this becomes True; it is reset
    ''' to False before each thread start.
    ''' </summary>
    Private finish As Boolean = False

    ''' <summary>
    ''' These are overwritten from the host's parameter collection in the Load handler only when
    ''' Browser is set; otherwise the defaults here stand.
    ''' </summary>
    Private _PROGID As String = ""
    Private _SESSIONID As String = ""
    Private _Company As String = "BR"
    ''' <summary>
    ''' Not read from parameters; passed unchanged to DataFillPage and to the open-row thread.
    ''' </summary>
    Private _CHANNEL As String = "BR"
    ''' <summary>
    ''' These become the Enabled state of the company search check box and combo box at the end of
    ''' the Load handler.
    ''' </summary>
    Private _Company_CANBE_CHANGED As Boolean = False
    Private _Company_CANBE_BROWSED As Boolean = False

    ''' <summary>
    ''' Toggles the search panel and keeps FILTER_QUERY_MODE and the toolbar check state in step
    ''' with its new visibility.
    ''' </summary>
    Overrides Function btnQuery_Click() As Boolean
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
    ''' From the list tab, switching to tab 1 first runs the SelectedIndexChanged handler, which
    ''' opens the current row or a blank record, and the blank record created below then replaces
    ''' it. From the detail tab, pending edits are offered for saving first.
    ''' </summary>
    Overrides Function btnNew_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        If ftabMain.SelectedIndex = 0 Then
            Me.ftabMain.SelectedIndex = 1
        Else
            Dim strmessage As String
            strmessage = "Data has been changed. " & vbCrLf & _
                    "Save data changes ?"
            Dim bolResult As Boolean
            ' A False result means the user chose Cancel or the save failed; the function then
            ' leaves with the arrow cursor restored and the record untouched.
            bolResult = Me.uiMstLocation_ConfirmSaveBeforeMove(strmessage)
            If bolResult = False Then
                Me.Cursor = Cursors.Arrow
                Exit Function
            End If
        End If

        uiMstLocation_NewData()

        ' The detail row buttons stay disabled for a freshly started record.
        tbtnRowAdd.Enabled = False
        tbtnRowDel.Enabled = False

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNew_Click()
    End Function

    ''' <summary>
    ''' Reloads the list for the current page number, page size and search filter.
    ''' </summary>
    Overrides Function btnLoad_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstLocation_Retrieve()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLoad_Click()

    End Function

    ''' <summary>
    ''' Validation runs first. When a mandatory field is empty the save is skipped and True is
    ''' returned without calling the base handler.
    ''' </summary>
    Overrides Function btnSave_Click() As Boolean
        If uiMstLocation_FormError() Then
            Return True
        End If
        Me.Cursor = Cursors.WaitCursor
        uiMstLocation_Save()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnSave_Click()
    End Function

    Overrides Function btnPrint_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstLocation_Print()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrint_Click()
    End Function

    ''' <summary>
    ''' The confirmation prompt and the choice of row, the list grid's current row, are handled
    ''' inside uiMstLocation_Delete.
    ''' </summary>
    Overrides Function btnDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstLocation_Delete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnDel_Click()
    End Function

    ''' <summary>
    ''' Appends a blank detail line through the binding manager, so it gets the defaults set up in
    ''' uiMstLocation_NewData.
    ''' </summary>
    Overrides Function btnRowAdd_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstLocation_RowDetilAdd()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    ''' <summary>
    ''' Removes the detail grid's current line unless it is the placeholder new row.
    ''' </summary>
    Overrides Function btnRowDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstLocation_RowDetilDelete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()

    End Function

    ''' <summary>
    ''' The four navigation overrides share one pattern: wait cursor, the matching uiMstLocation_
    ''' routine, arrow cursor, then the base handler.
    ''' </summary>
    Overrides Function btnFirst_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstLocation_First()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Overrides Function btnPrev_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstLocation_Prev()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrev_Click()
    End Function

    Overrides Function btnNext_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstLocation_Next()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNext_Click()
    End Function

    Overrides Function btnLast_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstLocation_Last()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLast_Click()
    End Function

    ''' <summary>
    ''' Rebuilds the list grid with nine fixed text columns in display order. Because automatic
    ''' column generation is turned off below, other columns of tbl_MstLocation such as company_id
    ''' or the rows count never appear.
    ''' </summary>
    Private Function FormatDgvMstLocation(ByRef objDgv As DataGridView) As Boolean
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "location_modifydate", _
        "location_modifydate", "location_modifydate", 100)

        ' The Load handler assigns DataSource before calling this, so clearing first drops the
        ' columns generated then and leaves only the list below.
        objDgv.Columns.Clear()

        objDgv.Columns.AddRange(New DataGridViewColumn() _
        {CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "location_id", _
        "ID", "location_id", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "location_name", _
        "Name", "location_name", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "location_description", _
        "Description", "location_description", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "location_code", _
        "Code", "location_code", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "location_kpp", _
        "KPP", "location_kpp", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "location_createby", _
        "Create By", "location_createby", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "location_createdate", _
        "Create Date", "location_createdate", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "location_modifyby", _
        "Modify By", "location_modifyby", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "location_modifydate", _
        "Modify Date", "location_modifydate", 100)})

        ' The list grid is a read-only picker: editing happens on the detail tab, and full-row
        ' selection gives the single CurrentRow that open and delete use.
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False
        objDgv.AutoGenerateColumns = False
        objDgv.ReadOnly = True
        objDgv.ColumnHeadersDefaultCellStyle.Alignment = _
        DataGridViewContentAlignment.MiddleCenter
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        ' Refresh, print and print preview are switched off whenever the list grid is formatted.
        Me.tbtnRefresh.Enabled = False
        Me.tbtnPrintPreview.Enabled = False
        Me.tbtnPrint.Enabled = False

    End Function

    ''' <summary>
    ''' Sets toolbar captions and the docking and anchoring of the panels, then formats the list
    ''' grid. The Load handler calls this before the bindings are made.
    ''' </summary>
    Private Function InitLayoutUI() As Boolean
        Me.tbtnNew.Text = "New Data"
        Me.tbtnSave.Text = "Save"
        Me.tbtnPrint.Text = "Print"
        Me.tbtnPrintPreview.Text = "Preview"
        Me.tbtnDel.Text = "Delete"
        Me.tbtnLoad.Text = "Load Data"
        Me.tbtnQuery.Text = "Query"
        Me.tbtnRefresh.Text = "Refresh"
        Me.tbtnRowAdd.Text = "Add Row"
        Me.tbtnRowDel.Text = "Del Row"
        Me.tbtnFirst.Text = "First"
        Me.tbtnLast.Text = "Last"
        Me.tbtnNext.Text = "Next"
        Me.tbtnPrev.Text = "Previous"

        ' AnchorStyles members are distinct bit flags, so adding them gives the same value as Or:
        ' both tab controls end up anchored on all four sides and stretch with the form.
        Me.ftabMain.Anchor = AnchorStyles.Bottom
        Me.ftabMain.Anchor += AnchorStyles.Top
        Me.ftabMain.Anchor += AnchorStyles.Right
        Me.ftabMain.Anchor += AnchorStyles.Left
        Me.ftabDataDetil.Anchor = AnchorStyles.Bottom
        Me.ftabDataDetil.Anchor += AnchorStyles.Top
        Me.ftabDataDetil.Anchor += AnchorStyles.Right
        Me.ftabDataDetil.Anchor += AnchorStyles.Left
        ' The detail tab starts in the inactive colour; ftabMain_SelectedIndexChanged swaps the
        ' two colours as tabs change.
        Me.ftabMain.TabPages(1).BackColor = Color.Gainsboro

        ' The search panel docks above the list and starts hidden until btnQuery_Click shows it.
        Me.PnlDfSearch.Dock = DockStyle.Top
        Me.PnlDfSearch.Visible = False
        Me.PnlDfMain.Dock = DockStyle.Fill
        Me.DgvMstLocation.Dock = DockStyle.Fill
        FormatDgvMstLocation(DgvMstLocation)

        ' The row buttons become visible here, but their Enabled state is set by the Load handler,
        ' the tab handler and btnNew_Click.
        Me.tbtnRowAdd.Visible = True
        Me.tbtnRowDel.Visible = True
        Me.ToolStripSeparator4.Visible = True
    End Function

    ''' <summary>
    ''' Removes every text-box binding so BindingStart can add them again. Adding a second binding
    ''' to the same Text property without clearing first throws.
    ''' </summary>
    Private Function BindingStop() As Boolean
        'Binding To Text Box - 1
        obj_Location_id.DataBindings.Clear()
        'Binding To Text Box - 2
        obj_Company_id.DataBindings.Clear()
        'Binding To Text Box - 3
        obj_Location_name.DataBindings.Clear()
        'Binding To Text Box - 4
        obj_Location_description.DataBindings.Clear()
        'Binding To Text Box - 5
        obj_Location_code.DataBindings.Clear()
        'Binding To Text Box - 6
        obj_Location_kpp.DataBindings.Clear()
        'Binding To Text Box - 7
        obj_Location_createby.DataBindings.Clear()
        'Binding To Text Box - 8
        obj_Location_createdate.DataBindings.Clear()
        'Binding To Text Box - 9
        obj_Location_modifyby.DataBindings.Clear()
        'Binding To Text Box - 10
        obj_Location_modifydate.DataBindings.Clear()

        Return True
    End Function

    ''' <summary>
    ''' Binds each detail text box's Text to one column of tbl_MstLocation_Temp. The boxes then show
    ''' and edit that table's current row, and EndCurrentEdit pushes typed values back into it.
    ''' </summary>
    Private Function BindingStart() As Boolean
        'Binding To Text Box - 1
        obj_Location_id.DataBindings.Add(New System.Windows.Forms.Binding("Text", tbl_MstLocation_Temp, "location_id"))
        'Binding To Text Box - 2
        obj_Company_id.DataBindings.Add(New System.Windows.Forms.Binding("Text", tbl_MstLocation_Temp, "company_id"))
        'Binding To Text Box - 3
        obj_Location_name.DataBindings.Add(New System.Windows.Forms.Binding("Text", tbl_MstLocation_Temp, "location_name"))
        'Binding To Text Box - 4
        obj_Location_description.DataBindings.Add(New System.Windows.Forms.Binding("Text", tbl_MstLocation_Temp, "location_description"))
        'Binding To Text Box - 5
        obj_Location_code.DataBindings.Add(New System.Windows.Forms.Binding("Text", tbl_MstLocation_Temp, "location_code"))
        'Binding To Text Box - 6
        obj_Location_kpp.DataBindings.Add(New System.Windows.Forms.Binding("Text", tbl_MstLocation_Temp, "location_kpp"))
        'Binding To Text Box - 7
        obj_Location_createby.DataBindings.Add(New System.Windows.Forms.Binding("Text", tbl_MstLocation_Temp, "location_createby"))
        'Binding To Text Box - 8
        obj_Location_createdate.DataBindings.Add(New System.Windows.Forms.Binding("Text", tbl_MstLocation_Temp, "location_createdate"))
        'Binding To Text Box - 9
        obj_Location_modifyby.DataBindings.Add(New System.Windows.Forms.Binding("Text", tbl_MstLocation_Temp, "location_modifyby"))
        'Binding To Text Box - 10
        obj_Location_modifydate.DataBindings.Add(New System.Windows.Forms.Binding("Text", tbl_MstLocation_Temp, "location_modifydate"))

        Return True
    End Function

    ''' <summary>
    ''' Resets the detail tab to one blank record. The header table is emptied and given a new added
    ''' row, the detail table is rebuilt with auto-numbered lines, and the size baselines are
    ''' retaken so the blank state counts as unchanged.
    ''' </summary>
    Private Function uiMstLocation_NewData() As Boolean

        RaiseEvent FormBeforeNew()
        ' Emptying the header table leaves the bound text boxes with no row until AddNew below
        ' supplies one.
        Me.tbl_MstLocation_Temp.Clear()
        objFormError.Clear()

        ' The detail table is replaced, not just cleared, so the grid is rebound below and the
        ' column settings apply to the new instance.
        Me.tbl_MstLocationdetail.Clear()
        Me.tbl_MstLocationdetail = clsDataset.CreateTblMstLocationdetail()

        ' New detail lines default to location_id 0 and take line numbers from the seed and step,
        ' giving 10, 20, 30 and so on.
        Me.tbl_MstLocationdetail.Columns("location_id").DefaultValue = 0
        Me.tbl_MstLocationdetail.Columns("locationdetail_line").DefaultValue = DBNull.Value
        Me.tbl_MstLocationdetail.Columns("locationdetail_line").AutoIncrement = True
        Me.tbl_MstLocationdetail.Columns("locationdetail_line").AutoIncrementSeed = 10
        Me.tbl_MstLocationdetail.Columns("locationdetail_line").AutoIncrementStep = 10

        Me.DgvMstLocationdetail.DataSource = Me.tbl_MstLocationdetail
        ' Commits any edit still pending in the header bindings before the new row is added.
        Me.BindingContext(Me.tbl_MstLocation_Temp).EndCurrentEdit()
        Try
            ' AddNew gives the bound text boxes an empty row, and EndCurrentEdit commits it to
            ' tbl_MstLocation_Temp as an Added row that the save routines later read as Rows(0).
            Me.BindingContext(Me.tbl_MstLocation_Temp).AddNew()
            Me.BindingContext(Me.tbl_MstLocation_Temp).EndCurrentEdit()
            Me.BindingContext(Me.tbl_MstLocationdetail).EndCurrentEdit()

            ' The baselines are taken after the blank row exists. An untouched new record
            ' therefore compares equal in uiMstLocation_ConfirmSaveBeforeMove, and because an
            ' Added row is not Modified, no prompt appears.
            Me.tbl_MstLocation_Temp_Size = clsUtil.GetDataTableSize(tbl_MstLocation_Temp)
            Me.tbl_MstLocationdetail_Size = clsUtil.GetDataTableSize(tbl_MstLocationdetail)

        Catch ex As Exception
            ' Only the exception's Source is shown, not its message.
            MessageBox.Show(ex.Source)
        End Try
    End Function

    ''' <summary>
    ''' Fills tbl_MstLocation with one page of records and recomputes the total page count. A filter
    ''' is built only when chkCategories is checked, matching txtSearchID against the column chosen
    ''' in cboCategories; otherwise an empty criteria string is sent.
    ''' </summary>
    Private Function uiMstLocation_Retrieve() As Boolean
        Dim RowsCount As Integer
        Dim oldAdvSearch As String = ""
        Dim intCount As Integer = 0
        Dim StrSearch As String = ""
        Dim FinalSearch As String = ""
        Dim catSelected As String
        catSelected = cboCategories.SelectedItem

        Dim oldCriteria As String
        oldCriteria = oldAdvSearch


        ' The list is emptied before the page-size check, so a page size of zero or less leaves it
        ' empty.
        Me.tbl_MstLocation.Clear()

        Try
            ' CInt throws on non-numeric text in bnrow, and the catch below shows that as a
            ' message box.
            Page = CInt(Me.bnrow.Text)
            If Page > 0 Then

                ' Only one category is selected at a time, so at most one branch runs and
                ' FinalSearch ends up as a single parenthesised clause or stays empty.
                If chkCategories.Checked = True Then

                    ' The ID category builds its clause with RefParser; DESCRIPTION and NAME use
                    ' RefParserLike.
                    If catSelected = "ID" Then
                        StrSearch = clsUtil.RefParser("location_id", txtSearchID)
                        If FinalSearch = "" Then
                            FinalSearch = " (" & StrSearch & ") "
                        Else
                            FinalSearch = FinalSearch & " AND  (" & StrSearch & ") "
                        End If
                    End If

                    If catSelected = "DESCRIPTION" Then
                        StrSearch = clsUtil.RefParserLike("location_description", txtSearchID)
                        If FinalSearch = "" Then
                            FinalSearch = " (" & StrSearch & ") "
                        Else
                            FinalSearch = FinalSearch & " AND  (" & StrSearch & ") "
                        End If
                    End If

                    If catSelected = "NAME" Then
                        StrSearch = clsUtil.RefParserLike("location_name", txtSearchID)
                        If FinalSearch = "" Then
                            FinalSearch = " (" & StrSearch & ") "
                        Else
                            FinalSearch = FinalSearch & " AND  (" & StrSearch & ") "
                        End If
                    End If


                End If
                oldCriteria = FinalSearch
                ' bnpage supplies the page number and Page the page size, with _CHANNEL passed
                ' through unchanged.
                DataFillPage(tbl_MstLocation, "gcMstLocation_SelectWS", oldCriteria, CInt(bnpage.Text), Page, _CHANNEL)

                ' The total match count is read from the rows column of the first returned row.
                ' With no rows, RowsCount stays 0.
                If tbl_MstLocation.Rows.Count > 0 Then
                    RowsCount = CInt(tbl_MstLocation.Rows(0)("rows"))
                End If

                Me.DgvMstLocation.DataSource = tbl_MstLocation

                ' Total pages is the count divided by the page size, rounded up. For 45 rows at 20
                ' per page, 45 Mod 20 = 5, so the result is Floor(2.25) + 1 = 3; 40 rows give 40 /
                ' 20 = 2, and 0 rows give 0.
                Me.bntotalPages.Text = IIf(RowsCount Mod Page > 0, Math.Floor(RowsCount / Page) + 1, (RowsCount / Page))
                ' The paging arrows are re-evaluated against the new page count.
                FormatToolbarList()

            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Saves through the web service. Pending binding edits are committed, the header changes are
    ''' sent with the record id and UserName, and the returned header replaces the edited one in
    ''' both the detail-tab table and the list.
    ''' </summary>
    Private Function uiMstLocation_Save() As Boolean

        Dim oleDbConn As OleDb.OleDbConnection = New OleDb.OleDbConnection(DSN)
        Dim ds As DataSet
        Dim intResult As Integer
        Dim objID As Object = New Object
        Dim tbl_MstLocation_TempState As DataRowState
        Dim saveResult As FormSaveResult

        intResult = 0
        ds = New DataSet()

        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeSave(objID)

        Dim tblMstLocation_TempChanges As DataTable

        Dim tblMstLocationdetail_TempChanges As DataTable

        ' EndCurrentEdit pushes the text-box values into the row first; without it, the field
        ' being typed in would be missing from GetChanges.
        Me.BindingContext(Me.tbl_MstLocation_Temp).EndCurrentEdit()
        tblMstLocation_TempChanges = Me.tbl_MstLocation_Temp.GetChanges


        ' The detail grid gets the same treatment: EndEdit commits the cell being edited before
        ' the binding manager's commit and GetChanges.
        DgvMstLocationdetail.EndEdit()
        Me.BindingContext(Me.tbl_MstLocationdetail).EndCurrentEdit()
        tblMstLocationdetail_TempChanges = Me.tbl_MstLocationdetail.GetChanges

        ' Changes in either table start a save, but only the header changes are added to ds below.
        If Not (tblMstLocation_TempChanges Is Nothing) _
            Or Not (tblMstLocationdetail_TempChanges Is Nothing) Then
            'Saving to database

            Try
                ' The row state is captured before the service call because the Clear, Merge and
                ' AcceptChanges below leave the row Unchanged, and the list update depends on
                ' whether it was Added or Modified.
                tbl_MstLocation_TempState = Me.tbl_MstLocation_Temp.Rows(0).RowState
                objID = tbl_MstLocation_Temp.Rows(0).Item("location_id")
                If Not (tblMstLocation_TempChanges Is Nothing) Then
                    ds.Tables.Add(tblMstLocation_TempChanges)
                    ' The service call and the merge below both refer to this table by the name
                    ' tbl_location_Temp.
                    ds.Tables(ds.Tables.Count - 1).TableName = "tbl_location_Temp"
                End If

                Dim bolresult As Boolean

                ' A False result is turned into an exception so it follows the same error path as
                ' a thrown one.
                bolresult = wsDataset.uiMstLocation_Save(ds, objID, UserName)
                If Not bolresult Then Throw New Exception("Cannot Save Data")

                If Not (tblMstLocation_TempChanges Is Nothing) Then
                    Me.tbl_MstLocation_Temp.Clear()
                    ' The header is replaced with the tbl_location_Temp table from ds and
                    ' accepted, which becomes the new unchanged state.
                    Me.tbl_MstLocation_Temp.Merge(ds.Tables("tbl_location_Temp"))
                    Me.tbl_MstLocation_Temp.AcceptChanges()
                End If

                ' A new record is merged into the list. A modified one first has its list row
                ' removed, then the saved version is merged. Setting Position to Count selects the
                ' last row, because the binding manager clamps positions past the end.
                If tbl_MstLocation_TempState = DataRowState.Added Then
                    Me.tbl_MstLocation.Merge(tbl_MstLocation_Temp)
                    Me.BindingContext(Me.tbl_MstLocation).Position = Me.BindingContext(Me.tbl_MstLocation).Count
                ElseIf tbl_MstLocation_TempState = DataRowState.Modified Then
                    Dim SelectedCel As Integer
                    ' The list row to replace is found from the binding manager's current
                    ' DataRowView, which is the row that was opened.
                    SelectedCel = Me.tbl_MstLocation.Rows.IndexOf(CType(Me.BindingContext(Me.tbl_MstLocation).Current, DataRowView).Row)
                    Me.tbl_MstLocation.Rows.RemoveAt(SelectedCel)
                    Me.tbl_MstLocation.Merge(tbl_MstLocation_Temp)
                    Me.BindingContext(Me.tbl_MstLocation).Position = Me.BindingContext(Me.tbl_MstLocation).Count
                End If

                saveResult = FormSaveResult.SaveSuccess
                MessageBox.Show("Data Saved", mUiName, _
                                MessageBoxButtons.OK, MessageBoxIcon.Information)

            Catch ex As Exception
                ' Any failure, including the service returning False, is reported and recorded as
                ' SaveError; the edited values stay in the table.
                saveResult = FormSaveResult.SaveError
                MessageBox.Show("Data Cannot Be Saved" & vbCrLf & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
            End Try
        Else
            ' Nothing to save still counts as a completed attempt, so FormAfterSave below fires
            ' with Nochanges.
            saveResult = FormSaveResult.Nochanges
            MessageBox.Show("All changes has been saved", mUiName, _
                            MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

        RaiseEvent FormAfterSave(objID, saveResult)
        Me.Cursor = Cursors.Arrow

    End Function


    ''' <summary>
    ''' Writes header changes through the gcMstLocation_Insert or gcMstLocation_Update stored
    ''' procedure inside the caller's transaction. The data adapter picks the command for each row
    ''' from that row's state, and both commands send the same ten columns mapped by source column
    ''' name.
    ''' </summary>
    Private Function uiMstLocation_SaveMaster(ByRef dbConn As OleDb.OleDbConnection, _
                                              ByRef dbTrans As OleDb.OleDbTransaction, ByRef location_id As Object, _
                                              ByVal objTbl As DataTable, ByVal MasterDataState As DataRowState) As Boolean

        ''Insert or update command on table Tbl_MstLocation
        Dim cmdInsert As New OleDb.OleDbCommand("gcMstLocation_Insert", dbConn)
        ' OLE DB passes parameters by position, so the order added here must match the stored
        ' procedure's parameter list; the names serve as labels.
        cmdInsert.CommandType = CommandType.StoredProcedure
        cmdInsert.Parameters.Add(New OleDb.OleDbParameter("@location_id", _
                                OleDb.OleDbType.VarWChar, 100, "location_id"))
        cmdInsert.Parameters.Add(New OleDb.OleDbParameter("@company_id", _
                                OleDb.OleDbType.VarWChar, 4, "company_id"))
        cmdInsert.Parameters.Add(New OleDb.OleDbParameter("@location_name", _
                                OleDb.OleDbType.VarWChar, 50, "location_name"))
        cmdInsert.Parameters.Add(New OleDb.OleDbParameter("@location_description", _
                                OleDb.OleDbType.VarWChar, 200, "location_description"))
        cmdInsert.Parameters.Add(New OleDb.OleDbParameter("@location_code", _
                                OleDb.OleDbType.VarWChar, 10, "location_code"))
        cmdInsert.Parameters.Add(New OleDb.OleDbParameter("@location_kpp", _
                                OleDb.OleDbType.VarWChar, 50, "location_kpp"))
        cmdInsert.Parameters.Add(New OleDb.OleDbParameter("@location_createby", _
                                OleDb.OleDbType.VarWChar, 100, "location_createby"))
        cmdInsert.Parameters.Add(New OleDb.OleDbParameter("@location_createdate", _
                                OleDb.OleDbType.DBTimeStamp, 8, "location_createdate"))
        cmdInsert.Parameters.Add(New OleDb.OleDbParameter("@location_modifyby", _
                                OleDb.OleDbType.VarWChar, 100, "location_modifyby"))
        cmdInsert.Parameters.Add(New OleDb.OleDbParameter("@location_modifydate", _
                                OleDb.OleDbType.DBTimeStamp, 8, "location_modifydate"))
        Dim cmdUpdate As New OleDb.OleDbCommand("gcMstLocation_Update", dbConn)
        cmdUpdate.CommandType = CommandType.StoredProcedure
        cmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@location_id", _
                                OleDb.OleDbType.VarWChar, 100, "location_id"))
        cmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@company_id", _
                                OleDb.OleDbType.VarWChar, 4, "company_id"))
        cmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@location_name", _
                                OleDb.OleDbType.VarWChar, 50, "location_name"))
        cmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@location_description", _
                                OleDb.OleDbType.VarWChar, 200, "location_description"))
        cmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@location_code", _
                                OleDb.OleDbType.VarWChar, 10, "location_code"))
        cmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@location_kpp", _
                                OleDb.OleDbType.VarWChar, 50, "location_kpp"))
        cmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@location_createby", _
                                OleDb.OleDbType.VarWChar, 100, "location_createby"))
        cmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@location_createdate", _
                                OleDb.OleDbType.DBTimeStamp, 8, "location_createdate"))
        cmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@location_modifyby", _
                                OleDb.OleDbType.VarWChar, 100, "location_modifyby"))
        cmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@location_modifydate", _
                                OleDb.OleDbType.DBTimeStamp, 8, "location_modifydate"))

        ' Both commands join the caller's transaction; the caller commits or rolls back.
        cmdInsert.Transaction = dbTrans
        cmdUpdate.Transaction = dbTrans
        ''
        ''Execute Insert or Update statement of table Tbl_MstLocation
        Dim tbl_uiMstLocation_TempDataAdapter As New OleDb.OleDbDataAdapter()
        tbl_uiMstLocation_TempDataAdapter.UpdateCommand = cmdUpdate
        tbl_uiMstLocation_TempDataAdapter.InsertCommand = cmdInsert
        Try
            ' Update runs the insert command for Added rows and the update command for Modified
            ' rows. No DeleteCommand is set, so a Deleted row in objTbl makes Update throw.
            tbl_uiMstLocation_TempDataAdapter.Update(objTbl)
            ''Returns Value of Logical Key or Identity Column Value and Sets them 
            ''   to the working memory hVar "location_id"           
            location_id = objTbl.Rows(0).Item("location_id")
            ' After location_id is handed back through the ByRef argument from the first row, the
            ' detail-tab table is reloaded from objTbl so it shows what was written.
            Me.tbl_MstLocation_Temp.Clear()
            Me.tbl_MstLocation_Temp.Merge(objTbl)
        Catch exOleDb As OleDb.OleDbException
            ' Both catches rethrow as a plain Exception with the routine named in the text, so the
            ' caller's single catch can roll back and show it.
            Throw New Exception("Error Saving Data at Me.uiMstLocation_SaveMaster(tbl_MstLocation_Temp_Changes)" & vbCrLf & "OLE DB Error: " & exOleDb.Message)
        Catch ex As Exception
            Throw New Exception("Error Saving Data at Me.uiMstLocation_SaveMaster(tbl_MstLocation_Temp_Changes)" & vbCrLf & ex.Message)
        End Try
        Return True

    End Function

    Private Function uiMstLocation_Print() As Boolean

    End Function


    ''' <summary>
    ''' Deletes the list grid's current record after a Yes/No prompt. With no current row, only the
    ''' before and after events fire.
    ''' </summary>
    Private Function uiMstLocation_Delete() As Boolean
        Dim strResult As String
        strResult = ""
        Dim objID As Object = New Object

        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeDelete(objID)
        Me.Cursor = Cursors.WaitCursor
        If Not (Me.DgvMstLocation.CurrentRow Is Nothing) Then
            strResult = MessageBox.Show("Are you sure want to delete data ?", mUiName, _
              MessageBoxButtons.YesNo, MessageBoxIcon.Question)


            ' strResult holds the DialogResult converted to text, and the comparison with vbYes
            ' goes through Visual Basic's loose conversion between the two.
            If strResult = vbYes Then
                uiMstLocation_DeleteRow(DgvMstLocation.CurrentRow.Index)
            End If
        End If
        RaiseEvent FormAfterDelete(objID)
        Me.Cursor = Cursors.Arrow

    End Function

    ''' <summary>
    ''' Deletes the record through the web service, then removes its list row and opens a
    ''' neighbouring record so the detail tab does not keep showing the deleted one.
    ''' </summary>
    Private Function uiMstLocation_DeleteRow(ByVal rowIndex As Integer) As Boolean
        ' The id comes from the grid cell and the DataRow from the grid row's bound item, both
        ' read before any removal shifts the indexes.
        Dim currLocationId As String = Me.DgvMstLocation.Rows(rowIndex).Cells("Location_id").Value
        Dim currRow As DataRow = CType(Me.DgvMstLocation.Rows(rowIndex).DataBoundItem, DataRowView).Row
        Dim selectedRowIndex As Integer

        Try
            'Delete row on database
            wsDataset.uiMstLocation_DeleteRow(currLocationId)

            ' With more than one row, the first row opens its successor at index 1 before removal,
            ' and the last row opens rowIndex - 1. A middle row is removed first, so rowIndex then
            ' points at the next record: with 5 rows and rowIndex 2, the former row 3 becomes row
            ' 2 and is opened.
            If Me.DgvMstLocation.Rows.Count > 1 Then
                If rowIndex = 0 Then
                    selectedRowIndex = rowIndex + 1
                    Me.uiMstLocation_OpenRow(selectedRowIndex)
                    Me.tbl_MstLocation.Rows.Remove(currRow)
                ElseIf rowIndex = Me.DgvMstLocation.Rows.Count - 1 Then
                    selectedRowIndex = rowIndex - 1
                    Me.uiMstLocation_OpenRow(selectedRowIndex)
                    Me.tbl_MstLocation.Rows.Remove(currRow)
                Else
                    Me.tbl_MstLocation.Rows.Remove(currRow)
                    Me.uiMstLocation_OpenRow(rowIndex)
                End If
            Else
                ' With a single row, the detail record is emptied and the list is left with no
                ' rows.
                Me.tbl_MstLocation_Temp.Clear()
                Me.tbl_MstLocation.Rows.Remove(currRow)

            End If


        Catch exOleDb As OleDb.OleDbException
            ' OLE DB errors get their own titled box; either way the list is not changed once the
            ' web service call has thrown.
            MessageBox.Show(exOleDb.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
        End Try

    End Function


    ''' <summary>
    ''' Loads the record in list row rowIndex into tbl_MstLocation_Temp, with the wait cursor and
    ''' loading indicator shown meanwhile. Errors are shown and swallowed, and the function still
    ''' raises FormAfterOpenRow and returns True.
    ''' </summary>
    Private Function uiMstLocation_OpenRow(ByVal rowIndex As Integer) As Boolean

        Dim oleDbConn As OleDb.OleDbConnection = New OleDb.OleDbConnection(DSN)
        ' The id is read from the location_id cell of the requested list row.
        Dim docid As String = DgvMstLocation.Rows(rowIndex).Cells("location_id").Value
        Me.Cursor = Cursors.WaitCursor
        'Raise Event before open row
        RaiseEvent FormBeforeOpenRow(docid)
        Me.fLoadingIndicator.Show()

        Try
            'Loading data from database
            Me.uiMstLocation_OpenRowMaster(docid, oleDbConn)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Master Location: uiMstLocation_OpenRow()", _
              MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Hidden in Finally so a failed load does not leave the indicator on screen.
            Me.fLoadingIndicator.Hide()
        End Try

        RaiseEvent FormAfterOpenRow(docid)
        Me.Cursor = Cursors.Arrow
        Return True

    End Function

    ''' <summary>
    ''' The new line gets location_id 0 and the next auto-incremented line number set up in
    ''' uiMstLocation_NewData.
    ''' </summary>
    Private Function uiMstLocation_RowDetilAdd() As Boolean
        Me.BindingContext(Me.tbl_MstLocationdetail).AddNew()
    End Function

    Private Function uiMstLocation_RowDetilDelete() As Boolean
        Dim intActiveRow As Int32
        Try
            ' SelectedCells(0) throws when nothing is selected, and the catch then leaves without
            ' deleting.
            intActiveRow = Me.DgvMstLocationdetail.SelectedCells(0).RowIndex
        Catch exMe As Exception

            Exit Function
        End Try


        If Not (Me.DgvMstLocationdetail.CurrentRow Is Nothing) Then
            ' The placeholder new row cannot be removed, so it is skipped. Removing a bound row
            ' removes it from tbl_MstLocationdetail's view.
            If Me.DgvMstLocationdetail.CurrentRow.IsNewRow = False Then
                Me.DgvMstLocationdetail.Rows.Remove(Me.DgvMstLocationdetail.CurrentRow)
            End If
        End If

    End Function

    ''' <summary>
    ''' Moves the list selection to the first record. Only when the detail tab is showing and
    ''' DATA_ISLOCKED is False does it ask to save first; a False answer (Cancel or a failed save)
    ''' keeps the current record.
    ''' </summary>
    Private Function uiMstLocation_First() As Boolean
        Dim intSelPage As Integer
        Dim strMsg As String
        Dim bolConfirmUpdate As Boolean

        strMsg = "Data has been changed. " & vbCrLf & _
                    "Save data changes before move to first record ?"

        intSelPage = Me.ftabMain.SelectedIndex

        If Me.DgvMstLocation.Rows.Count > 0 Then
            If intSelPage = 1 Then

                If Me.DATA_ISLOCKED = True Then
                    bolConfirmUpdate = True
                Else
                    bolConfirmUpdate = uiMstLocation_ConfirmSaveBeforeMove(strMsg)
                End If
            Else
                bolConfirmUpdate = True
            End If

            If bolConfirmUpdate = True Then
                ' Column 1 is used for the new current cell. Changing the current cell moves
                ' CurrentRow, which uiMstLocation_RefreshPosition then opens if the detail tab is
                ' showing.
                Me.DgvMstLocation.CurrentCell = Me.DgvMstLocation.Item(1, 0)
                uiMstLocation_RefreshPosition()
            End If
        End If
    End Function

    ''' <summary>
    ''' Same pattern as uiMstLocation_First, stepping one row up.
    ''' </summary>
    Private Function uiMstLocation_Prev() As Boolean
        Dim intSelPage As Integer
        Dim strMsg As String
        Dim bolConfirmUpdate As Boolean

        strMsg = "Data has been changed. " & vbCrLf & _
                    "Save data changes before move to previous record ?"

        intSelPage = Me.ftabMain.SelectedIndex

        If Me.DgvMstLocation.Rows.Count > 0 Then
            If intSelPage = 1 Then

                If Me.DATA_ISLOCKED = True Then
                    bolConfirmUpdate = True
                Else
                    bolConfirmUpdate = uiMstLocation_ConfirmSaveBeforeMove(strMsg)
                End If
            Else
                bolConfirmUpdate = True
            End If
            If bolConfirmUpdate = True Then
                ' On row 0 nothing moves, even after the save prompt has been answered.
                If Me.DgvMstLocation.CurrentCell.RowIndex > 0 Then
                    Me.DgvMstLocation.CurrentCell = Me.DgvMstLocation.Item(1, Me.DgvMstLocation.CurrentCell.RowIndex - 1)
                    uiMstLocation_RefreshPosition()
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Same pattern as uiMstLocation_First, stepping one row down.
    ''' </summary>
    Private Function uiMstLocation_Next() As Boolean
        Dim intSelPage As Integer
        Dim strMsg As String
        Dim bolConfirmUpdate As Boolean

        strMsg = "Data has been changed. " & vbCrLf & _
                    "Save data changes before move to next record ?"

        intSelPage = Me.ftabMain.SelectedIndex

        If Me.DgvMstLocation.Rows.Count > 0 Then
            If intSelPage = 1 Then

                If Me.DATA_ISLOCKED = True Then
                    bolConfirmUpdate = True
                Else
                    bolConfirmUpdate = uiMstLocation_ConfirmSaveBeforeMove(strMsg)
                End If
            Else
                bolConfirmUpdate = True
            End If
            If bolConfirmUpdate = True Then
                ' On the last row of the page the selection stays put; reaching further records
                ' needs the paging buttons.
                If Me.DgvMstLocation.CurrentCell.RowIndex < Me.DgvMstLocation.Rows.Count - 1 Then
                    Me.DgvMstLocation.CurrentCell = Me.DgvMstLocation.Item(1, Me.DgvMstLocation.CurrentCell.RowIndex + 1)
                    uiMstLocation_RefreshPosition()
                End If
            End If
        End If

    End Function

    ''' <summary>
    ''' Jumps to the last row of the current page only, using the same confirm-first pattern.
    ''' </summary>
    Private Function uiMstLocation_Last() As Boolean
        Dim intSelPage As Integer
        Dim strMsg As String
        Dim bolConfirmUpdate As Boolean

        strMsg = "Data has been changed. " & vbCrLf & _
                    "Save data changes before move to next record ?"

        intSelPage = Me.ftabMain.SelectedIndex

        If Me.DgvMstLocation.Rows.Count > 0 Then
            If intSelPage = 1 Then

                If Me.DATA_ISLOCKED = True Then
                    bolConfirmUpdate = True
                Else
                    bolConfirmUpdate = uiMstLocation_ConfirmSaveBeforeMove(strMsg)
                End If
            Else
                bolConfirmUpdate = True
            End If
            If bolConfirmUpdate = True Then
                Me.DgvMstLocation.CurrentCell = Me.DgvMstLocation.Item(1, Me.DgvMstLocation.Rows.Count - 1)
                uiMstLocation_RefreshPosition()
            End If
        End If
    End Function

    ''' <summary>
    ''' Reopens the list's current row into the detail tab only while that tab is showing; on the
    ''' list tab, a move just changes the selection.
    ''' </summary>
    Private Function uiMstLocation_RefreshPosition() As Boolean

        Dim intSelPage As Integer

        intSelPage = Me.ftabMain.SelectedIndex

        If intSelPage = 1 Then

            uiMstLocation_OpenRow(Me.DgvMstLocation.CurrentRow.Index)

        End If

    End Function


    ''' <summary>
    ''' Returns True when the move may go ahead: nothing changed, the user chose No, or the save
    ''' succeeded. Returns False on Cancel or a failed save, and btnNew_Click, the navigation
    ''' routines and ftabMain_Selecting all stop in that case.
    ''' </summary>
    Private Function uiMstLocation_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean
        '\Purpose:\  Save Data header and detil (if Data is changed) before moving to others record (after msgbox with update confirm)
        Dim oleDbConn As OleDb.OleDbConnection = New OleDb.OleDbConnection(DSN)
        Dim oleDbTrans As OleDb.OleDbTransaction
        Dim intResult As Integer = 0
        Dim objID As Object = New Object
        Dim saveResult As FormSaveResult
        Dim tbl_MstLocation_TempState As DataRowState
        Dim bolResult As Boolean = True
        Dim bolChanged As Boolean = False

        ' Bindings are committed first so the size comparison below sees the latest typed values.
        Me.BindingContext(Me.tbl_MstLocation_Temp).EndCurrentEdit()
        Me.BindingContext(Me.tbl_MstLocationdetail).EndCurrentEdit()

        Dim sizetbl_MstLocation_Temp, sizetbl_MstLocationdetail As Long
        sizetbl_MstLocation_Temp = clsUtil.GetDataTableSize(tbl_MstLocation_Temp)
        sizetbl_MstLocationdetail = clsUtil.GetDataTableSize(tbl_MstLocationdetail)

        ' Counted as unchanged when both sizes equal their baselines and neither table has
        ' Modified rows; then it returns True at once without prompting.
        If sizetbl_MstLocation_Temp = Me.tbl_MstLocation_Temp_Size And Me.tbl_MstLocation_Temp.GetChanges(DataRowState.Modified) Is Nothing And _
            sizetbl_MstLocationdetail = Me.tbl_MstLocationdetail_Size And Me.tbl_MstLocationdetail.GetChanges(DataRowState.Modified) Is Nothing Then
            'tbl_MstLocation_Temp object are not changed
            bolChanged = False

            Return True
        Else
            bolChanged = True

        End If

        ' bolChanged is True whenever this point is reached, so the block always runs.
        If Not (Me.DgvMstLocation.CurrentCell Is Nothing) Or bolChanged = True Then
            Me.BindingContext(Me.tbl_MstLocation_Temp).EndCurrentEdit()

            Dim tbl_MstLocation_TempChanges As DataTable

            tbl_MstLocation_TempChanges = Me.tbl_MstLocation_Temp.GetChanges

            Me.DgvMstLocationdetail.EndEdit()
            Me.BindingContext(Me.tbl_MstLocationdetail).EndCurrentEdit()
            Dim tbl_MstLocationdetail_TempChanges As DataTable
            tbl_MstLocationdetail_TempChanges = tbl_MstLocationdetail.GetChanges

            ' The prompt appears only if GetChanges finds row changes. A size difference without
            ' row changes falls through to return True silently.
            If Not (tbl_MstLocation_TempChanges Is Nothing) Or _
               Not (tbl_MstLocationdetail_TempChanges Is Nothing) Then
                Dim confirmResult As DialogResult
                confirmResult = MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

                Select Case confirmResult
                    Case Windows.Forms.DialogResult.Yes
                        'Save Data and move to other record

                        RaiseEvent FormBeforeSave(objID)
                        ' The connection opens and a transaction begins only after the user picks
                        ' Yes.
                        oleDbConn.Open()
                        oleDbTrans = oleDbConn.BeginTransaction

                        Try
                            ' The state is captured before SaveMaster and AcceptChanges reset it,
                            ' as in uiMstLocation_Save.
                            tbl_MstLocation_TempState = Me.tbl_MstLocation_Temp.Rows(0).RowState
                            objID = tbl_MstLocation_Temp.Rows(0).Item("location_id")
                            'Group Tbl_location_Temp// INSERT OR UPDATE
                            If Not (tbl_MstLocation_TempChanges Is Nothing) Then
                                ' Only header changes are written here; detail changes can trigger
                                ' the prompt but are not passed to SaveMaster.
                                bolResult = uiMstLocation_SaveMaster(oleDbConn, oleDbTrans, objID, _
                                            tbl_MstLocation_TempChanges, tbl_MstLocation_TempState)
                                If bolResult = False Then
                                    Throw New Exception("Cannot Save Master Data")
                                End If
                                Me.tbl_MstLocation_Temp.AcceptChanges()

                            End If

                            ' The commit comes before the list update, so the list changes only
                            ' for data that is already stored.
                            oleDbTrans.Commit()

                            If tbl_MstLocation_TempState = DataRowState.Added Then
                                Me.tbl_MstLocation.Merge(tbl_MstLocation_Temp)
                                Me.BindingContext(Me.tbl_MstLocation).Position = Me.BindingContext(Me.tbl_MstLocation).Count
                            ElseIf tbl_MstLocation_TempState = DataRowState.Modified Then
                                Dim SelectedCel As Integer
                                ' Here the list row is found from the binding position through
                                ' DefaultView, which maps a position in a sorted view to the right
                                ' DataRow.
                                SelectedCel = Me.BindingContext(Me.tbl_MstLocation).Position
                                Me.tbl_MstLocation.Rows.Remove(Me.tbl_MstLocation.DefaultView(SelectedCel).Row)
                                Me.tbl_MstLocation.Merge(tbl_MstLocation_Temp)
                                Me.BindingContext(Me.tbl_MstLocation).Position = Me.BindingContext(Me.tbl_MstLocation).Count
                            End If

                            saveResult = FormSaveResult.SaveSuccess
                            MessageBox.Show("Data Saved", mUiName, _
                                            MessageBoxButtons.OK, MessageBoxIcon.Information)
                            bolResult = True
                        Catch ex As Exception
                            ' The transaction is rolled back and False is returned, so the caller
                            ' keeps the user on the current record.
                            oleDbTrans.Rollback()
                            saveResult = FormSaveResult.SaveError
                            MessageBox.Show("Data Cannot Be Saved" & vbCrLf & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            bolResult = False

                        Finally
                            ' The connection is closed on both success and failure.
                            oleDbConn.Close()
                        End Try

                        RaiseEvent FormAfterSave(objID, saveResult)

                    Case Windows.Forms.DialogResult.No
                        ' No lets the move proceed, with the edits left unsaved in the table.
                        bolResult = True

                    Case Windows.Forms.DialogResult.Cancel
                        'Stay on the same record
                        bolResult = False
                    ' A YesNoCancel box returns only these three results, so in any other case
                    ' bolResult keeps its starting True.
                    Case Else

                End Select
            Else
                bolResult = True
            End If

        End If
        Return bolResult

    End Function

    ''' <summary>
    ''' Checks name, code and KPP in that order. The first empty field gets an error icon and a
    ''' warning box, the function returns True, and later fields are not checked. For example, with
    ''' name and code both empty only name is flagged, and code keeps whatever icon it had from an
    ''' earlier run.
    ''' </summary>
    Private Function uiMstLocation_FormError() As Boolean
        ''
        Dim errMessage As String = ""
        Dim errParameter As Boolean = False
        Try
            'Test mandatory column location_name from table tbl_location
            If Me.obj_Location_name.Text = "" Then
                errMessage = "Location Name Can't be Empty!!!"
                Me.objFormError.SetError(Me.obj_Location_name, errMessage)
                ' The throw acts as a jump to the shared catch, which shows the message and
                ' returns True.
                Throw New Exception(errMessage)
            Else
                ' An empty string removes the error icon from a field that is now filled.
                Me.objFormError.SetError(Me.obj_Location_name, "")
            End If

            If Me.obj_Location_code.Text = "" Then
                errMessage = "Location Code Can't be Empty!!!"
                Me.objFormError.SetError(Me.obj_Location_code, errMessage)
                Throw New Exception(errMessage)
            Else
                Me.objFormError.SetError(Me.obj_Location_code, "")
            End If

            If Me.obj_Location_kpp.Text = "" Then
                errMessage = "Location KPP Can't be Empty!!!"
                Me.objFormError.SetError(Me.obj_Location_kpp, errMessage)
                Throw New Exception(errMessage)
            Else
                Me.objFormError.SetError(Me.obj_Location_kpp, "")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            uiMstLocation_FormError = True
            Exit Function
        End Try

        Return False

    End Function

    Private Sub uiMstLocation_Load(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles MyBase.Load
        'Set format of each UI fields
        Dim ParamCol As New Collection
        ' Icons left from an earlier validation are removed when the form loads.
        objFormError.Clear()

        ' Parameters come from the host only when running inside a Browser; a standalone run keeps
        ' the field defaults.
        If Not (Browser Is Nothing) Then
            ParamCol = GetParameterCollection(Parameter)
            _PROGID = GetValueFromParameter(ParamCol, "PROGID")
            _SESSIONID = GetValueFromParameter(ParamCol, "SESSIONID")
            _Company = GetValueFromParameter(ParamCol, "Company")
            _Company_CANBE_CHANGED = GetBolValueFromParameter(ParamCol, "COMPANY_CANBE_CHANGED")
            _Company_CANBE_BROWSED = GetBolValueFromParameter(ParamCol, "Company_CANBE_BROWSED")
        End If

        DgvMstLocation.DataSource = tbl_MstLocation

        ' Program settings are merged when hosted as the control named MainControl, or when
        ' running standalone in any application other than the one named here.
        If (Not Browser Is Nothing And Me.Name = "MainControl") Or _
             (Browser Is Nothing And Application.ProductName <> "TransBrowser") Then

            ''Merging table tbl_MstSettingProgram and backend with its tbl_MstSetting
            MergeProgramSetting(_PROGID)
        End If

        ' The proxy must point at ServiceUrl before any save or delete call is made.
        Me.wsDataset.Url = ServiceUrl

        Me.FormatToolbarList()

        If (Not Browser Is Nothing And Me.Name = "MainControl") Or _
             (Browser Is Nothing And Application.ProductName <> "TransBrowser") Then
            ' The saved page setting becomes the page size shown in bnrow; CInt throws if the
            ' setting is not numeric.
            Page = CInt(GetSetting("page"))
        End If

        Me.bnrow.Text = CStr(Page)
        ' Order matters: the grid is formatted, bindings are cleared and added, and a blank record
        ' is prepared, so the detail tab and size baselines are ready before any button is used.
        Call Me.InitLayoutUI()
        Call Me.BindingStop()
        Call Me.BindingStart()
        Call Me.uiMstLocation_NewData()

        ' The initial toolbar matches the list tab: only Load and Query are usable.
        tbtnSave.Enabled = False
        tbtnDel.Enabled = False
        tbtnLoad.Enabled = True
        tbtnRowAdd.Enabled = False
        tbtnRowDel.Enabled = False
        tbtnQuery.Enabled = True

        ' Company search controls follow the permissions read from the parameters.
        chkSearchCompany.Enabled = _Company_CANBE_CHANGED
        cboSearchCompany.Enabled = _Company_CANBE_BROWSED

    End Sub

    ''' <summary>
    ''' Switches the toolbar to match the tab: the list tab allows Load and Query, the detail tab
    ''' allows Save and Delete. Entering the detail tab opens the list's current row, or a blank
    ''' record when the list has none.
    ''' </summary>
    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles ftabMain.SelectedIndexChanged
        Select Case ftabMain.SelectedIndex
            Case 0
                tbtnSave.Enabled = False
                tbtnDel.Enabled = False
                tbtnLoad.Enabled = True
                tbtnQuery.Enabled = True
                tbtnRowAdd.Enabled = False
                tbtnRowDel.Enabled = False

                ' The active tab gets the lighter colour and the other tab the darker one.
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

                If Not (Me.DgvMstLocation.CurrentRow Is Nothing) Then
                    Call uiMstLocation_OpenRow(DgvMstLocation.CurrentRow.Index)
                Else
                    Call Me.uiMstLocation_NewData()
                End If

        End Select

    End Sub

    ''' <summary>
    ''' When SelectedIndex reads 0, the user is asked to save pending edits; Cancel or a failed save
    ''' sets e.Cancel and the tab stays as it is.
    ''' </summary>
    Private Sub ftabMain_Selecting(ByVal sender As Object, _
                                   ByVal e As System.Windows.Forms.TabControlCancelEventArgs) _
                                   Handles ftabMain.Selecting
        'Raises before tab is selected
        'If you need to test anything
        'before choosing the APpropriate Tab,
        'place your code here
        Select Case ftabMain.SelectedIndex
            Case 0

                Dim strMsg As String
                Dim bolResult As Boolean

                strMsg = "Data has been changed. " & vbCrLf & _
                        "Save data changes ?"

                bolResult = Me.uiMstLocation_ConfirmSaveBeforeMove(strMsg)

                If bolResult = False Then
                    e.Cancel = True
                End If
            Case 1

        End Select

    End Sub

    ''' <summary>
    ''' Header cells report -1 for the row or column, so double-clicks there are ignored.
    ''' </summary>
    Private Sub DgvMstLocation_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstLocation.CellDoubleClick

        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then _
            Exit Sub

        If Not (DgvMstLocation.CurrentRow Is Nothing) Then
            ' Selecting tab 1 runs the SelectedIndexChanged handler, which opens the
            ' double-clicked row.
            Me.ftabMain.SelectedIndex = 1

        End If

    End Sub

    Sub New()


        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Called by the open-row thread with its result. mdataset is assigned before finish, and
    ''' setting finish to True ends the polling loop in uiMstLocation_OpenRowMaster.
    ''' </summary>
    Public Sub receiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)

        mdataset = mds
        finish = mfinish
        worker = mworker
    End Sub

    ''' <summary>
    ''' Fetches the record's header through clsThread_OpenRowLocation on a worker thread, waits until
    ''' receiveThread reports it, and loads it into tbl_MstLocation_Temp as the unchanged state.
    ''' </summary>
    Private Function uiMstLocation_OpenRowMaster(ByVal id As String, ByVal dbConn As OleDb.OleDbConnection) As Boolean
        ' A new DataSet and finish = False are set before the thread starts, so a result left over
        ' from an earlier open cannot end this wait.
        mdataset = New DataSet
        finish = False
        objThreadClass = New clsThread_OpenRowLocation(id, mdataset, ServiceUrl, Me, _CHANNEL, proxy, proxyip, proxyport, UserName, UserPassword)
        objNewThread = New System.Threading.Thread(AddressOf objThreadClass.StartThreadOpenRowMaster)
        objNewThread.Start()
        ' The UI thread stays in this loop until receiveThread sets finish. DoEvents keeps the
        ' form painting and responding, and the 10 ms sleep slows the spin.
        While Not finish
            Application.DoEvents()
            System.Threading.Thread.Sleep(10)
        End While
        ' A missing or empty result becomes an exception, which uiMstLocation_OpenRow shows in a
        ' message box.
        If mdataset Is Nothing OrElse mdataset.Tables.Count = 0 Then
            Throw New Exception("Cannot open record " & id)
        End If
        ' The first returned table replaces the header and is accepted, making the loaded record
        ' the unchanged baseline whose size is recorded for the change check.
        tbl_MstLocation_Temp.Clear()
        tbl_MstLocation_Temp.Merge(mdataset.Tables(0))
        tbl_MstLocation_Temp.AcceptChanges()
        tbl_MstLocation_Temp_Size = clsUtil.GetDataTableSize(tbl_MstLocation_Temp)
        Return True
    End Function

    ''' <summary>
    ''' Shows the paging strip and sets the arrow buttons from the current page and the total: next
    ''' and last are off on the final page, and previous and first are off on page 1.
    ''' </summary>
    Private Function FormatToolbarList() As Boolean
        bnList.Visible = True
        bnpage.Enabled = True
        bntotalPages.Enabled = True
        bnRefresh.Enabled = True

        ' A page number of 0 is corrected to 1 before the comparisons.
        If Me.bnList.Items("bnpage").Text = 0 Then
            Me.bnList.Items("bnpage").Text = 1
        End If

        ' With 3 total pages, page 3 disables next and last, page 1 disables previous and first,
        ' and page 2 enables all four.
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
    ''' Advances one page and reloads; at or beyond the total page count it does nothing.
    ''' </summary>
    Private Sub bnMoveNextItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveNextItem.Click
        ' The button is disabled while the page loads, and Finally re-enables it, including after
        ' the early Exit Sub.
        Me.bnMoveNextItem.Enabled = False
        Try
            If CInt(bnpage.Text) >= CInt(bntotalPages.Text) Then
                Exit Sub
            Else

                bnpage.Text = CInt(bnpage.Text) + 1
                uiMstLocation_Retrieve()
            End If
        Catch Ex As Exception
            MsgBox(Ex.Message)
        Finally
            Me.bnMoveNextItem.Enabled = True
        End Try
    End Sub


    ''' <summary>
    ''' Goes back one page and reloads; on page 1 or below it does nothing, and any exception is
    ''' swallowed without a message.
    ''' </summary>
    Private Sub bnMovePreviousItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMovePreviousItem.Click
        Me.bnMovePreviousItem.Enabled = False
        Try
            If CInt(bnpage.Text) <= 1 Then
                Exit Sub
            Else
                bnpage.Text = CInt(bnpage.Text) - 1
                uiMstLocation_Retrieve()
            End If
        Catch Ex As Exception

        Finally
            Me.bnMovePreviousItem.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Jumps to the page count shown in bntotalPages and reloads; errors are swallowed.
    ''' </summary>
    Private Sub bnMoveLastItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveLastItem.Click
        Me.bnMoveLastItem.Enabled = False
        Try
            bnpage.Text = CInt(bntotalPages.Text)
            uiMstLocation_Retrieve()
        Catch ex As Exception
        Finally
            Me.bnMoveLastItem.Enabled = True
        End Try

    End Sub

    ''' <summary>
    ''' Returns to page 1 and reloads with the current filter and page size.
    ''' </summary>
    Private Sub bnMoveFirstItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveFirstItem.Click
        Me.bnMoveFirstItem.Enabled = False
        Try

            bnpage.Text = 1
            uiMstLocation_Retrieve()
        Catch ex As Exception
        Finally
            Me.bnMoveFirstItem.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the current page with the current filter and page size.
    ''' </summary>
    Private Sub bnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnRefresh.Click
        uiMstLocation_Retrieve()
    End Sub

End Class
