''' <summary>
''' Module to maintain Master Shift
''' </summary>
Public Class uiMstShift
    Inherits uiBase

#Region "Constanta(s)"
    '''Constanta for Form Caption
    Private Const mUiName As String = "Master Shift"

    ''' <summary>
    ''' Annonce if save confirmation needed
    ''' </summary>
    ''' <remarks>
    ''' - True (default), show confirmation before save action
    ''' - else don't show confirmation before save action (direct save)
    ''' </remarks>
    Private Const SHOW_SAVE_CONFIRMATION As Boolean = True

#End Region

#Region " Form Event(s)"

    ''' <summary>
    ''' Each private event marks one step of the record cycle. The id is passed ByRef, so a handler
    ''' can change the caller's key variable before the step goes on.
    ''' </summary>
    Private Delegate Sub FormBeforeOpenRowEventHandler(ByRef id As Object)
    Private Event FormBeforeOpenRow As FormBeforeOpenRowEventHandler

    ''' <summary>
    ''' Raised by uiMstShift_OpenRow after the fetch, including when the fetch failed and its error
    ''' was shown.
    ''' </summary>
    Private Delegate Sub FormAfterOpenRowEventHandler(ByRef id As Object)
    Private Event FormAfterOpenRow As FormAfterOpenRowEventHandler

    Private Delegate Sub FormBeforeSaveEventHandler(ByRef id As Object)
    Private Event FormBeforeSave As FormBeforeSaveEventHandler

    ''' <summary>
    ''' Also carries the outcome the save routines settle on: SaveSuccess, SaveError or Nochanges.
    ''' </summary>
    Private Delegate Sub FormAfterSaveEventHandler(ByRef id As Object, ByVal result As uiBase.FormSaveResult)
    Private Event FormAfterSave As FormAfterSaveEventHandler

    ''' <summary>
    ''' Has no key because uiMstShift_NewData raises it before any row exists.
    ''' </summary>
    Private Delegate Sub FormBeforeNewEventHandler()
    Private Event FormBeforeNew As FormBeforeNewEventHandler

    ''' <summary>
    ''' Raised by uiMstShift_Delete before its prompt; FormAfterDelete follows whether or not a row
    ''' was deleted.
    ''' </summary>
    Private Delegate Sub FormBeforeDeleteEventHandler(ByRef id As Object)
    Private Event FormBeforeDelete As FormBeforeDeleteEventHandler

    Private Delegate Sub FormAfterDeleteEventHandler(ByRef id As Object)
    Private Event FormAfterDelete As FormAfterDeleteEventHandler

#End Region

#Region " Variable(s) - Property(ies)"

    ''' <summary>
    ''' Mirrors whether the search panel is open; btnQuery_Click flips it together with the Query
    ''' button's checked state.
    ''' </summary>
    Private FILTER_QUERY_MODE As Boolean
    ''' <summary>
    ''' When True, the First/Prev/Next/Last moves skip the save prompt on the detail tab.
    ''' </summary>
    Private DATA_ISLOCKED As Boolean
    ''' <summary>
    ''' Marks empty required fields in uiMstShift_FormError; it is cleared on load and whenever a
    ''' new record starts.
    ''' </summary>
    Private objFormError As New ErrorProvider

    ''' <summary>
    ''' To store data count at tbl_MstShift_Temp
    ''' </summary>
    ''' <remarks></remarks>
    Private tbl_MstShift_Temp_Size As Long
    ''' <summary>
    ''' Baseline size of tbl_MstShiftdetail, compared in uiMstShift_ConfirmSaveBeforeMove the same
    ''' way as tbl_MstShift_Temp_Size.
    ''' </summary>
    Private tbl_MstShiftdetail_Size As Long

    ''' <summary>
    ''' One page of the shift list, shown read-only in DgvMstShift and refilled by
    ''' uiMstShift_Retrieve.
    ''' </summary>
    Private tbl_MstShift As DataTable = clsDataset.CreateTblMstShift
    ''' <summary>
    ''' Holds the single record open on the detail tab. Every edit control is bound to it, so its
    ''' first row's state drives both save routines.
    ''' </summary>
    Private tbl_MstShift_Temp As DataTable = clsDataset.CreateTblMstShift

    ''' <summary>
    ''' Detail rows edited in DgvMstshiftdetail; changes here count as pending edits in both save
    ''' checks.
    ''' </summary>
    Private tbl_MstShiftdetail As DataTable = clsDataset.CreateTblMstShiftdetail

    ''' <summary>
    ''' Web service proxy used for saving and deleting; its Url is set from ServiceUrl at load.
    ''' </summary>
    Friend wsDataset As New wsHRMSdtl.wsHRMSdtl

    ''' <summary>
    ''' Shown while uiMstShift_OpenRow waits for a record and hidden in its Finally block, so it
    ''' also goes away when the open fails.
    ''' </summary>
    Public WithEvents fLoadingIndicator As New frmLoading

    ''' <summary>
    ''' Rows per page, not a page number. It comes from bnrow, or from the "page" setting at load,
    ''' and is passed to DataFillPage beside bnpage, which holds the current page.
    ''' </summary>
    Friend Page As Integer
    Private bolcancelnewdialog As Boolean = True
    Private bolconfirmsavebeforemove As Boolean = True

    ''' <summary>
    ''' Worker that fetches one record; it and objNewThread are replaced on each
    ''' uiMstShift_OpenRowMaster call.
    ''' </summary>
    Private objThreadClass As clsThread_OpenRowShift
    Private objNewThread As System.Threading.Thread
    ''' <summary>
    ''' mdataset, worker and finish are written by receiveThread; uiMstShift_OpenRowMaster resets
    ''' mdataset and finish and then polls finish.
    ''' </summary>
    Private mdataset As DataSet
    Private worker As Boolean = True
    Private finish As Boolean = False
    ''' <summary>
    ''' These start from the defaults below and are overwritten from the host parameters in
    ''' uiMstShift_Load only when Browser is set. _CHANNEL keeps its default and goes to both the
    ''' list query and the record fetch.
    ''' </summary>
    Private _PROGID As String = ""
    Private _SESSIONID As String = ""
    Private _Company As String = "BR"
    Private _CHANNEL As String = "BR"
    Private _Company_CANBE_CHANGED As Boolean = False
    Private _Company_CANBE_BROWSED As Boolean = False


#End Region

