' Windows Forms screen for the THR master: a list tab pages through records in DgvMstThr, and a
' data tab edits one record through fields bound to the one-row buffer tbl_MstThr_Temp, with
' detail lines in their own grid. Retrieval fills tbl_MstThr one page at a time; opening a row
' fetches its header on a worker thread while the UI thread polls, then loads it into the buffer
' as unedited. Saving from the toolbar sends header changes to the wsHRMSdtl web service, while
' the prompt shown before moving off an edited record saves through an OleDb transaction instead.
' Sizes of the buffer and detail table, taken when a record is created or opened, are the baseline
' that decides whether that prompt appears. Both save paths then update tbl_MstThr by adding the
' saved row or replacing the row at the list's binding position.
Imports ADM03MSTPKWT.clsDataset
Imports ADM03MSTPKWT.clsUtil
Imports System.Data.OleDb

Partial Public Class uiMstThr
    Inherits uiBase

#Region "Declaration"

    ''' <summary>
    ''' Used as the caption of the save, delete and validation message boxes.
    ''' </summary>
    Const mUiName = "Master THR"
    Const SHOW_SAVE_CONFIRMATION = True
    '===== I. Events and Delegates Declared ==== 
    '=== 1.1 Events & Delegates for Faster Selector Form
    Private Event FormBeforeOpenRow(ByRef id As Object)
    ''' <summary>
    ''' Raised on either side of loading a record in uiMsThr_OpenRow; the id is passed ByRef, so a
    ''' handler can change the value the caller goes on to use.
    ''' </summary>
    Private Event FormAfterOpenRow(ByRef id As Object)
    '=== 1.2 Events & Delegates for Master-Detail Form
    Private Event FormBeforeSave(ByRef id As Object)
    ''' <summary>
    ''' FormBeforeSave and FormAfterSave bracket both save paths; FormAfterSave reports Nochanges,
    ''' SaveSuccess or SaveError.
    ''' </summary>
    Private Event FormAfterSave(ByRef id As Object, ByVal result As FormSaveResult)
    Private Event FormBeforeNew()
    ''' <summary>
    ''' The delete events are raised around uiMsThr_Delete even when the user declines or no row is
    ''' current.
    ''' </summary>
    Private Event FormBeforeDelete(ByRef id As Object)
    Private Event FormAfterDelete(ByRef id As Object)

    '===== II. Properties declared for Browser Functionality
    Private FILTER_QUERY_MODE As Boolean
    ''' <summary>
    ''' When True, the First, Previous, Next and Last moves skip the save prompt on the data tab.
    ''' </summary>
    Private DATA_ISLOCKED As Boolean

    '===== III. Local Object Instances ======
    Private objFormError As New ErrorProvider
    ''' <summary>
    ''' Baseline sizes from clsUtil.GetDataTableSize, taken for both tables when a new record is
    ''' created and for the temp table when a record is opened; uiMsThr_ConfirmSaveBeforeMove
    ''' compares current sizes to them to decide whether anything was edited.
    ''' </summary>
    Private tbl_MstThr_Temp_Size As Long
    Private tbl_MstThrdetail_Size As Long

    '===== IV. DataObject Instances =====
    Private tbl_MstThr As DataTable = clsDataset.CreateTblMstThr
    ''' <summary>
    ''' Edit buffer with the same schema as the list; the record fields are bound to it, so it holds
    ''' the record shown on the data tab.
    ''' </summary>
    Private tbl_MstThr_Temp As DataTable = clsDataset.CreateTblMstThr
    ''' <summary>
    ''' Detail lines for the detail grid; uiMsThr_NewData replaces this with a new instance each
    ''' time.
    ''' </summary>
    Private tbl_MstThrdetail As DataTable = clsDataset.CreateTblMstThrdetail

    '====== V. Webservice instances =======
#Region "wsHRMS"
    ''' <summary>
    ''' Its Url is set from ServiceUrl in uiMsThr_Load before any save, delete or open call.
    ''' </summary>
    Friend wsDataset As New wsHRMSdtl.wsHRMSdtl

#End Region

    '===== VI. Moving Control Delegate and Event    
    Public WithEvents fLoadingIndicator As New frmLoading
    ''' <summary>
    ''' Rows per page, read from bnrow; also the divisor for the total page count.
    ''' </summary>
    Friend Page As Integer

    '===== VII. New Variables =========

    Private bolcancelnewdialog As Boolean = True
    Private bolconfirmsavebeforemove As Boolean = True

    '===== VIII. For Thread ======= 
    Private objThreadClass As clsThread_OpenRowTHR
    Private objNewThread As System.Threading.Thread
    ''' <summary>
    ''' Written by receiveThread; uiMsThr_OpenRowMaster resets finish to False, polls it until True,
    ''' then reads mdataset.
    ''' </summary>
    Private mdataset As DataSet
    Private worker As Boolean = True
    Private finish As Boolean = False
#End Region

#Region "Parameter for Transaction Browser"
    ''' <summary>
    ''' Defaults used when no Browser hosts the form; uiMsThr_Load overwrites all of these except
    ''' _CHANNEL from the host's parameter string. _CHANNEL goes to the page fetch and to the
    ''' open-row worker.
    ''' </summary>
    Private _PROGID As String = ""
    Private _SESSIONID As String = ""
    Private _Company As String = "BR"
    Private _CHANNEL As String = "BR"
    Private _Company_CANBE_CHANGED As Boolean = False
    Private _Company_CANBE_BROWSED As Boolean = False
#End Region