#Region "Function(s) - Common"

    ''' <summary>
    ''' Toggles the search panel; FILTER_QUERY_MODE and the Query button's check state follow the
    ''' panel's new visibility.
    ''' </summary>
    Public Overrides Function btnQuery_Click() As Boolean
        '=== Set Layout       
        PnlDfSearch.Visible = Not (PnlDfSearch.Visible)
        If PnlDfSearch.Visible = True Then
            FILTER_QUERY_MODE = True
            tbtnQuery.CheckState = CheckState.Checked
        Else
            FILTER_QUERY_MODE = False
            tbtnQuery.CheckState = CheckState.Unchecked
        End If
        '=== Call to base function
        Return MyBase.btnQuery_Click
    End Function

    ''' <summary>
    ''' From the list tab, switching to tab 1 first fires the tab events, which open the current
    ''' row, and then uiMstShift_NewData replaces it with a blank record. From the detail tab the
    ''' user is asked about pending changes first, and Cancel or a failed save leaves the form as it
    ''' is.
    ''' </summary>
    Public Overrides Function btnNew_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        If ftabMain.SelectedIndex = 0 Then
            ftabMain.SelectedIndex = 1
        Else
            Dim Message As String = "Data has been changed. " & vbNewLine & _
                                    "Save data changes ?"
            Dim isOK As Boolean = uiMstShift_ConfirmSaveBeforeMove(Message)
            If isOK = False Then
                Me.Cursor = Cursors.Arrow
                ' Exit Function returns False here and skips the base handler.
                Exit Function
            End If
        End If
        Call uiMstShift_NewData()

        ' The detail row buttons stay off for a fresh record.
        tbtnRowAdd.Enabled = False
        tbtnRowDel.Enabled = False

        Me.Cursor = Cursors.Arrow

        Return MyBase.btnNew_Click
    End Function

    Public Overrides Function btnLoad_Click() As Boolean
        ' Reloads the list page from the current filter and page size.
        Me.Cursor = Cursors.WaitCursor
        Call uiMstShift_Retrieve()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLoad_Click
    End Function

    ''' <summary>
    ''' uiMstShift_FormError returns True when a required field is empty; it has already shown the
    ''' message by then, and True is returned without saving.
    ''' </summary>
    Public Overrides Function btnSave_Click() As Boolean
        If uiMstShift_FormError() Then
            Return True
        Else
            Me.Cursor = Cursors.WaitCursor

            If obj_Shift_id.Text = "" Then
                ' Exit Function returns False and skips the base handler.
                MsgBox("Shift ID masih Kosong")
                Me.Cursor = Cursors.Arrow
                Exit Function
            ElseIf Not (Mid(obj_Shift_Starttime.Text, 3, 1) = ":") Or Not (Mid(obj_Shift_Starttime.Text, 6, 1) = ":") Then
                MsgBox("Format Jam Masuk Salah, Cek Kembali Inputan Anda, Format yang benar = HH:MM:SS ")
                Me.Cursor = Cursors.Arrow
                Exit Function
            ElseIf Not (Mid(obj_Shift_endtime.Text, 3, 1) = ":") Or Not (Mid(obj_Shift_endtime.Text, 6, 1) = ":") Then
                MsgBox("Format Jam Keluar Salah, Cek Kembali Inputan Anda, Format yang benar = HH:MM:SS ")
                Me.Cursor = Cursors.Arrow
                Exit Function
            End If

            ' Saving goes through the web service path in uiMstShift_Save, not the OleDb
            ' transaction used by the move prompt.
            Call uiMstShift_Save()
            Me.Cursor = Cursors.Arrow

            Return MyBase.btnSave_Click
        End If
    End Function

    Public Overrides Function btnPrint_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstShift_Print()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrint_Click
    End Function

    ''' <summary>
    ''' uiMstShift_Delete does its own prompt; the base handler runs afterwards whatever the answer.
    ''' </summary>
    Public Overrides Function btnDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstShift_Delete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnDel_Click
    End Function


    ''' <summary>
    ''' Adds an empty row to tbl_MstShiftdetail through its currency manager.
    ''' </summary>
    Public Overrides Function btnRowAdd_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstShift_RowDetilAdd()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click
    End Function

    Public Overrides Function btnRowDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstShift_RowDetilDelete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click
    End Function

    Public Overrides Function btnFirst_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstShift_First()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click
    End Function

    Public Overrides Function btnPrev_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstShift_Prev()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrev_Click
    End Function

    Public Overrides Function btnNext_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstShift_Next()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNext_Click
    End Function

    Public Overrides Function btnLast_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMstShift_Last()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLast_Click
    End Function

#End Region

#Region "Function(s) - Component Maintain Matrix Budget"

    ''' <summary>
    ''' Builds fixed columns for the list grid. With AutoGenerateColumns off, only these eleven
    ''' columns appear, whatever else the list query returns.
    ''' </summary>
    Private Function FormatDgvMstShift(ByRef objDgv As DataGridView) As Boolean

        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Shift_modifydate", "Shift_modifydate", "Shift_modifydate", 100)


        ' Clearing first keeps repeated calls from stacking duplicate columns.
        objDgv.Columns.Clear()
        objDgv.Columns.AddRange(CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Shift_id", "ID", "Shift_id", 100), _
                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Shift_name", "Name", "Shift_name", 100), _
                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Shift_description", "Description", "Shift_description", 100), _
                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Shift_Starttime", "Start", "Shift_Starttime", 100), _
                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Shift_endtime", "Out", "Shift_endtime", 100), _
                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Shift_isdisabled", "Disable", "Shift_isdisabled", 100), _
                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Shift_isgroup", "Group", "Shift_isgroup", 100), _
                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Shift_createby", "Create By", "Shift_createby", 100), _
                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Shift_createdate", "Create Date", "Shift_createdate", 100), _
                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Shift_modifyby", "Modify By", "Shift_modifyby", 100), _
                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Shift_modifydate", "Modify Date", "Shift_modifydate", 100))
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False
        objDgv.AutoGenerateColumns = False
        ' The list is view-only; records are edited on the detail tab through controls bound to
        ' tbl_MstShift_Temp.
        objDgv.ReadOnly = True
        objDgv.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        ' Refresh and the print buttons stay off for this form.
        tbtnRefresh.Enabled = False
        tbtnPrintPreview.Enabled = False
        tbtnPrint.Enabled = False

    End Function

    Private Function InitLayoutUI() As Boolean
        ' ### Replace toolbar Text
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

        ' Anchor flags are distinct bits, so adding them gives the same value as Or-ing them;
        ' adding the same flag twice would not.
        ftabMain.Anchor = AnchorStyles.Bottom
        ftabMain.Anchor += AnchorStyles.Top
        ftabMain.Anchor += AnchorStyles.Right
        ftabMain.Anchor += AnchorStyles.Left

        ftabDataDetil.Anchor = AnchorStyles.Bottom
        ftabDataDetil.Anchor += AnchorStyles.Top
        ftabDataDetil.Anchor += AnchorStyles.Right
        ftabDataDetil.Anchor += AnchorStyles.Left

        ' Tab 1 starts grey because the form opens on the list tab; ftabMain_SelectedIndexChanged
        ' swaps the two colours on each change.
        ftabMain.TabPages(1).BackColor = Color.Gainsboro

        ' Set Panel
        PnlDfSearch.Dock = DockStyle.Top
        PnlDfSearch.Visible = False
        PnlDfMain.Dock = DockStyle.Fill

        DgvMstShift.Dock = DockStyle.Fill

        Call FormatDgvMstShift(Me.DgvMstShift)
        tbtnRowAdd.Visible = True
        tbtnRowDel.Visible = True
        ToolStripSeparator4.Visible = True
    End Function


    ''' <summary>
    ''' Must run before BindingStart. Adding a second binding to the same control property throws,
    ''' so the old bindings are removed first.
    ''' </summary>
    Private Function BindingStop() As Boolean

        obj_Shift_id.DataBindings.Clear()
        obj_Company_id.DataBindings.Clear()
        obj_Shift_Name.DataBindings.Clear()
        obj_Shift_description.DataBindings.Clear()
        obj_Shift_Starttime.DataBindings.Clear()
        obj_Shift_endtime.DataBindings.Clear()

        obj_Shift_isdisabled.DataBindings.Clear()
        obj_Shift_isgroup.DataBindings.Clear()
        obj_shift_createby.DataBindings.Clear()
        obj_shift_createdate.DataBindings.Clear()
        obj_shift_modifyby.DataBindings.Clear()
        obj_shift_modifydate.DataBindings.Clear()


        Return True

    End Function
    ''' <summary>
    ''' Binds every edit control to the current row of tbl_MstShift_Temp; the two flags bind Checked
    ''' and the rest bind Text. All bindings share the form's currency manager for that table, so
    ''' AddNew and EndCurrentEdit on it move all controls together.
    ''' </summary>
    Private Function BindingStart() As Boolean
        obj_Shift_id.DataBindings.Add(New Binding("Text", tbl_MstShift_Temp, "Shift_id"))
        obj_Company_id.DataBindings.Add(New Binding("Text", tbl_MstShift_Temp, "company_id"))
        obj_Shift_Name.DataBindings.Add(New Binding("Text", tbl_MstShift_Temp, "Shift_name"))
        obj_Shift_description.DataBindings.Add(New Binding("Text", tbl_MstShift_Temp, "Shift_description"))
        obj_Shift_Starttime.DataBindings.Add(New Binding("Text", tbl_MstShift_Temp, "Shift_starttime"))
        obj_Shift_endtime.DataBindings.Add(New Binding("Text", tbl_MstShift_Temp, "Shift_endtime"))

        obj_Shift_isdisabled.DataBindings.Add(New Binding("Checked", tbl_MstShift_Temp, "Shift_isdisabled"))
        obj_Shift_isgroup.DataBindings.Add(New Binding("Checked", tbl_MstShift_Temp, "Shift_isgroup"))
        obj_shift_createby.DataBindings.Add(New Binding("Text", tbl_MstShift_Temp, "Shift_createby"))
        obj_shift_createdate.DataBindings.Add(New Binding("Text", tbl_MstShift_Temp, "Shift_createdate"))
        obj_shift_modifyby.DataBindings.Add(New Binding("Text", tbl_MstShift_Temp, "Shift_modifyby"))
        obj_shift_modifydate.DataBindings.Add(New Binding("Text", tbl_MstShift_Temp, "Shift_modifydate"))


        Return True
    End Function

    ''' <summary>
    ''' Starts a blank record. The table is emptied, and an empty row is added through the currency
    ''' manager and committed, so the controls show empty values and the row is in Added state for a
    ''' later save.
    ''' </summary>
    Private Function uiMstShift_NewData() As Boolean

        RaiseEvent FormBeforeNew()

        ' Clearing first keeps the temp table at one row, which the save routines read as Rows(0).
        tbl_MstShift_Temp.Clear()
        objFormError.Clear()
        Me.BindingContext.Item(tbl_MstShift_Temp).EndCurrentEdit()
        Try

            Me.BindingContext.Item(tbl_MstShift_Temp).AddNew()
            Me.BindingContext.Item(tbl_MstShift_Temp).EndCurrentEdit()

            ' Records the size after the blank row is committed, so
            ' uiMstShift_ConfirmSaveBeforeMove sees no change until the user types.
            tbl_MstShift_Temp_Size = clsUtil.GetDataTableSize(tbl_MstShift_Temp)
        Catch ex As Exception
            MessageBox.Show(ex.Source)
        End Try

    End Function

    ''' <summary>
    ''' Builds a filter from the search panel, asks DataFillPage for one page of shifts and
    ''' recomputes the page count from the "rows" column the query returns with each row.
    ''' </summary>
    Private Function uiMstShift_Retrieve() As Boolean

        'Retrieve data master
        Dim nRows As Integer
        Dim kategori As String
        Dim CriteriaCategories As String = ""
        Dim kriteria As String = ""
        Dim strParser As String = ""

        ' Only one category is chosen, so at most one of the blocks below adds a fragment. The AND
        ' branches are reached only if CriteriaCategories already holds text.
        kategori = cboCategories.SelectedItem

        tbl_MstShift.Clear()

        Try
            ' The bnrow text is the page size. A value of 0 or less stops the retrieve after the
            ' list has already been cleared, leaving the grid empty.
            Page = bnrow.Text
            If Page <= 0 Then Exit Function


            ' With the checkbox off, the criteria stay empty and the whole list is paged. ID
            ' matches through RefParser, while DESCRIPTION and NAME use RefParserLike; each
            ' fragment is wrapped in parentheses.
            If chkCategories.Checked = True Then
                If kategori = "ID" Then
                    strParser = clsUtil.RefParser("shift_id", txtSearchID)

                    If CriteriaCategories = "" Then
                        CriteriaCategories = " (" & strParser & ") "
                    Else
                        CriteriaCategories = CriteriaCategories & " AND  (" & strParser & ") "
                    End If


                End If

                If kategori = "DESCRIPTION" Then
                    strParser = clsUtil.RefParserLike("shift_description", txtSearchID)

                    If CriteriaCategories = "" Then
                        CriteriaCategories = " (" & strParser & ") "
                    Else
                        CriteriaCategories = CriteriaCategories & " AND  (" & strParser & ") "
                    End If

                End If

                If kategori = "NAME" Then
                    strParser = clsUtil.RefParserLike("shift_name", txtSearchID)

                    If CriteriaCategories = "" Then
                        CriteriaCategories = " (" & strParser & ") "
                    Else
                        CriteriaCategories = CriteriaCategories & " AND  (" & strParser & ") "
                    End If

                End If
            End If
            kriteria = CriteriaCategories

            DataFillPage(tbl_MstShift, _
                         "gcMstShift_SelectWS", _
                         kriteria, _
                         bnpage.Text, _
                         Page, _
                           _CHANNEL)

            ' The total row count is read from the first row; with no rows, nRows stays 0.
            If tbl_MstShift.Rows.Count > 0 Then
                nRows = tbl_MstShift.Rows(0)("rows")
            End If

            DgvMstShift.DataSource = tbl_MstShift

            ' Rounds up. With 25 rows at 10 per page, 25 Mod 10 = 5, so Floor(2.5)+1 gives 3
            ' pages; 20 rows give exactly 2, and 0 rows give 0.
            bntotalPages.Text = IIf(nRows Mod Page > 0, Math.Floor(nRows / Page) + 1, nRows / Page)
            ' Runs after bntotalPages is set, because the toolbar compares it with bnpage.
            FormatToolbarList()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Saves the open record through the web service. EndCurrentEdit pushes pending control edits
    ''' into the row before GetChanges; otherwise the last typed value would be missed.
    ''' </summary>
    Private Function uiMstShift_Save() As Boolean
        Dim dbConn As New OleDb.OleDbConnection(DSN)
        Dim ds As DataSet
        Dim lrPosition As Integer = 0
        Dim TempDataState As DataRowState
        Dim ResultState As uiBase.FormSaveResult
        Dim key As New Object

        Dim isOK As Boolean

        ds = New DataSet
        Me.Cursor = Cursors.WaitCursor

        RaiseEvent FormBeforeSave(key)

        ''*** Get DataRow Changes ***

        Me.BindingContext.Item(tbl_MstShift_Temp).EndCurrentEdit()

        ' GetChanges returns Nothing when the row is unchanged, which is how the no-changes branch
        ' is chosen.
        Dim tbl_MstShift_Temp_Changes As DataTable = tbl_MstShift_Temp.GetChanges

        DgvMstshiftdetail.EndEdit()
        Me.BindingContext.Item(tbl_MstShiftdetail).EndCurrentEdit()
        Dim tbl_MstShiftdetail_Changes As DataTable = tbl_MstShiftdetail.GetChanges

        ' Either header or detail changes start the save, but only the header changes are put into
        ' ds.
        If Not (tbl_MstShift_Temp_Changes Is Nothing) Or Not (tbl_MstShiftdetail_Changes Is Nothing) Then
            Try
                ' The state is read before the save result is merged back, because AcceptChanges
                ' below turns it into Unchanged.
                TempDataState = tbl_MstShift_Temp.Rows(0).RowState

                key = tbl_MstShift_Temp.Rows(0)("Shift_id")

                If Not (tbl_MstShift_Temp_Changes Is Nothing) Then
                    ds.Tables.Add(tbl_MstShift_Temp_Changes)
                    ' The service call and the merge below both use the name tbl_Shift_Temp, not
                    ' the local table's name.
                    ds.Tables(ds.Tables.Count - 1).TableName = "tbl_Shift_Temp"
                End If
                isOK = wsDataset.uiMstShift_Save(ds, key, UserName)
                ' A False reply becomes an exception so it takes the same error path as a failed
                ' call.
                If Not isOK Then Throw New Exception("Cannot Save Data")

                If Not (tbl_MstShift_Temp_Changes Is Nothing) Then
                    ' The temp table is replaced with the rows named tbl_Shift_Temp in ds after
                    ' the call, then accepted as the new unchanged baseline.
                    tbl_MstShift_Temp.Clear()
                    tbl_MstShift_Temp.Merge(ds.Tables("tbl_Shift_Temp"))
                    Call tbl_MstShift_Temp.AcceptChanges()
                End If

                ' An Added record is appended to the list, and the list position is set to the row
                ' count to reach the end. A Modified record replaces the row at the current list
                ' position.
                If TempDataState = DataRowState.Added Then
                    tbl_MstShift.Merge(tbl_MstShift_Temp)
                    Me.BindingContext.Item(tbl_MstShift).Position = Me.BindingContext.Item(tbl_MstShift).Count

                ElseIf TempDataState = DataRowState.Modified Then

                    lrPosition = Me.BindingContext.Item(tbl_MstShift).Position

                    ' The row at the current position is taken to be the edited one, so the list
                    ' must not move between opening and saving.
                    tbl_MstShift.Rows.Remove(tbl_MstShift.DefaultView(lrPosition).Row)
                    tbl_MstShift.Merge(tbl_MstShift_Temp)
                    Me.BindingContext.Item(tbl_MstShift).Position = Me.BindingContext.Item(tbl_MstShift).Count


                End If

                ResultState = uiBase.FormSaveResult.SaveSuccess
                MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Catch ex As Exception
                ResultState = uiBase.FormSaveResult.SaveError
                MessageBox.Show("Data Cannot Be Saved" + vbCrLf & _
                                ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally

            End Try
        Else
            ' Reached when neither table has changes after EndCurrentEdit.
            ResultState = uiBase.FormSaveResult.Nochanges
            MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        ' Raised for every outcome, including Nochanges and SaveError.
        RaiseEvent FormAfterSave(key, ResultState)
        Me.Cursor = Cursors.Arrow
    End Function

    ''' <summary>
    ''' Writes the changed header rows within the caller's transaction. Added rows go through the
    ''' insert procedure and Modified rows through the update procedure; no delete command is set.
    ''' Each parameter names its source column, so the adapter fills it from the row being written.
    ''' </summary>
    Private Function uiMstShift_SaveMaster(ByRef dbConn As OleDb.OleDbConnection, _
                                           ByRef dbTrans As OleDb.OleDbTransaction, _
                                           ByRef Shift_id As Object, _
                                           ByVal objTbl As DataTable, ByVal MasterDataState As DataRowState) As Boolean

        Dim insComp As New OleDb.OleDbCommand("gcMstShift_Insert", dbConn)
        insComp.CommandType = CommandType.StoredProcedure
        insComp.Parameters.Add(New OleDb.OleDbParameter("@Shift_id", OleDb.OleDbType.VarWChar, 50, "Shift_id"))
        insComp.Parameters.Add(New OleDb.OleDbParameter("@company_id", OleDb.OleDbType.VarWChar, 4, "company_id"))
        insComp.Parameters.Add(New OleDb.OleDbParameter("@Shift_name", OleDb.OleDbType.VarWChar, 50, "Shift_name"))
        insComp.Parameters.Add(New OleDb.OleDbParameter("@Shift_description", OleDb.OleDbType.VarWChar, 200, "Shift_description"))
        insComp.Parameters.Add(New OleDb.OleDbParameter("@Shift_starttime", OleDb.OleDbType.VarWChar, 50, "Shift_starttime"))
        insComp.Parameters.Add(New OleDb.OleDbParameter("@Shift_endtime", OleDb.OleDbType.VarWChar, 50, "Shift_endtime"))
        insComp.Parameters.Add(New OleDb.OleDbParameter("@Shift_isdisabled", OleDb.OleDbType.Boolean, 1, "Shift_isdisabled"))
        insComp.Parameters.Add(New OleDb.OleDbParameter("@Shift_isgroup", OleDb.OleDbType.Boolean, 1, "Shift_isgroup"))
        insComp.Parameters.Add(New OleDb.OleDbParameter("@Shift_createby", OleDb.OleDbType.VarWChar, 100, "Shift_createby"))
        insComp.Parameters.Add(New OleDb.OleDbParameter("@Shift_createdate", OleDb.OleDbType.DBTimeStamp, 8, "Shift_createdate"))
        insComp.Parameters.Add(New OleDb.OleDbParameter("@Shift_modifyby", OleDb.OleDbType.VarWChar, 100, "Shift_modifyby"))
        insComp.Parameters.Add(New OleDb.OleDbParameter("@Shift_modifydate", OleDb.OleDbType.DBTimeStamp, 8, "Shift_modifydate"))

        Dim updComp As New OleDb.OleDbCommand("gcMstShift_Update", dbConn)
        updComp.CommandType = CommandType.StoredProcedure
        updComp.Parameters.Add(New OleDb.OleDbParameter("@Shift_id", OleDb.OleDbType.VarWChar, 50, "Shift_id"))
        updComp.Parameters.Add(New OleDb.OleDbParameter("@company_id", OleDb.OleDbType.VarWChar, 4, "company_id"))
        updComp.Parameters.Add(New OleDb.OleDbParameter("@Shift_name", OleDb.OleDbType.VarWChar, 50, "Shift_name"))
        updComp.Parameters.Add(New OleDb.OleDbParameter("@Shift_description", OleDb.OleDbType.VarWChar, 200, "Shift_description"))
        updComp.Parameters.Add(New OleDb.OleDbParameter("@Shift_starttime", OleDb.OleDbType.VarWChar, 50, "Shift_starttime"))
        updComp.Parameters.Add(New OleDb.OleDbParameter("@Shift_endtime", OleDb.OleDbType.VarWChar, 50, "Shift_endtime"))
        updComp.Parameters.Add(New OleDb.OleDbParameter("@Shift_isdisabled", OleDb.OleDbType.Boolean, 1, "Shift_isdisabled"))
        updComp.Parameters.Add(New OleDb.OleDbParameter("@Shift_isgroup", OleDb.OleDbType.Boolean, 1, "Shift_isgroup"))
        updComp.Parameters.Add(New OleDb.OleDbParameter("@Shift_createby", OleDb.OleDbType.VarWChar, 100, "Shift_createby"))
        updComp.Parameters.Add(New OleDb.OleDbParameter("@Shift_createdate", OleDb.OleDbType.DBTimeStamp, 8, "Shift_createdate"))
        updComp.Parameters.Add(New OleDb.OleDbParameter("@Shift_modifyby", OleDb.OleDbType.VarWChar, 100, "Shift_modifyby"))
        updComp.Parameters.Add(New OleDb.OleDbParameter("@Shift_modifydate", OleDb.OleDbType.DBTimeStamp, 8, "Shift_modifydate"))


        ' Both commands must join dbTrans, since OleDb rejects a command on a connection with a
        ' pending local transaction unless the command is given that transaction.
        insComp.Transaction = dbTrans
        updComp.Transaction = dbTrans

        Dim adapter As New OleDb.OleDbDataAdapter
        adapter.UpdateCommand = updComp
        adapter.InsertCommand = insComp


        Try
            ' Update runs on the changes copy, so tbl_MstShift_Temp itself stays changed until the
            ' caller's AcceptChanges.
            adapter.Update(objTbl)
            ' Shift_id is ByRef, so the caller's key receives the saved id.
            Shift_id = objTbl.Rows(0)("Shift_id")

            ' The temp table is replaced with the written rows; the caller then accepts them.
            tbl_MstShift_Temp.Clear()
            tbl_MstShift_Temp.Merge(objTbl)

        Catch dbExc As OleDb.OleDbException

            ' Both catch blocks rethrow with a message naming this routine, so the caller rolls
            ' back and shows it.
            Throw New Exception("Error Saving Data at Me.uiMstShift_SaveMaster(tbl_MstShift_Temp_Changes)" & vbNewLine _
                                  & "OLE DB Error: " & dbExc.Message)

        Catch exc As Exception

            Throw New Exception("Error Saving Data at Me.uiMstShift_SaveMaster(tbl_MstShift_Temp_Changes)" + vbNewLine _
                                  & exc.Message)
        End Try

        Return True


    End Function


    Private Function uiMstShift_Print() As Boolean

    End Function

    ''' <summary>
    ''' Deletes the record selected in the list after a Yes/No prompt; nothing is deleted when the
    ''' grid has no current row. The key passed to both events is a fresh, empty object.
    ''' </summary>
    Private Function uiMstShift_Delete() As Boolean
        Dim strConfirm As String = ""
        Dim key As New Object

        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeDelete(key)
        Me.Cursor = Cursors.WaitCursor


        If DgvMstShift.CurrentRow Is Nothing Then
        Else
            strConfirm = MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If strConfirm = vbYes Then
                uiMstShift_DeleteRow(Me.DgvMstShift.CurrentRow.Index)
            End If

        End If

        RaiseEvent FormAfterDelete(key)
        Me.Cursor = Cursors.Arrow

    End Function

    ''' <summary>
    ''' Deletes by id through the web service, then keeps a neighbouring record open and drops the
    ''' row from the list.
    ''' </summary>
    Private Function uiMstShift_DeleteRow(ByVal rowIndex As Integer) As Boolean
        Dim rowDeletedIndex As Integer
        ' The grid row index is used as an index into tbl_MstShift's view, which the grid shows
        ' in its own sort order.
        Dim strDeletedID As String = DgvMstShift.Rows(rowIndex).Cells("Shift_id").Value

        Try
            wsDataset.uiMstShift_DeleteRow(strDeletedID)


            ' For the first row, the next one (index 1) is opened before row 0 is removed; for the
            ' last row, the previous one is opened first. For a middle row, the row is removed
            ' first, so the same index now points at the following record. With only one row, the
            ' temp record is cleared instead.
            If Me.DgvMstShift.Rows.Count > 1 Then
                If rowIndex = 0 Then
                    rowDeletedIndex = rowIndex + 1

                    Call uiMstShift_OpenRow(rowDeletedIndex)
                    tbl_MstShift.Rows.Remove(tbl_MstShift.DefaultView(rowIndex).Row)

                ElseIf rowIndex = Me.DgvMstShift.Rows.Count - 1 Then
                    rowDeletedIndex = rowIndex - 1

                    Call uiMstShift_OpenRow(rowDeletedIndex)
                    tbl_MstShift.Rows.Remove(tbl_MstShift.DefaultView(rowIndex).Row)

                Else
                    tbl_MstShift.Rows.Remove(tbl_MstShift.DefaultView(rowIndex).Row)
                    Call uiMstShift_OpenRow(rowIndex)
                End If
            Else
                tbl_MstShift_Temp.Clear()
                tbl_MstShift.Rows.Remove(tbl_MstShift.DefaultView(rowIndex).Row)
            End If

        Catch dbExc As OleDb.OleDbException
            MessageBox.Show(dbExc.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch exc As Exception
            MessageBox.Show(exc.Message)
        Finally

        End Try
    End Function

    ''' <summary>
    ''' Reads the id from the grid row, shows the loading form and fetches the record. Errors are
    ''' shown here and not passed on, and the method returns True either way.
    ''' </summary>
    Private Function uiMstShift_OpenRow(ByVal rowIndex As Integer) As Boolean

        Dim dbConn As New OleDb.OleDbConnection(DSN)
        Dim updShift As String = DgvMstShift.Rows(rowIndex).Cells("Shift_id").Value
        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeOpenRow(updShift)

        fLoadingIndicator.Show()

        Try

            ' The fetch itself runs on the worker thread started in uiMstShift_OpenRowMaster.
            uiMstShift_OpenRowMaster(updShift, dbConn)

        Catch exc As Exception
            MessageBox.Show(exc.Message, "Master Shift: uiMstShift_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            fLoadingIndicator.Hide()
        End Try
        RaiseEvent FormAfterOpenRow(updShift)
        Me.Cursor = Cursors.Arrow

        Return True

    End Function

    Private Function uiMstShift_RowDetilAdd() As Boolean

        ' The new detail row lands in tbl_MstShiftdetail, which the save checks then see as a
        ' change.
        Me.BindingContext(tbl_MstShiftdetail).AddNew()

    End Function

    Private Function uiMstShift_RowDetilDelete() As Boolean

        Dim row As DataGridViewCell

        Try
            ' SelectedCells(0) throws when nothing is selected, which ends the method quietly.
            row = DgvMstshiftdetail.SelectedCells(0)
        Catch ex As Exception
            Exit Function
        End Try

        ' The grid's placeholder new row is skipped, since DataGridView will not remove an
        ' uncommitted new row.
        If DgvMstshiftdetail.CurrentRow Is Nothing Then
        ElseIf DgvMstshiftdetail.CurrentRow.IsNewRow Then
        Else
            DgvMstshiftdetail.Rows.Remove(DgvMstshiftdetail.CurrentRow)
        End If
    End Function

    ''' <summary>
    ''' The four move routines share one pattern. On the detail tab the user is asked about unsaved
    ''' changes unless DATA_ISLOCKED is set; on the list tab the move is free. A move sets the
    ''' grid's current cell in column 1 and then reopens the record through
    ''' uiMstShift_RefreshPosition.
    ''' </summary>
    Private Function uiMstShift_First() As Boolean
        Dim Message As String = "Data has been changed. " & vbNewLine & _
                                "Save data changes before move to first record ?"
        Dim iSelectTabIndex As Integer = Me.ftabMain.SelectedIndex

        If Me.DgvMstShift.Rows.Count > 0 Then
            Dim isOK As Boolean
            If iSelectTabIndex = 1 Then
                If DATA_ISLOCKED = True Then

                    isOK = True
                Else
                    isOK = uiMstShift_ConfirmSaveBeforeMove(Message)
                End If

            Else
                isOK = True
            End If

            If isOK = True Then
                ' Column 1 is the Name column; any visible column moves the current row the same
                ' way.
                Me.DgvMstShift.CurrentCell = Me.DgvMstShift.Item(1, 0)
                Call uiMstShift_RefreshPosition()
            End If
        End If

    End Function

    Private Function uiMstShift_Prev() As Boolean
        Dim Message As String = "Data has been changed. " & vbNewLine & _
                                "Save data changes before move to previous record ?"

        Dim iSelectTabIndex As Integer = Me.ftabMain.SelectedIndex

        If Me.DgvMstShift.Rows.Count > 0 Then
            Dim isOK As Boolean
            If iSelectTabIndex = 1 Then

                If DATA_ISLOCKED = True Then

                    isOK = True
                Else
                    isOK = uiMstShift_ConfirmSaveBeforeMove(Message)
                End If
            Else

                isOK = True
            End If
            If isOK = True Then
                ' At the first row there is no previous one, so nothing moves and no record is
                ' reopened.
                If (Me.DgvMstShift.CurrentCell.RowIndex > 0) Then
                    Me.DgvMstShift.CurrentCell = Me.DgvMstShift.Item(1, Me.DgvMstShift.CurrentCell.RowIndex - 1)
                    Call uiMstShift_RefreshPosition()
                End If
            End If
        End If

    End Function

    Private Function uiMstShift_Next() As Boolean
        Dim Message As String = "Data has been changed. " & vbNewLine & _
                                "Save data changes before move to next record ?"

        Dim iSelectTabIndex As Integer = Me.ftabMain.SelectedIndex

        If Me.DgvMstShift.Rows.Count > 0 Then
            Dim isOK As Boolean

            If iSelectTabIndex = 1 Then
                If DATA_ISLOCKED = True Then

                    isOK = True
                Else
                    isOK = uiMstShift_ConfirmSaveBeforeMove(Message)
                End If
            Else

                isOK = True
            End If

            If isOK = True Then
                ' At the last row nothing moves.
                If Me.DgvMstShift.CurrentCell.RowIndex < Me.DgvMstShift.Rows.Count - 1 Then
                    Me.DgvMstShift.CurrentCell = Me.DgvMstShift.Item(1, Me.DgvMstShift.CurrentCell.RowIndex + 1)
                    Call uiMstShift_RefreshPosition()
                End If
            End If
        End If
    End Function

    Private Function uiMstShift_Last() As Boolean

        Dim Message As String = "Data has been changed. " & vbNewLine & _
                                "Save data changes before move to next record ?"

        Dim iSelectTabIndex As Integer = Me.ftabMain.SelectedIndex

        If Me.DgvMstShift.Rows.Count > 0 Then
            Dim isOK As Boolean

            If iSelectTabIndex = 1 Then
                If DATA_ISLOCKED = True Then

                    isOK = True
                Else
                    isOK = uiMstShift_ConfirmSaveBeforeMove(Message)
                End If

            Else

                isOK = True
            End If

            If isOK = True Then
                ' Rows.Count - 1 is the last row; AllowUserToAddRows is off, so there is no
                ' placeholder row to skip.
                Me.DgvMstShift.CurrentCell = Me.DgvMstShift.Item(1, Me.DgvMstShift.Rows.Count - 1)
                Call uiMstShift_RefreshPosition()
            End If
        End If

    End Function

    ''' <summary>
    ''' Reopens the current grid row only on the detail tab; on the list tab a move just changes the
    ''' selection.
    ''' </summary>
    Private Function uiMstShift_RefreshPosition() As Boolean
        Dim iSelectTabIndex As Integer = Me.ftabMain.SelectedIndex

        If iSelectTabIndex = 1 Then
            Call uiMstShift_OpenRow(Me.DgvMstShift.CurrentRow.Index)
        End If

    End Function

    ''' <summary>
    ''' Returns True when the caller may go on: no changes, the user chose No, or the Yes save
    ''' succeeded. Returns False on Cancel or a failed save. Unlike btnSave_Click, this path writes
    ''' directly with OleDb inside a transaction through uiMstShift_SaveMaster.
    ''' </summary>
    Private Function uiMstShift_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean

        Dim dbConn As New OleDb.OleDbConnection(DSN)
        Dim dbTrans As OleDb.OleDbTransaction
        Dim TempDataState As DataRowState
        Dim ResultState As uiBase.FormSaveResult

        Dim key As New Object
        Dim isOK As Boolean = True
        Dim isDirty As Boolean = False

        Me.BindingContext(tbl_MstShift_Temp).EndCurrentEdit()
        Me.BindingContext(tbl_MstShiftdetail).EndCurrentEdit()

        ' Change detection compares the current table sizes with the sizes stored when the record
        ' was opened or created. Equal sizes count as no change and return at once, without a
        ' prompt.
        If clsUtil.GetDataTableSize(tbl_MstShift_Temp) = tbl_MstShift_Temp_Size And _
           clsUtil.GetDataTableSize(tbl_MstShiftdetail) = tbl_MstShiftdetail_Size Then
            isDirty = False
            Return True
        Else
            isDirty = True
        End If

        If (Not DgvMstShift.CurrentCell Is Nothing) Or isDirty Then
            'raise save dialog

            Me.BindingContext.Item(tbl_MstShift_Temp).EndCurrentEdit()
            Dim tbl_MstShift_Temp_Changes As DataTable = tbl_MstShift_Temp.GetChanges
            DgvMstshiftdetail.EndEdit()
            Me.BindingContext.Item(tbl_MstShiftdetail).EndCurrentEdit()
            Dim tbl_MstShiftdetail_Changes As DataTable = tbl_MstShiftdetail.GetChanges

            ' The prompt appears only if GetChanges finds real row changes; a size difference with
            ' no pending row changes passes with True.
            If Not (tbl_MstShift_Temp_Changes Is Nothing) Or Not (tbl_MstShiftdetail_Changes Is Nothing) Then
                Dim dlgResult As DialogResult = MessageBox.Show(Message, mUiName, _
                                             MessageBoxButtons.YesNoCancel, _
                                             MessageBoxIcon.Question)
                Select Case dlgResult
                    Case Windows.Forms.DialogResult.Yes

                        RaiseEvent FormBeforeSave(key)

                        ' The connection is opened only after Yes and is closed in Finally on both
                        ' outcomes.
                        dbConn.Open()
                        dbTrans = dbConn.BeginTransaction()
                        Try

                            TempDataState = tbl_MstShift_Temp.Rows(0).RowState

                            key = tbl_MstShift_Temp.Rows(0)("Shift_id")

                            If Not (tbl_MstShift_Temp_Changes Is Nothing) Then
                                ' The changes copy is written, and then the original table is
                                ' accepted here, since SaveMaster has replaced its contents with
                                ' the written rows.
                                isOK = uiMstShift_SaveMaster(dbConn, dbTrans, key, tbl_MstShift_Temp_Changes, TempDataState)
                                If Not isOK Then Throw (New Exception("Cannot Save Master Data"))


                                Call tbl_MstShift_Temp.AcceptChanges()
                            End If

                            ' Commit comes before the list is touched, so a failure above leaves
                            ' tbl_MstShift as it was.
                            dbTrans.Commit()

                            If TempDataState = DataRowState.Added Then


                                tbl_MstShift.Merge(tbl_MstShift_Temp)

                                Me.BindingContext.Item(tbl_MstShift).Position = Me.BindingContext.Item(tbl_MstShift).Count

                            ElseIf TempDataState = DataRowState.Modified Then

                                Dim lrPosition As Integer = Me.BindingContext.Item(tbl_MstShift).Position

                                tbl_MstShift.Rows.Remove(tbl_MstShift.DefaultView(lrPosition).Row)

                                tbl_MstShift.Merge(tbl_MstShift_Temp)
                                Me.BindingContext.Item(tbl_MstShift).Position = Me.BindingContext.Item(tbl_MstShift).Count

                            End If
                            ResultState = uiBase.FormSaveResult.SaveSuccess
                            MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            isOK = True

                        Catch ex As Exception
                            ' Rollback undoes whatever SaveMaster wrote, and isOK False then stops
                            ' the caller's move or tab change.
                            dbTrans.Rollback()
                            ResultState = uiBase.FormSaveResult.SaveError
                            MessageBox.Show("Data Cannot Be Saved" + vbCrLf & _
                                            ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            isOK = False
                        Finally
                            dbConn.Close()

                        End Try

                        RaiseEvent FormAfterSave(key, ResultState)

                    Case Windows.Forms.DialogResult.No

                        ' No keeps the edits in the tables but lets the move go on; the header
                        ' edits are dropped when the next record is opened or created.
                        isOK = True

                    Case Windows.Forms.DialogResult.Cancel

                        isOK = False
                End Select
            Else


                ' no changes
                isOK = True
            End If

        End If

        '===
        Return isOK

    End Function


    ''' <summary>
    ''' Returns True when a required field is empty, after showing the message, and False otherwise.
    ''' The first empty field throws, so later fields are not checked in that pass; each passing
    ''' field has its error mark cleared.
    ''' </summary>
    Private Function uiMstShift_FormError() As Boolean
        Try
            Dim strError As String = ""

            If obj_Shift_id.Text = "" Then


                strError = "Shift ID Can't be Empty!!!"

                objFormError.SetError(obj_Shift_id, strError)
                Throw New Exception(strError)
            Else
                objFormError.SetError(obj_Shift_id, "")

            End If

            If obj_Shift_Name.Text = "" Then


                strError = "Shift Name Can't be Empty!!!"

                objFormError.SetError(obj_Shift_Name, strError)
                Throw New Exception(strError)
            Else
                objFormError.SetError(obj_Shift_Name, "")

            End If

            If obj_Shift_Starttime.Text = "" Then
                strError = "Shift Start Time Can't be Empty!!!"

                objFormError.SetError(obj_Shift_Starttime, strError)
                Throw New Exception(strError)

            Else
                objFormError.SetError(obj_Shift_Starttime, "")

            End If

            ' An empty end time is marked but does not throw, so this check can return False with
            ' that mark set.
            If obj_Shift_endtime.Text = "" Then
                strError = "Shift End Time Can't be Empty!!!"
                objFormError.SetError(obj_Shift_endtime, strError)

            Else
                objFormError.SetError(obj_Shift_endtime, "")

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return True
        End Try
        Return False
    End Function

#End Region

#Region " Event(s) "

    ''' <summary>
    ''' Reads the host parameters, links the grid to the list table, loads program settings and page
    ''' size, lays out the form, binds the edit controls and starts a blank record with the list tab
    ''' active.
    ''' </summary>
    Private Sub uiMstShift_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim myParam As New Collection
        objFormError.Clear()

        ' Without a Browser the fields keep their defaults, so the company search controls at the
        ' end stay disabled.
        If Not (Browser Is Nothing) Then

            myParam = GetParameterCollection(Me.Parameter)
            _PROGID = GetValueFromParameter(myParam, "PROGID")
            _SESSIONID = GetValueFromParameter(myParam, "SESSIONID")

            ' general param
            _Company = GetValueFromParameter(myParam, "Company")
            ' end of general param

            _Company_CANBE_CHANGED = GetBolValueFromParameter(myParam, "COMPANY_CANBE_CHANGED")
            _Company_CANBE_BROWSED = GetBolValueFromParameter(myParam, "Company_CANBE_BROWSED")

        End If

        Me.DgvMstShift.DataSource = tbl_MstShift

        'Call setting program
        If Not (Browser Is Nothing) And Me.Name = "MainControl" _
            Or Browser Is Nothing And Not (Application.ProductName = "TransBrowser") Then
            ' And binds tighter than Or. Settings merge when the form is hosted as MainControl, or
            ' when there is no Browser and the product is not TransBrowser.
            Me.MergeProgramSetting(_PROGID)
        End If

        'Set the URL for the WebService
        wsDataset.Url = ServiceUrl

        ' call ueformatToolbarlist biar row di list muncul
        FormatToolbarList()
        If Not (Browser Is Nothing) And Me.Name = "MainControl" _
           Or Browser Is Nothing And Not (Application.ProductName = "TransBrowser") Then
            ' Under the same condition, the page size comes from the "page" setting. Otherwise
            ' Page stays 0, and uiMstShift_Retrieve stops early until bnrow is given a positive
            ' value.
            Page = GetSetting("page")
        End If

        Me.bnrow.Text = CStr(Page)

        Me.InitLayoutUI()

        Me.BindingStop()
        ' Stop then start, so load never leaves two bindings on one property.
        Me.BindingStart()
        ' Runs after binding so the blank row shows in the controls and its size becomes the
        ' baseline.
        Call uiMstShift_NewData()
        Me.tbtnSave.Enabled = False
        Me.tbtnDel.Enabled = False
        Me.tbtnLoad.Enabled = True

        Me.tbtnRowAdd.Enabled = False
        Me.tbtnRowDel.Enabled = False

        Me.tbtnQuery.Enabled = True

        chkSearchCompany.Enabled = _Company_CANBE_CHANGED
        cboSearchCompany.Enabled = _Company_CANBE_BROWSED

    End Sub

    ''' <summary>
    ''' Sets the toolbar for the tab now shown. Entering tab 1 opens the list's current row, or a
    ''' blank record if the list has no current row.
    ''' </summary>
    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged
        Select Case Me.ftabMain.SelectedIndex
            Case 0
                Me.tbtnSave.Enabled = False
                Me.tbtnDel.Enabled = False
                Me.tbtnLoad.Enabled = True
                Me.tbtnQuery.Enabled = True

                Me.tbtnRowAdd.Enabled = False
                Me.tbtnRowDel.Enabled = False

                Me.ftabMain.TabPages.Item(0).BackColor = Color.WhiteSmoke
                Me.ftabMain.TabPages.Item(1).BackColor = Color.Gainsboro

            Case 1

                Me.tbtnSave.Enabled = True
                Me.tbtnDel.Enabled = True
                Me.tbtnLoad.Enabled = False
                Me.tbtnQuery.Enabled = False

                Me.tbtnRowAdd.Enabled = False
                Me.tbtnRowDel.Enabled = False

                Me.ftabMain.TabPages.Item(0).BackColor = Color.Gainsboro
                Me.ftabMain.TabPages.Item(1).BackColor = Color.WhiteSmoke

                If Not (Me.DgvMstShift.CurrentRow Is Nothing) Then

                    Call uiMstShift_OpenRow(Me.DgvMstShift.CurrentRow.Index)
                Else
                    Call uiMstShift_NewData()
                End If

        End Select
    End Sub

    ''' <summary>
    ''' When SelectedIndex reads 0, leaving is checked against unsaved edits, and a False result
    ''' from the prompt cancels the tab change.
    ''' </summary>
    Private Sub ftabMain_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles ftabMain.Selecting
        Select Case Me.ftabMain.SelectedIndex
            Case 0
                Dim Message As String = "Data has been changed. " & vbNewLine & _
                                        "Save data changes ?"
                Dim isOK As Boolean = uiMstShift_ConfirmSaveBeforeMove(Message)
                If isOK = False Then
                    e.Cancel = True
                End If
            Case 1
        End Select
    End Sub

    ''' <summary>
    ''' Header and row-header clicks report an index of -1 and are ignored. A double-click on a cell
    ''' switches to the detail tab, whose change handler opens that row.
    ''' </summary>
    Private Sub DgvMstShift_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstShift.CellDoubleClick

        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then Exit Sub
        If Not Me.DgvMstShift.CurrentRow Is Nothing Then
            Me.ftabMain.SelectedIndex = 1
        End If

    End Sub


    Private Sub obj_Shift_Starttime_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles obj_Shift_Starttime.Validating


    End Sub

    Private Sub obj_Shift_endtime_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles obj_Shift_endtime.Validating


    End Sub

    Private Sub obj_Shift_percent_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles obj_Shift_isdisabled.Validating


    End Sub

#End Region

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Receives the worker's result; finish True ends the wait loop in uiMstShift_OpenRowMaster.
    ''' </summary>
    Sub receiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        mdataset = mds
        finish = mfinish
        worker = mworker
    End Sub

    ''' <summary>
    ''' Fetches the record's header through clsThread_OpenRowShift on a worker thread, waits until
    ''' receiveThread reports it, and loads it into tbl_MstShift_Temp as the unchanged state.
    ''' </summary>
    Private Function uiMstShift_OpenRowMaster(ByVal id As String, ByVal dbConn As OleDb.OleDbConnection) As Boolean
        mdataset = New DataSet
        ' finish is reset before the thread starts, so a True left from an earlier fetch cannot
        ' end this wait at once.
        finish = False
        objThreadClass = New clsThread_OpenRowShift(id, mdataset, ServiceUrl, Me, _CHANNEL, proxy, proxyip, proxyport, UserName, UserPassword)
        objNewThread = New System.Threading.Thread(AddressOf objThreadClass.StartThreadOpenRowMaster)
        objNewThread.Start()
        While Not finish
            ' DoEvents keeps the form painting and handling input during the wait. The loop has no
            ' time limit and ends only when finish turns True.
            Application.DoEvents()
            System.Threading.Thread.Sleep(10)
        End While
        ' A missing or empty result set becomes an exception, which uiMstShift_OpenRow shows.
        If mdataset Is Nothing OrElse mdataset.Tables.Count = 0 Then
            Throw New Exception("Cannot open record " & id)
        End If
        tbl_MstShift_Temp.Clear()
        tbl_MstShift_Temp.Merge(mdataset.Tables(0))
        ' AcceptChanges makes the loaded row Unchanged, so GetChanges returns Nothing until the
        ' user edits it.
        tbl_MstShift_Temp.AcceptChanges()
        ' The new size becomes the baseline for the dirty check in
        ' uiMstShift_ConfirmSaveBeforeMove.
        tbl_MstShift_Temp_Size = clsUtil.GetDataTableSize(tbl_MstShift_Temp)
        Return True
    End Function


    ''' <summary>
    ''' Enables page navigation from bnpage and bntotalPages: Next and Last are off on the final
    ''' page, and Previous and First are on only from page 2. On page 3 of 3, only Previous and
    ''' First are enabled.
    ''' </summary>
    Private Function FormatToolbarList() As Boolean

        'allways visible
        Me.bnList.Visible = True
        Me.bnpage.Enabled = True
        Me.bntotalPages.Enabled = True
        Me.bnRefresh.Enabled = True

        ' A page of 0 is raised to 1 before the comparisons.
        If Me.bnList.Items("bnpage").Text = 0 Then
            Me.bnList.Items("bnpage").Text = 1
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
            Me.bnMoveFirstItem.Enabled = True
        Else
            bnMovePreviousItem.Enabled = False
            bnMoveFirstItem.Enabled = False
        End If

    End Function
    ''' <summary>
    ''' The button is off while a page loads and is turned back on in Finally, including after the
    ''' early Exit Sub; errors during the load are dropped.
    ''' </summary>
    Private Sub bnMoveNextItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveNextItem.Click
        Me.bnMoveNextItem.Enabled = False
        Try
            ' No step past the last page.
            If CInt(Me.bnpage.Text) >= CInt(Me.bntotalPages.Text) Then Exit Sub
            bnpage.Text = CInt(bnpage.Text) + 1
            Call uiMstShift_Retrieve()


        Catch exc As Exception
        Finally
            bnMoveNextItem.Enabled = True
        End Try

    End Sub
    Private Sub bnMovePreviousItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMovePreviousItem.Click
        Me.bnMovePreviousItem.Enabled = False
        Try
            ' No step below page 1.
            If CInt(Me.bnpage.Text) <= 1 Then Exit Sub
            bnpage.Text = CInt(bnpage.Text) - 1

            Call uiMstShift_Retrieve()


        Catch exc As Exception
        Finally
            bnMovePreviousItem.Enabled = True
        End Try

    End Sub
    Private Sub bnMoveLastItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveLastItem.Click

        Me.bnMoveLastItem.Enabled = False
        Try
            ' Jumps to the page count computed by the previous retrieve.
            bnpage.Text = CInt(bntotalPages.Text)
            Call uiMstShift_Retrieve()


        Catch exc As Exception
        Finally
            bnMoveLastItem.Enabled = True
        End Try
    End Sub

    Private Sub bnMoveFirstItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveFirstItem.Click
        Me.bnMoveFirstItem.Enabled = False
        Try


            ' Like the other page buttons, this re-runs the query with the current filter.
            bnpage.Text = 1
            Call uiMstShift_Retrieve()


        Catch exc As Exception
        Finally
            bnMoveFirstItem.Enabled = True
        End Try

    End Sub

    ''' <summary>
    ''' Reloads the current page with the current filter and page size.
    ''' </summary>
    Private Sub bnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnRefresh.Click
        Call uiMstShift_Retrieve()
    End Sub


    Private Sub obj_Shift_Starttime_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles obj_Shift_Starttime.TextChanged

    End Sub
End Class