#Region "Form Toolbar Subroutine and Function Declarations"
    Overrides Function btnQuery_Click() As Boolean
        ' Toggles the search panel, and FILTER_QUERY_MODE and the button's check state follow its
        ' visibility.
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
    Overrides Function btnNew_Click() As Boolean

        Me.Cursor = Cursors.WaitCursor

        ' From the list tab, switching to the data tab fires ftabMain_SelectedIndexChanged, which
        ' opens the selected row or starts a new one, and uiMsThr_NewData below then resets to a
        ' blank record. From the data tab, pending edits go through the Yes/No/Cancel prompt, and
        ' Cancel or a failed save exits here without creating a record.
        If ftabMain.SelectedIndex = 0 Then
            ftabMain.SelectedIndex = 1
        Else

            Dim strMsg As String
            Dim blnResult As Boolean

            strMsg = "Data has been changed. " & vbCrLf & "Save data changes ?"
            blnResult = uiMsThr_ConfirmSaveBeforeMove(strMsg)
            If Not blnResult Then
                Me.Cursor = Cursors.Arrow
                Exit Function
            End If

        End If

        Call uiMsThr_NewData()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNew_Click()
    End Function
    Overrides Function btnLoad_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call uiMsThr_Retrieve()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLoad_Click()
    End Function

    Overrides Function btnSave_Click() As Boolean
        ' uiMsThr_FormError returns True when validation fails; the click then returns True
        ' without saving or calling the base handler.
        If uiMsThr_FormError() Then Return True
        Me.Cursor = Cursors.WaitCursor
        uiMsThr_Save()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnSave_Click()
    End Function

    Overrides Function btnPrint_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMsThr_Print()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrint_Click()
    End Function
    Overrides Function btnDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMsThr_Delete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnDel_Click()
    End Function
    Overrides Function btnRowAdd_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMsThr_RowDetilAdd()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function
    Overrides Function btnRowDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMsThr_RowDetilDelete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Overrides Function btnFirst_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMsThr_First()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function
    Overrides Function btnPrev_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMsThr_Prev()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrev_Click()
    End Function
    Overrides Function btnNext_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMsThr_Next()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNext_Click()
    End Function
    Overrides Function btnLast_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMsThr_Last()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLast_Click()
    End Function

    ''' <summary>
    ''' Replaces the list grid's columns with a fixed set and turns off auto-generation, so only
    ''' these columns show even though tbl_MstThr holds more, such as the rows count read in
    ''' uiMsThr_Retrieve. The grid is read-only with whole-row selection, so editing happens on the
    ''' data tab.
    ''' </summary>
    Private Function FormatDgvMstThr(ByRef objDgv As DataGridView) As Boolean

        Call CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "thr_createby", "thr_createby", "thr_createby", 100)
        objDgv.Columns.Clear()
        With objDgv.Columns
            .AddRange(New DataGridViewColumn() _
           {CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "thr_id", "ID", "thr_id", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "thr_religion", "Religion", "thr_religion", 100), _
            CreateDataGridViewColumn(New DataGridViewCalendarColumn, "thr_date", "Date", "thr_date", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "thr_createby", "Create By", "thr_createby", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "thr_createdate", "Create Date", "thr_createdate", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "thr_modifyby", "Modify By", "thr_modifyby", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "thr_modifydate", "Modify Date", "thr_modifydate", 100)})

        End With
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False
        objDgv.AutoGenerateColumns = False
        objDgv.ReadOnly = True
        objDgv.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        ' Refresh and the print buttons are disabled for this screen.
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

        ' Adding distinct AnchorStyles flags gives the same value as Or-ing them, so both tab
        ' controls are anchored on all four sides and stretch with the form.
        ftabMain.Anchor = AnchorStyles.Bottom
        ftabMain.Anchor += AnchorStyles.Top
        ftabMain.Anchor += AnchorStyles.Right
        ftabMain.Anchor += AnchorStyles.Left
        ftabDataDetil.Anchor = AnchorStyles.Bottom
        ftabDataDetil.Anchor += AnchorStyles.Top
        ftabDataDetil.Anchor += AnchorStyles.Right
        ftabDataDetil.Anchor += AnchorStyles.Left

        ftabMain.TabPages(1).BackColor = Color.Gainsboro

        ' The search panel docks at the top and stays hidden until Query; the list panel and grid
        ' take the remaining space.
        PnlDfSearch.Dock = DockStyle.Top
        PnlDfSearch.Visible = False
        PnlDfMain.Dock = DockStyle.Fill
        DgvMstThr.Dock = DockStyle.Fill
        FormatDgvMstThr(DgvMstThr)

        tbtnRowAdd.Visible = True
        tbtnRowDel.Visible = True
        ToolStripSeparator4.Visible = True

    End Function
    ''' <summary>
    ''' Clears the data bindings of the eight record fields. uiMsThr_Load calls this before
    ''' BindingStart because adding a second binding to the same Text property raises an exception.
    ''' </summary>
    Private Function BindingStop() As Boolean
        obj_Thr_id.DataBindings.Clear()
        obj_Company_id.DataBindings.Clear()
        obj_Thr_religion.DataBindings.Clear()
        obj_Thr_date.DataBindings.Clear()
        obj_Thr_createdate.DataBindings.Clear()
        obj_Thr_modifyby.DataBindings.Clear()
        obj_Thr_modifydate.DataBindings.Clear()
        obj_Thr_createby.DataBindings.Clear()
        Return True
    End Function
    ''' <summary>
    ''' Binds each field's Text to a column of tbl_MstThr_Temp, so the fields show that table's
    ''' current row; uiMsThr_OpenRowMaster and uiMsThr_NewData change what they show only by
    ''' refilling that table.
    ''' </summary>
    Private Function BindingStart() As Boolean
        obj_Thr_id.DataBindings.Add(New Binding("Text", tbl_MstThr_Temp, "thr_id"))
        obj_Company_id.DataBindings.Add(New Binding("Text", tbl_MstThr_Temp, "company_id"))
        obj_Thr_religion.DataBindings.Add(New Binding("Text", tbl_MstThr_Temp, "thr_religion"))
        obj_Thr_date.DataBindings.Add(New Binding("Text", tbl_MstThr_Temp, "thr_date"))
        obj_Thr_createdate.DataBindings.Add(New Binding("Text", tbl_MstThr_Temp, "thr_createdate"))
        obj_Thr_modifyby.DataBindings.Add(New Binding("Text", tbl_MstThr_Temp, "thr_modifyby"))
        obj_Thr_modifydate.DataBindings.Add(New Binding("Text", tbl_MstThr_Temp, "thr_modifydate"))
        obj_Thr_createby.DataBindings.Add(New Binding("Text", tbl_MstThr_Temp, "thr_createby"))
        Return True
    End Function
    Private Function uiMsThr_NewData() As Boolean

        RaiseEvent FormBeforeNew()
        ' === Clear Temporary and Detil Table
        tbl_MstThr_Temp.Clear()
        objFormError.Clear()
        tbl_MstThrdetail.Clear()
        ' === Recreate Detil Table ===========

        tbl_MstThrdetail = clsDataset.CreateTblMstThrdetail

        tbl_MstThrdetail.Columns("thr_id").DefaultValue = 0
        tbl_MstThrdetail.Columns("thrdetail_line").DefaultValue = DBNull.Value
        ' Detail rows added through uiMsThr_RowDetilAdd get line numbers 10, 20, 30 and so on, and
        ' their thr_id defaults to 0.
        tbl_MstThrdetail.Columns("thrdetail_line").AutoIncrement = True
        tbl_MstThrdetail.Columns("thrdetail_line").AutoIncrementSeed = 10
        tbl_MstThrdetail.Columns("thrdetail_line").AutoIncrementStep = 10
        DgvMstThrdetail.DataSource = tbl_MstThrdetail

        ' Commits any pending edit on the old row before a blank row is added through the binding
        ' manager. The second EndCurrentEdit leaves the new row in the Added state, which
        ' uiMsThr_Save later reads as an insert.
        Me.BindingContext(tbl_MstThr_Temp).EndCurrentEdit()
        Try
            '=== Added New Row On Temp
            Me.BindingContext(tbl_MstThr_Temp).AddNew()
            Me.BindingContext(tbl_MstThr_Temp).EndCurrentEdit()
            Me.BindingContext(tbl_MstThrdetail).EndCurrentEdit()
            ' === Load First Size of Two Tables ===
            tbl_MstThr_Temp_Size = clsUtil.GetDataTableSize(tbl_MstThr_Temp)
            tbl_MstThrdetail_Size = clsUtil.GetDataTableSize(tbl_MstThrdetail)
        Catch ex As Exception
            MessageBox.Show(ex.Source)
        End Try

    End Function
    ''' <summary>
    ''' Loads one page of the list into tbl_MstThr. bnrow gives the rows per page and bnpage the
    ''' page number. When the category filter is checked, the chosen category builds a criteria
    ''' string from txtSearchID through clsUtil's parsers. The first returned row carries the total
    ''' row count in its rows column, from which the total page count is derived.
    ''' </summary>
    Private Function uiMsThr_Retrieve() As Boolean

        Dim n As Integer
        Dim strCriteria As String = ""
        Dim intLineNumber As Integer = 0
        Dim strSub As String = ""
        Dim combo As String
        Dim strTemp1 As String

        combo = cboCategories.SelectedItem
        strTemp1 = ""
        strCriteria = strTemp1


        tbl_MstThr.Clear()


        Try

            ' Page takes bnrow's text through implicit conversion, so non-numeric text throws and
            ' reaches the catch below. A page size of 0 or less skips the fetch.
            Page = bnrow.Text

            If Page > 0 Then

                If chkCategories.Checked = True Then
                    If combo = "ID" Then
                        strSub = clsUtil.RefParser("thr_id", txtSearchID)
                        ' strTemp1 is still empty at each check and the combo holds one value, so
                        ' only one condition is ever added, wrapped in parentheses.
                        If strTemp1 = "" Then
                            strTemp1 = " (" & strSub & ") "
                        Else
                            strTemp1 = strTemp1 & " AND " & " (" & strSub & ") "
                        End If
                    End If

                    If combo = "DESCRIPTION" Then
                        strSub = clsUtil.RefParserLike("thr_description", txtSearchID)
                        If strTemp1 = "" Then
                            strTemp1 = " (" & strSub & ") "
                        Else
                            strTemp1 = strTemp1 & " AND " & " (" & strSub & ") "
                        End If
                    End If
                    If combo = "NAME" Then
                        strSub = clsUtil.RefParserLike("thr_name", txtSearchID)
                        If strTemp1 = "" Then
                            strTemp1 = " (" & strSub & ") "
                        Else
                            strTemp1 = strTemp1 & " AND " & " (" & strSub & ") "
                        End If
                    End If
                End If
                strCriteria = strTemp1

                ' DataFillPage receives the criteria, bnpage's text and the page size, together
                ' with _CHANNEL.
                Call DataFillPage(tbl_MstThr, "gcMstThr_SelectWS", strCriteria, bnpage.Text, Page, _CHANNEL)

                If tbl_MstThr.Rows.Count > 0 Then
                    ' With no rows returned, n stays 0, so the total page count becomes 0.
                    n = CInt(tbl_MstThr.Rows(0)("rows"))
                End If
                DgvMstThr.DataSource = tbl_MstThr
                ' Total pages is the ceiling of n / Page: for n = 25 and Page = 10, 25 Mod 10 = 5
                ' > 0, so Floor(2.5) + 1 = 3; for n = 20 it is 20 / 10 = 2.
                bntotalPages.Text = CStr(IIf((n Mod Page > 0), (Math.Floor(n / Page) + 1), (n / Page)))

                ' Updates the pager buttons against the new page total.
                FormatToolbarList()
            End If


        Catch ex1 As Exception
            MsgBox(ex1.Message)
        End Try

    End Function
    ''' <summary>
    ''' Saves the data-tab record through the web service. Pending edits in the bound fields and the
    ''' detail grid are committed first, then only changed rows are gathered. When neither table has
    ''' changes, the user is told so and FormAfterSave reports Nochanges. Detail changes count
    ''' toward the change test, but only the header's changes go into the dataset that is sent.
    ''' </summary>
    Private Function uiMsThr_Save() As Boolean
        Dim dbConn As New OleDbConnection(DSN)
        Dim thr_id As Object = New Object
        Dim dsChanges As DataSet
        Dim intPosition As Integer = 0
        Dim rsMasterState As DataRowState
        Dim rsDetilState As DataRowState
        Dim formresult As FormSaveResult

        Dim blnSaveMasterResult As Boolean
        Dim tbl_MstThr_temp_Changes As DataTable
        Dim tbl_MstThrdetail_Changes As DataTable

        dsChanges = New DataSet

        Me.Cursor = Cursors.WaitCursor

        RaiseEvent FormBeforeSave(thr_id)

        ' EndCurrentEdit pushes values typed in the bound fields into tbl_MstThr_Temp, so
        ' GetChanges sees the latest edit.
        Me.BindingContext(tbl_MstThr_Temp).EndCurrentEdit()
        tbl_MstThr_temp_Changes = tbl_MstThr_Temp.GetChanges()

        ' Ends any open cell edit in the detail grid before its table's changes are read.
        DgvMstThrdetail.EndEdit()
        Me.BindingContext(tbl_MstThrdetail).EndCurrentEdit()
        tbl_MstThrdetail_Changes = tbl_MstThrdetail.GetChanges()

        If Not tbl_MstThr_temp_Changes Is Nothing Or Not tbl_MstThrdetail_Changes Is Nothing Then

            Try

                ' Row state and id are read before AcceptChanges, so the list update below can
                ' tell an insert (Added) from an edit (Modified).
                rsMasterState = CType(tbl_MstThr_Temp.Rows(0).RowState, DataRowState)
                thr_id = tbl_MstThr_Temp.Rows(0)("thr_id")

                If Not (tbl_MstThr_temp_Changes Is Nothing) Then
                    dsChanges.Tables.Add(tbl_MstThr_temp_Changes)
                    ' The changes table is renamed so it can be found again by name after the
                    ' service call.
                    dsChanges.Tables(dsChanges.Tables.Count - 1).TableName = "tbl_THR_Temp"
                End If
                ' A False result becomes an exception, so it takes the same error path as a
                ' service failure; on that path neither local table has been changed yet.
                blnSaveMasterResult = wsDataset.uiMstTHR_Save(dsChanges, CStr(thr_id), UserName)
                If Not blnSaveMasterResult Then Throw New Exception("Cannot Save Master Data")

                If Not (tbl_MstThr_temp_Changes Is Nothing) Then
                    ' The buffer is refilled from the changes table and accepted, so its row
                    ' becomes Unchanged and a later uiMsThr_ConfirmSaveBeforeMove finds no
                    ' modified row.
                    tbl_MstThr_Temp.Clear()
                    tbl_MstThr_Temp.Merge(dsChanges.Tables("tbl_THR_Temp"))
                    tbl_MstThr_Temp.AcceptChanges()
                End If



                ' A new record is merged into the list. For an edited one, the old copy at the
                ' list's current binding position is removed first and then the saved row is
                ' merged in. Position is then set to the row count, which the binding manager
                ' clamps to the last row.
                If rsMasterState = DataRowState.Added Then
                    tbl_MstThr.Merge(tbl_MstThr_Temp)
                    Me.BindingContext(tbl_MstThr).Position = Me.BindingContext(tbl_MstThr).Count
                ElseIf rsMasterState = DataRowState.Modified Then
                    intPosition = Me.BindingContext(tbl_MstThr).Position
                    tbl_MstThr.Rows.Remove(tbl_MstThr.DefaultView(intPosition).Row)
                    tbl_MstThr.Merge(tbl_MstThr_Temp)
                    Me.BindingContext(tbl_MstThr).Position = Me.BindingContext(tbl_MstThr).Count
                End If

                formresult = FormSaveResult.SaveSuccess

                MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Catch ex As Exception
                formresult = FormSaveResult.SaveError
                MessageBox.Show("Data Cannot Be Saved" & vbCrLf & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)

            Finally
            End Try

        Else
            formresult = FormSaveResult.Nochanges
            MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

        ' Raised on every path, including no changes and failure, with the id taken from the
        ' buffer row when that line was reached.
        RaiseEvent FormAfterSave(thr_id, formresult)
        Me.Cursor = Cursors.Arrow
    End Function
    ''' <summary>
    ''' Writes header changes straight to the database inside the caller's transaction:
    ''' OleDbDataAdapter.Update runs gcMstThr_Insert for Added rows and gcMstThr_Update for Modified
    ''' rows, and each parameter takes its value from the named source column. Only insert and
    ''' update commands are set. In this class it is called only from uiMsThr_ConfirmSaveBeforeMove,
    ''' which commits or rolls back.
    ''' </summary>
    Private Function uiMsThr_SaveMaster(ByRef dbConn As OleDbConnection, _
                                        ByRef dbTrans As OleDbTransaction, _
                                        ByRef thr_id As Object, _
                                        ByVal objTbl As DataTable, _
                                        ByVal MasterDataState As DataRowState) As Boolean

        Dim dbCmdInsert As OleDbCommand
        dbCmdInsert = New OleDbCommand("gcMstThr_Insert", dbConn)
        dbCmdInsert.CommandType = CommandType.StoredProcedure

        ' Parameter sizes: ids up to 100 characters, company ids 4, religion 20, user names 40;
        ' dates are sent as timestamps.
        dbCmdInsert.Parameters.Add(New OleDbParameter("@thr_id", OleDbType.VarWChar, 100, "thr_id"))
        dbCmdInsert.Parameters.Add(New OleDbParameter("@company_id", OleDbType.VarWChar, 4, "company_id"))
        dbCmdInsert.Parameters.Add(New OleDbParameter("@thr_religion", OleDbType.VarWChar, 20, "thr_religion"))
        dbCmdInsert.Parameters.Add(New OleDbParameter("@thr_date", OleDbType.DBTimeStamp, 8, "thr_date"))
        dbCmdInsert.Parameters.Add(New OleDbParameter("@thr_createdate", OleDbType.DBTimeStamp, 8, "thr_createdate"))
        dbCmdInsert.Parameters.Add(New OleDbParameter("@thr_modifyby", OleDbType.VarWChar, 40, "thr_modifyby"))
        dbCmdInsert.Parameters.Add(New OleDbParameter("@thr_modifydate", OleDbType.DBTimeStamp, 8, "thr_modifydate"))
        dbCmdInsert.Parameters.Add(New OleDbParameter("@thr_createby", OleDbType.VarWChar, 40, "thr_createby"))

        Dim dbCmdUpdate As OleDbCommand
        dbCmdUpdate = New OleDbCommand("gcMstThr_Update", dbConn)
        dbCmdUpdate.CommandType = CommandType.StoredProcedure

        dbCmdUpdate.Parameters.Add(New OleDbParameter("@thr_id", OleDbType.VarWChar, 100, "thr_id"))
        dbCmdUpdate.Parameters.Add(New OleDbParameter("@company_id", OleDbType.VarWChar, 4, "company_id"))
        dbCmdUpdate.Parameters.Add(New OleDbParameter("@thr_religion", OleDbType.VarWChar, 20, "thr_religion"))
        dbCmdUpdate.Parameters.Add(New OleDbParameter("@thr_date", OleDbType.DBTimeStamp, 8, "thr_date"))
        dbCmdUpdate.Parameters.Add(New OleDbParameter("@thr_createdate", OleDbType.DBTimeStamp, 8, "thr_createdate"))
        dbCmdUpdate.Parameters.Add(New OleDbParameter("@thr_modifyby", OleDbType.VarWChar, 40, "thr_modifyby"))
        dbCmdUpdate.Parameters.Add(New OleDbParameter("@thr_modifydate", OleDbType.DBTimeStamp, 8, "thr_modifydate"))
        dbCmdUpdate.Parameters.Add(New OleDbParameter("@thr_createby", OleDbType.VarWChar, 40, "thr_createby"))

        ' Both commands carry the caller's transaction, because OleDb will not run a command on a
        ' connection with an open transaction unless the command is enlisted in it.
        dbCmdInsert.Transaction = dbTrans
        dbCmdUpdate.Transaction = dbTrans

        Dim dbAdapter As New OleDbDataAdapter
        dbAdapter.UpdateCommand = dbCmdUpdate
        dbAdapter.InsertCommand = dbCmdInsert
        Try
            dbAdapter.Update(objTbl)
            ' Update accepts the rows it writes, so the id is read from the first row and the
            ' buffer is refilled from the table; ByRef hands that id back to the caller.
            thr_id = objTbl.Rows(0)("thr_id")
            tbl_MstThr_Temp.Clear()
            tbl_MstThr_Temp.Merge(objTbl)
        Catch oleDbExcept As OleDbException
            ' Failures are rethrown with context, so the caller's catch rolls back the
            ' transaction.
            Throw New Exception("Error Saving Data at Me.uiMsThr_SaveMaster(tbl_MstThr_Temp_Changes)" & vbCrLf & "OLE DB Error: " & oleDbExcept.Message)
        Catch ex As Exception
            Throw New Exception("Error Saving Data at Me.uiMsThr_SaveMaster(tbl_MstThr_Temp_Changes)" & vbCrLf & ex.Message)
        End Try

        Return True
    End Function
    Private Function uiMsThr_Print() As Boolean
    End Function
    ''' <summary>
    ''' Asks for confirmation only when the list grid has a current row, and Yes deletes that row
    ''' through uiMsThr_DeleteRow.
    ''' </summary>
    Private Function uiMsThr_Delete() As Boolean

        Dim result As String = ""
        Dim thr_id As Object = New Object
        Me.Cursor = Cursors.WaitCursor

        RaiseEvent FormBeforeDelete(thr_id)
        Me.Cursor = Cursors.WaitCursor

        If Not DgvMstThr.CurrentRow Is Nothing Then
            result = CInt(MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question))
            If result = DialogResult.Yes Then
                uiMsThr_DeleteRow(DgvMstThr.CurrentRow.Index)
            End If
        End If
        RaiseEvent FormAfterDelete(thr_id)
        Me.Cursor = Cursors.Arrow
    End Function

    ''' <summary>
    ''' Deletes the record whose id is in the given grid row through the web service, then removes
    ''' it from tbl_MstThr and opens a neighbouring record, so the data tab shows a row that still
    ''' exists.
    ''' </summary>
    Private Function uiMsThr_DeleteRow(ByVal rowIndex As Integer) As Boolean

        Dim intPosition As Integer
        Dim thr_id As String
        thr_id = CType(DgvMstThr.Rows(rowIndex).Cells("THR_id").Value, String)
        Try
            wsDataset.uiMstTHR_DeleteRow(thr_id)

            ' Grid row indexes are used as indexes into tbl_MstThr's view, which the grid shows in
            ' its own sort order. The local row is removed only after the service call returns, so
            ' a failed delete leaves the list as it was.
            If DgvMstThr.Rows.Count > 1 Then
                ' For the first row, index 1 is opened before removal, because removing first
                ' would shift that row to index 0. For the last row, rowIndex - 1 is opened, and
                ' removal does not move it.
                If rowIndex = 0 Then
                    intPosition = rowIndex + 1
                    uiMsThr_OpenRow(intPosition)
                    tbl_MstThr.Rows.Remove(tbl_MstThr.DefaultView(rowIndex).Row)
                ElseIf rowIndex = DgvMstThr.Rows.Count - 1 Then
                    intPosition = rowIndex - 1
                    uiMsThr_OpenRow(intPosition)
                    tbl_MstThr.Rows.Remove(tbl_MstThr.DefaultView(rowIndex).Row)
                Else
                    ' Removal shifts the next row into rowIndex, so opening rowIndex afterwards
                    ' shows it: with 5 rows, deleting index 2 opens the row that was at index 3.
                    tbl_MstThr.Rows.Remove(tbl_MstThr.DefaultView(rowIndex).Row)
                    uiMsThr_OpenRow(rowIndex)
                End If
            Else
                ' When this is the only row, the buffer is cleared so the fields go blank along
                ' with the list.
                tbl_MstThr_Temp.Clear()
                tbl_MstThr.Rows.Remove(tbl_MstThr.DefaultView(rowIndex).Row)
            End If

        Catch dbExcept As OleDbException
            MessageBox.Show(dbExcept.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
        End Try
    End Function

    ''' <summary>
    ''' Loads the record in grid row rowIndex into the edit fields. The loading form is shown while
    ''' uiMsThr_OpenRowMaster waits on its worker and is hidden in Finally even when loading fails.
    ''' A failure is reported in a message box, and the method still returns True.
    ''' </summary>
    Private Function uiMsThr_OpenRow(ByVal rowIndex As Integer) As Boolean

        Dim strResultDataID As String

        Dim dbConn As New OleDbConnection(DSN)
        Dim SQLAdt_MstRt As OleDbDataAdapter

        strResultDataID = CType(DgvMstThr.Rows(rowIndex).Cells("thr_id").Value, String)

        Me.Cursor = Cursors.WaitCursor

        ' The id is passed ByRef, so a FormBeforeOpenRow handler can change which record is
        ' fetched.
        RaiseEvent FormBeforeOpenRow(strResultDataID)

        fLoadingIndicator.Show()

        Try
            uiMsThr_OpenRowMaster(strResultDataID, dbConn)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Master THR: uiMsThr_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            fLoadingIndicator.Hide()
        End Try

        RaiseEvent FormAfterOpenRow(strResultDataID)
        Me.Cursor = Cursors.Arrow

        Return True
    End Function
    ''' <summary>
    ''' Adds a blank detail row through the binding manager; its thrdetail_line comes from the
    ''' autoincrement set in uiMsThr_NewData.
    ''' </summary>
    Private Function uiMsThr_RowDetilAdd() As Boolean
        Me.BindingContext(tbl_MstThrdetail).AddNew()
    End Function
    ''' <summary>
    ''' Reading SelectedCells(0) throws when nothing is selected, and the catch uses that to leave
    ''' without deleting. The grid's placeholder new row is never removed.
    ''' </summary>
    Private Function uiMsThr_RowDetilDelete() As Boolean
        Dim cell As DataGridViewCell

        '=== Check if exist any row on datagrid

        Try
            cell = DgvMstThrdetail.SelectedCells(0)
        Catch ex As Exception
            Exit Function
        End Try

        '=== Delete only if there is row on DataGrid
        If Not DgvMstThrdetail.CurrentRow Is Nothing Then
            If Not DgvMstThrdetail.CurrentRow.IsNewRow Then
                DgvMstThrdetail.Rows.Remove(DgvMstThrdetail.CurrentRow)
            End If
        End If

    End Function
    ''' <summary>
    ''' Moves the list to its first row. On the data tab (index 1), unsaved edits go through the
    ''' Yes/No/Cancel prompt unless DATA_ISLOCKED is set, and Cancel or a failed save leaves the
    ''' position as it was. An empty list does nothing.
    ''' </summary>
    Private Function uiMsThr_First() As Boolean
        Dim intPage As Integer
        Dim strMsg As String
        Dim blnResult As Boolean

        strMsg = "Data has been changed. " & vbCrLf & "Save data changes before move to first record ?"

        intPage = ftabMain.SelectedIndex
        If (DgvMstThr.Rows.Count > 0) Then
            If intPage = 1 Then
                If DATA_ISLOCKED Then
                    blnResult = True
                Else
                    blnResult = uiMsThr_ConfirmSaveBeforeMove(strMsg)
                End If
            Else
                blnResult = True
            End If
            If Not blnResult Then
                Exit Function
            Else
                ' Setting CurrentCell is what moves the grid's current row, which
                ' uiMsThr_RefreshPosition then reads.
                DgvMstThr.CurrentCell = DgvMstThr.Item(1, 0)
                uiMsThr_RefreshPosition()
            End If
        End If
    End Function
    ''' <summary>
    ''' Same flow as uiMsThr_First; nothing moves when the first row is already current.
    ''' </summary>
    Private Function uiMsThr_Prev() As Boolean
        Dim intPage As Integer
        Dim strMsg As String
        Dim blnResult As Boolean

        strMsg = "Data has been changed. " & vbCrLf & "Save data changes before move to previous record ?"

        intPage = ftabMain.SelectedIndex
        If (DgvMstThr.Rows.Count > 0) Then
            If intPage = 1 Then
                If DATA_ISLOCKED Then
                    blnResult = True
                Else
                    blnResult = uiMsThr_ConfirmSaveBeforeMove(strMsg)
                End If
            Else
                blnResult = True
            End If
            If blnResult Then
                If (DgvMstThr.CurrentCell.RowIndex > 0) Then
                    DgvMstThr.CurrentCell = DgvMstThr.Item(1, DgvMstThr.CurrentCell.RowIndex - 1)
                    uiMsThr_RefreshPosition()
                End If
            End If
        End If
    End Function
    ''' <summary>
    ''' Same flow as uiMsThr_First; nothing moves when the last row is already current.
    ''' </summary>
    Private Function uiMsThr_Next() As Boolean
        Dim intPage As Integer
        Dim strMsg As String
        Dim blnResult As Boolean

        strMsg = "Data has been changed. " & vbCrLf & "Save data changes before move to next record ?"

        intPage = ftabMain.SelectedIndex
        If (DgvMstThr.Rows.Count > 0) Then
            If intPage = 1 Then
                If DATA_ISLOCKED Then
                    blnResult = True
                Else
                    blnResult = uiMsThr_ConfirmSaveBeforeMove(strMsg)
                End If
            Else
                blnResult = True
            End If

            If blnResult Then
                If (DgvMstThr.CurrentCell.RowIndex < (DgvMstThr.Rows.Count - 1)) Then
                    DgvMstThr.CurrentCell = DgvMstThr.Item(1, DgvMstThr.CurrentCell.RowIndex + 1)
                    uiMsThr_RefreshPosition()
                End If
            End If
        End If
    End Function
    ''' <summary>
    ''' Same flow as uiMsThr_First, moving to the grid's last row.
    ''' </summary>
    Private Function uiMsThr_Last() As Boolean
        Dim intPage As Integer
        Dim strMsg As String
        Dim blnResult As Boolean

        strMsg = "Data has been changed. " & vbCrLf & "Save data changes before move to next record ?"

        intPage = ftabMain.SelectedIndex
        If (DgvMstThr.Rows.Count > 0) Then
            If intPage = 1 Then
                If DATA_ISLOCKED Then
                    blnResult = True
                Else
                    blnResult = uiMsThr_ConfirmSaveBeforeMove(strMsg)
                End If
            Else
                blnResult = True
            End If

            If blnResult Then
                DgvMstThr.CurrentCell = DgvMstThr.Item(1, DgvMstThr.Rows.Count - 1)
                uiMsThr_RefreshPosition()
            End If
        End If
    End Function
    ''' <summary>
    ''' Reopens the grid's current row only on the data tab; on the list tab, moving the selection
    ''' loads nothing.
    ''' </summary>
    Private Function uiMsThr_RefreshPosition() As Boolean
        Dim intPage As Integer
        intPage = ftabMain.SelectedIndex
        If intPage = 1 Then
            uiMsThr_OpenRow(DgvMstThr.CurrentRow.Index)
        End If
    End Function
    ''' <summary>
    ''' Decides whether the user may leave the current record, returning True to proceed and False
    ''' to stay. Unedited records pass at once. Otherwise a Yes/No/Cancel prompt is shown: No
    ''' proceeds without saving, Cancel returns False, and Yes saves the header through OleDb in a
    ''' transaction instead of the web service, returning False only when that save fails.
    ''' </summary>
    Private Function uiMsThr_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean

        Dim dbConn As New OleDbConnection(DSN)
        Dim dbTrans As OleDbTransaction
        Dim intPosition As Integer = 0
        Dim rsMasterState As DataRowState
        Dim rsDetilState As DataRowState
        Dim result As System.Windows.Forms.DialogResult
        Dim formresult As FormSaveResult
        Dim blnSaveMasterResult As Boolean
        Dim tbl_MstThr_Temp_Changes As DataTable
        Dim tbl_MstThrdetail_Changes As DataTable
        Dim thr_id As Object = New Object
        ' Assigning the function name sets the default return, so paths that fall out of the
        ' Select still return a value.
        uiMsThr_ConfirmSaveBeforeMove = True
        Dim bolModify As Boolean = False

        Me.BindingContext(tbl_MstThr_Temp).EndCurrentEdit()
        Me.BindingContext(tbl_MstThrdetail).EndCurrentEdit()
        ' Sizes equal to the baseline taken in uiMsThr_NewData, with no modified row, count as no
        ' edit, and the move goes ahead without a prompt.
        If ((clsUtil.GetDataTableSize(tbl_MstThr_Temp) = tbl_MstThr_Temp_Size) And (tbl_MstThr_Temp.GetChanges(DataRowState.Modified) Is Nothing) And (clsUtil.GetDataTableSize(tbl_MstThrdetail) = tbl_MstThrdetail_Size) And (tbl_MstThrdetail.GetChanges(DataRowState.Modified) Is Nothing)) Then
            bolModify = False
            Return True
        End If
        bolModify = True
        If DgvMstThr.CurrentCell Is Nothing And bolModify = False Then
            Exit Function
        End If
        '=== Proses Update Table Temporary untuk siap masuk ke Table Utama sebelum berganti baris
        Me.BindingContext(tbl_MstThr_Temp).EndCurrentEdit()
        tbl_MstThr_Temp_Changes = tbl_MstThr_Temp.GetChanges()

        DgvMstThrdetail.EndEdit()
        Me.BindingContext(tbl_MstThrdetail).EndCurrentEdit()
        tbl_MstThrdetail_Changes = tbl_MstThrdetail.GetChanges()

        ' Any change in either table, added or deleted rows included, brings up the prompt.
        If Not tbl_MstThr_Temp_Changes Is Nothing Or Not tbl_MstThrdetail_Changes Is Nothing Then
            result = MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            Select Case result
                Case DialogResult.Yes
                    RaiseEvent FormBeforeSave(thr_id)
                    ' The connection is opened only after Yes and closed in Finally whichever of
                    ' commit or rollback ran.
                    dbConn.Open()
                    dbTrans = dbConn.BeginTransaction
                    Try
                        ' State and id are taken before AcceptChanges, as in uiMsThr_Save, to
                        ' choose between adding to the list and replacing in it.
                        rsMasterState = CType(tbl_MstThr_Temp.Rows(0).RowState, DataRowState)
                        thr_id = tbl_MstThr_Temp.Rows(0)("thr_id")

                        '=== Update to Master 
                        If Not (tbl_MstThr_Temp_Changes Is Nothing) Then
                            blnSaveMasterResult = uiMsThr_SaveMaster(dbConn, dbTrans, thr_id, tbl_MstThr_Temp_Changes, rsMasterState)
                            If Not blnSaveMasterResult Then Throw New Exception("Cannot Save Master Data")
                            ' Accepting the changes makes the buffer row Unchanged, so a later
                            ' check finds no modified row.
                            tbl_MstThr_Temp.AcceptChanges()
                        End If

                        ' The list tbl_MstThr is updated only after the commit succeeds.
                        dbTrans.Commit()

                        ' Same list update as in uiMsThr_Save: the Modified branch removes the row
                        ' at tbl_MstThr's current binding position before merging the saved copy.
                        If rsMasterState = DataRowState.Added Then
                            tbl_MstThr.Merge(tbl_MstThr_Temp)
                            Me.BindingContext(tbl_MstThr).Position = Me.BindingContext(tbl_MstThr).Count
                        ElseIf rsMasterState = DataRowState.Modified Then

                            intPosition = Me.BindingContext(tbl_MstThr).Position
                            tbl_MstThr.Rows.Remove(tbl_MstThr.DefaultView(intPosition).Row)
                            tbl_MstThr.Merge(tbl_MstThr_Temp)
                            Me.BindingContext(tbl_MstThr).Position = Me.BindingContext(tbl_MstThr).Count

                        End If

                        formresult = FormSaveResult.SaveSuccess

                        MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)

                        uiMsThr_ConfirmSaveBeforeMove = True

                    Catch ex As Exception
                        dbTrans.Rollback()
                        formresult = FormSaveResult.SaveError
                        MessageBox.Show("Data Cannot Be Saved" & vbCrLf & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        uiMsThr_ConfirmSaveBeforeMove = False
                    Finally
                        dbConn.Close()
                    End Try

                    RaiseEvent FormAfterSave(thr_id, formresult)
                Case DialogResult.No
                    Return True
                Case DialogResult.Cancel
                    Return False
            End Select
        Else
            Return True
        End If


    End Function
    ''' <summary>
    ''' Returns True when the record is invalid. Religion is the only field checked: an empty value
    ''' sets the error icon and throws, so the catch shows the message, while a valid value clears
    ''' the icon.
    ''' </summary>
    Private Function uiMsThr_FormError() As Boolean
        Try
            Dim strError As String = ""
            Dim bolError As Boolean = False

            If obj_Thr_religion.Text = "" Then
                strError = "Religion Name Can't be Empty!!!"
                objFormError.SetError(obj_Thr_religion, strError)
                Throw New Exception(strError)
            End If
            objFormError.SetError(obj_Thr_religion, "")
        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return True
        End Try

        Return False
    End Function

#End Region

#Region "FORM EVENT"


    '----------------------------------------------------------
    Private Sub uiMsThr_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Prepares the form. When a Browser hosts it, program, session and company settings come
        ' from its parameter string. Program settings and the page size load only when the form
        ' runs as the host's MainControl, or standalone outside TransBrowser. The toolbar is then
        ' set for the list tab, with a blank new record in the bound fields.
        Dim NA As New Collection

        objFormError.Clear()

        If Not Browser Is Nothing Then
            NA = GetParameterCollection(Parameter)
            _PROGID = GetValueFromParameter(NA, "PROGID")
            _SESSIONID = GetValueFromParameter(NA, "SESSIONID")
            _Company = GetValueFromParameter(NA, "Company")
            _Company_CANBE_CHANGED = GetBolValueFromParameter(NA, "COMPANY_CANBE_CHANGED")
            _Company_CANBE_BROWSED = GetBolValueFromParameter(NA, "Company_CANBE_BROWSED")
        End If

        ' The grid is bound before any retrieve, so later fills of tbl_MstThr appear without
        ' rebinding.
        DgvMstThr.DataSource = tbl_MstThr

        If                                                                              _
            (Not Browser Is Nothing And Me.Name = "MainControl") _
            Or _
            (Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then
            Call MergeProgramSetting(_PROGID)
        End If

        wsDataset.Url = ServiceUrl

        FormatToolbarList()

        If                                                                              _
            (Not Browser Is Nothing And Me.Name = "MainControl") _
            Or _
            (Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then
            Page = GetSetting("page")
        End If
        ' bnrow shows the page size that uiMsThr_Retrieve reads back into Page.
        bnrow.Text = Page

        InitLayoutUI()
        ' BindingStop before BindingStart keeps each field to one Text binding; uiMsThr_NewData
        ' then puts a blank record in tbl_MstThr_Temp, so the data tab opens on a new entry.
        BindingStop()
        BindingStart()
        Call uiMsThr_NewData()
        tbtnSave.Enabled = False
        tbtnDel.Enabled = False
        tbtnLoad.Enabled = True

        ' ============== On List Tab
        tbtnRowAdd.Enabled = False
        tbtnRowDel.Enabled = False

        tbtnQuery.Enabled = True

        ' The company search controls follow the host's flags, which stay False when no Browser is
        ' present.
        chkSearchCompany.Enabled = _Company_CANBE_CHANGED
        cboSearchCompany.Enabled = _Company_CANBE_BROWSED
    End Sub
    ''' <summary>
    ''' Sets the toolbar for the tab now showing. On the data tab, the grid's current row is opened,
    ''' or a blank record is created when the list has no current row.
    ''' </summary>
    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged
        Select Case ftabMain.SelectedIndex
            Case 0
                tbtnSave.Enabled = False ' Save Button Belum Working Karena belum ada data atau pada tab list
                tbtnDel.Enabled = False
                tbtnLoad.Enabled = True
                '=== Enable Menu Query saat berada pada Tab List
                tbtnQuery.Enabled = True
                tbtnRowAdd.Enabled = False
                tbtnRowDel.Enabled = False

                ftabMain.TabPages(0).BackColor = Color.WhiteSmoke
                ftabMain.TabPages(1).BackColor = Color.Gainsboro
            Case 1
                tbtnSave.Enabled = True ' Save Button Enable saat berada pada tab Data
                tbtnDel.Enabled = True
                tbtnLoad.Enabled = False
                '=== Disable menu Query saat berada di Tab Data
                tbtnQuery.Enabled = False
                tbtnRowAdd.Enabled = False
                tbtnRowDel.Enabled = False

                ftabMain.TabPages(0).BackColor = Color.Gainsboro
                ftabMain.TabPages(1).BackColor = Color.WhiteSmoke
                If Not DgvMstThr.CurrentRow Is Nothing Then
                    uiMsThr_OpenRow(DgvMstThr.CurrentRow.Index)
                Else
                    uiMsThr_NewData()
                End If
        End Select
    End Sub
    Private Sub ftabMain_Selecting(ByVal sender As Object, _
                                           ByVal e As System.Windows.Forms.TabControlCancelEventArgs) _
                                                Handles ftabMain.Selecting
        ' When SelectedIndex reads 0 here, unsaved edits go through uiMsThr_ConfirmSaveBeforeMove,
        ' and Cancel or a failed save cancels the tab change; index 1 needs no check.
        Select Case ftabMain.SelectedIndex
            Case 0
                Dim strMsg As String
                Dim blnResult As Boolean

                strMsg = "Data has been changed. " & vbCrLf & "Save data changes ?"
                blnResult = uiMsThr_ConfirmSaveBeforeMove(strMsg)
                If Not blnResult Then
                    e.Cancel = True
                End If
                '=== Do not do anything
            Case 1

        End Select

    End Sub

#End Region

#Region "DGV Master Event"


    Private Sub DgvMstThr_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstThr.CellDoubleClick
        ' Header clicks carry a negative row or column index and are ignored. A double-click on a
        ' cell switches to the data tab, whose SelectedIndexChanged handler opens the row.
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then Exit Sub
        If DgvMstThr.CurrentRow Is Nothing Then Exit Sub
        ftabMain.SelectedIndex = 1
    End Sub


#End Region

#Region "Constructor"

    Public Sub New()

        Call InitializeComponent()


    End Sub

#End Region

#Region "for thread"

    ''' <summary>
    ''' Stores the results reported for the open-row worker; setting finish to True ends the wait
    ''' loop in uiMsThr_OpenRowMaster, which then reads mdataset.
    ''' </summary>
    Public Sub receiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        mdataset = mds
        finish = mfinish
        worker = mworker

    End Sub

    ''' <summary>
    ''' Fetches the record's header through clsThread_OpenRowTHR on a worker thread, waits until
    ''' receiveThread reports it, and loads it into tbl_MstThr_Temp as the unchanged state.
    ''' </summary>
    Private Function uiMsThr_OpenRowMaster(ByVal id As String, ByVal dbConn As OleDb.OleDbConnection) As Boolean
        mdataset = New DataSet
        ' finish is reset before the thread starts, so a True left from the previous open cannot
        ' end this wait early.
        finish = False
        objThreadClass = New clsThread_OpenRowTHR(id, mdataset, ServiceUrl, Me, _CHANNEL, proxy, proxyip, proxyport, UserName, UserPassword)
        objNewThread = New System.Threading.Thread(AddressOf objThreadClass.StartThreadOpenRowMaster)
        objNewThread.Start()
        ' The UI thread polls every 10 ms and pumps messages with DoEvents, so the form and
        ' loading indicator keep repainting while the worker runs.
        While Not finish
            Application.DoEvents()
            System.Threading.Thread.Sleep(10)
        End While
        ' A missing or empty result is thrown for uiMsThr_OpenRow to report; the fields keep the
        ' previous record because the buffer has not been touched yet.
        If mdataset Is Nothing OrElse mdataset.Tables.Count = 0 Then
            Throw New Exception("Cannot open record " & id)
        End If
        ' The loaded row is accepted so it counts as unedited, and its size becomes the new
        ' baseline for uiMsThr_ConfirmSaveBeforeMove; the detail baseline is left as it was.
        tbl_MstThr_Temp.Clear()
        tbl_MstThr_Temp.Merge(mdataset.Tables(0))
        tbl_MstThr_Temp.AcceptChanges()
        tbl_MstThr_Temp_Size = clsUtil.GetDataTableSize(tbl_MstThr_Temp)
        Return True
    End Function
#End Region

#Region "Function Navigation toolstript"
    ''' <summary>
    ''' Sets the pager buttons from bnpage and bntotalPages: at page 3 of 3, Next and Last are
    ''' disabled, and past page 1, Previous and First are enabled. A page text of 0 is first reset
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

    Private Sub bnMoveNextItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveNextItem.Click
        ' Each pager button is disabled while its page loads, so a second click cannot start
        ' another retrieve, and is re-enabled in Finally; exceptions are caught and not shown.
        bnMoveNextItem.Enabled = False
        Try

            ' At or past the last page nothing is fetched, and Finally still re-enables the
            ' button.
            If CInt(bnpage.Text) >= CInt(bntotalPages.Text) Then Exit Sub

            bnpage.Text = (CInt(bnpage.Text) + 1)
            uiMsThr_Retrieve()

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

            bnpage.Text = (CInt(bnpage.Text) - 1)
            uiMsThr_Retrieve()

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
            uiMsThr_Retrieve()
        Catch ex As Exception

        Finally
            bnMoveLastItem.Enabled = True
        End Try
    End Sub
    Private Sub bnMoveFirstItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveFirstItem.Click
        bnMoveFirstItem.Enabled = False
        Try
            bnpage.Text = 1
            uiMsThr_Retrieve()

        Catch ex As Exception

        Finally
            bnMoveFirstItem.Enabled = True
        End Try
    End Sub
    Private Sub bnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnRefresh.Click
        ' Fetches the current page again with the current filter settings.
        uiMsThr_Retrieve()
    End Sub

#End Region

End Class
