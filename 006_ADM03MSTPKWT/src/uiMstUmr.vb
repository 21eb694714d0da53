Imports System.Data.OleDb
Imports System.Threading
Imports System.Windows.Forms
Imports System.Drawing
Imports System.ComponentModel
Imports System.EventArgs
Imports Microsoft.VisualBasic

Partial Public Class uiMstUmr
    Inherits uiBase

#Region " Definition "
    Const mUiName As String = "Master UMR"
    Const SHOW_SAVE_CONFIRMATION As Boolean = True  'Show Confirmation message before record save 

    ''' <summary>
    ''' Lifecycle events raised by this form around open, save, new and delete; the ByRef id lets a
    ''' handler read or replace the key before the operation continues.
    ''' </summary>
    Private Event FormBeforeOpenRow(ByRef id As Object)
    Private Event FormAfterOpenRow(ByRef id As Object)
    Private Event FormBeforeSave(ByRef id As Object)
    Private Event FormAfterSave(ByRef id As Object, ByVal result As FormSaveResult)
    Private Event FormBeforeNew()
    Private Event FormBeforeDelete(ByRef id As Object)
    Private Event FormAfterDelete(ByRef id As Object)

    ''' <summary>
    ''' Mirrors whether the search panel is open; btnQuery_Click keeps it in step with the panel and
    ''' the Query button's checked state.
    ''' </summary>
    Dim FILTER_QUERY_MODE As Boolean                'Get Is Filter Panel Visible
    ''' <summary>
    ''' When True, the First, Prev, Next and Last moves skip the save-changes prompt on the detail
    ''' tab.
    ''' </summary>
    Dim DATA_ISLOCKED As Boolean
    Dim objFormError As New ErrorProvider

    ''' <summary>
    ''' Baseline sizes measured right after a record is loaded or created;
    ''' uiMstUmr_ConfirmSaveBeforeMove compares current sizes with them to decide whether anything
    ''' was edited.
    ''' </summary>
    Dim tbl_MstUmr_Temp_Size As Long
    Dim tbl_MstUmrdetail_Size As Long
    ''' <summary>
    ''' One page of records for the list grid, filled by uiMstUmr_Retrieve and patched in place
    ''' after each successful save or delete.
    ''' </summary>
    Dim tbl_MstUmr As DataTable = clsDataset.CreateTblMstUmr
    ''' <summary>
    ''' Holds the single header record being edited; every detail control is bound to it in
    ''' BindingStart, so clearing or merging it changes what the form shows.
    ''' </summary>
    Dim tbl_MstUmr_Temp As DataTable = clsDataset.CreateTblMstUmr
    ''' <summary>
    ''' Detail lines of the open record; uiMstUmr_NewData replaces this instance, so code must reach
    ''' it through this field rather than keep an older reference.
    ''' </summary>
    Dim tbl_MstUmrdetail As DataTable = clsDataset.CreateTblMstUmrdetail
    Friend wsDataset As New wsHRMSdtl.wsHRMSdtl
    Public WithEvents fLoadingIndicator As New frmLoading
    ''' <summary>
    ''' Number of rows per page, read from bnrow; uiMstUmr_Retrieve uses it both for the fetch and
    ''' as the divisor for the page count.
    ''' </summary>
    Friend Page As Integer
    Private bolcancelnewdialog As Boolean = True
    Private bolconfirmsavebeforemove As Boolean = True

    ''' <summary>
    ''' Worker and thread used by uiMstUmr_OpenRowMaster; its result comes back through
    ''' receiveThread into mdataset, finish and worker.
    ''' </summary>
    Private objThreadClass As clsThread_OpenRowUMR
    Private objNewThread As System.Threading.Thread
    Private mdataset As DataSet
    Private worker As Boolean = True
    ''' <summary>
    ''' The wait loop in uiMstUmr_OpenRowMaster polls this flag; it must be reset to False before
    ''' each worker starts.
    ''' </summary>
    Private finish As Boolean = False

    Private _PROGID As String = ""
    Private _SESSIONID As String = ""
    ''' <summary>
    ''' Stays "BR" unless the form runs inside Browser, in which case uiMstUmr_Load replaces it with
    ''' the CHANNEL parameter.
    ''' </summary>
    Private _CHANNEL As String = "BR"
    Private _CHANNEL_CANBE_CHANGED As Boolean = False
    Private _CHANNEL_CANBE_BROWSED As Boolean = False

#End Region


#Region " Event Handlers "

    ''' <summary>
    ''' Shows or hides the filter panel and keeps FILTER_QUERY_MODE and the Query button's check
    ''' mark in step with it.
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
    Public Overrides Function btnNew_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        ' From the list tab, switching to tab 1 fires ftabMain_SelectedIndexChanged, which opens
        ' the current row first; uiMstUmr_NewData below then replaces it with a blank record.
        If ftabMain.SelectedIndex = 0 Then
            ftabMain.SelectedIndex = 1
        Else
            Dim msg As String = "Data has been changed. " & Chr(13) & Chr(10) & "Save data changes ?"

            ' On the detail tab, unsaved edits must be settled first; Cancel or a failed save
            ' returns False and leaves the current record untouched.
            Dim retsave As Boolean = uiMstUmr_ConfirmSaveBeforeMove(msg)
            If retsave = False Then
                Me.Cursor = Cursors.Arrow
                Exit Function
            End If
        End If
        uiMstUmr_NewData()
        tbtnRowAdd.Enabled = False
        tbtnRowDel.Enabled = False
        Me.Cursor = Cursors.Arrow

        Return MyBase.btnNew_Click()
    End Function
    Public Overrides Function btnLoad_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        uiMstUmr_Retrieve()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLoad_Click()
    End Function
    Public Overrides Function btnSave_Click() As Boolean
        ' uiMstUmr_FormError returns True when a field is invalid, so the save is skipped and the
        ' warning already shown stands.
        If uiMstUmr_FormError() = True Then
            Return True
        End If
        Me.Cursor = Cursors.WaitCursor
        uiMstUmr_Save()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnSave_Click()
    End Function
    Public Overrides Function btnPrint_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstUmr_Print()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrint_Click()
    End Function
    Public Overrides Function btnDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstUmr_Delete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnDel_Click()
    End Function
    Public Overrides Function btnRowAdd_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstUmr_RowDetilAdd()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function
    Public Overrides Function btnRowDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstUmr_RowDetilDelete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function
    Public Overrides Function btnFirst_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstUmr_First()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function
    Public Overrides Function btnPrev_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstUmr_Prev()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrev_Click()
    End Function
    Public Overrides Function btnNext_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstUmr_Next()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNext_Click()
    End Function
    Public Overrides Function btnLast_Click() As Boolean

        Me.Cursor = Cursors.WaitCursor
        uiMstUmr_Last()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLast_Click()
    End Function

#End Region


#Region " Functions & Subs "

    ''' <summary>
    ''' Sets up the list grid's columns and read-only behaviour, then disables Refresh, Preview and
    ''' Print, because the toolbar state is decided here at layout time.
    ''' </summary>
    Private Function FormatDgvMstUmr(ByRef objDgv As DataGridView) As Boolean
        Dim col_company_id As DataGridViewColumn = CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "company_id", "company_id", "company_id", 100)
        With objDgv
            .Columns.Clear()

            .Columns.AddRange( _
                               CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "umr_id", "ID", "umr_id", 100), _
                               CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "umr_city", "City", "umr_city", 100), _
                               CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "umr_year", "Year", "umr_year", 100), _
                               CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "umr_amount", "Amount", "umr_amount", 100), _
                               CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "createby", "Create By", "createby", 100), _
                               CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "createdate", "Create Date", "createdate", 100), _
                               CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "modifyby", "Modify By", "modifyby", 100), _
                               CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "modifydate", "Modify Date", "modifydate", 100) _
                              )


            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeRows = False
            ' With automatic columns off, binding tbl_MstUmr later shows only the columns added
            ' above, even if the table carries more fields.
            .AutoGenerateColumns = False
            .ReadOnly = True
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
        End With
        tbtnRefresh.Enabled = False
        tbtnPrintPreview.Enabled = False

        'Enable below if print enabled 
        tbtnPrint.Enabled = False
    End Function

    ''' <summary>
    ''' Sets toolbar captions, docking and anchoring and the list grid layout; uiMstUmr_Load calls
    ''' it once, before the bindings are made.
    ''' </summary>
    Private Function InitLayoutUI() As Boolean
        tbtnNew.Text = ("New Data")
        tbtnSave.Text = ("Save")
        tbtnPrint.Text = ("Print")
        tbtnPrintPreview.Text = ("Preview")
        tbtnDel.Text = ("Delete")
        tbtnLoad.Text = ("Load Data")
        tbtnQuery.Text = ("Query")
        tbtnRefresh.Text = ("Refresh")
        tbtnRowAdd.Text = ("Add Row")
        tbtnRowDel.Text = ("Del Row")
        tbtnFirst.Text = ("First")
        tbtnLast.Text = ("Last")
        tbtnNext.Text = ("Next")
        tbtnPrev.Text = ("Previous")

        ' Anchor is a flags enum, and adding four distinct flags once each gives the same value as
        ' combining them; adding the same flag twice would give a different value.
        ftabMain.Anchor = AnchorStyles.Bottom
        ftabMain.Anchor += AnchorStyles.Top
        ftabMain.Anchor += AnchorStyles.Right
        ftabMain.Anchor += AnchorStyles.Left
        ftabDataDetil.Anchor = AnchorStyles.Bottom
        ftabDataDetil.Anchor += AnchorStyles.Top
        ftabDataDetil.Anchor += AnchorStyles.Right
        ftabDataDetil.Anchor += AnchorStyles.Left
        ftabMain.TabPages(1).BackColor = Color.Gainsboro

        PnlDfSearch.Dock = DockStyle.Top
        PnlDfSearch.Visible = False
        PnlDfMain.Dock = DockStyle.Fill
        DgvMstUmr.Dock = DockStyle.Fill

        FormatDgvMstUmr(DgvMstUmr)

        tbtnRowAdd.Visible = True
        tbtnRowDel.Visible = True
        ToolStripSeparator4.Visible = True
    End Function

    ''' <summary>
    ''' Adding a second binding to the same property of a control throws, so the bindings are
    ''' cleared before BindingStart runs.
    ''' </summary>
    Private Function BindingStop() As Boolean
        obj_Umr_id.DataBindings.Clear()
        obj_Umr_city.DataBindings.Clear()
        obj_umr_year.DataBindings.Clear()
        obj_Umr_amount.DataBindings.Clear()
        obj_Isdisabled.DataBindings.Clear()
        obj_Isgroup.DataBindings.Clear()
        obj_Createby.DataBindings.Clear()
        obj_Createdate.DataBindings.Clear()
        obj_Modifyby.DataBindings.Clear()
        obj_Modifydate.DataBindings.Clear()
        obj_Company_id.DataBindings.Clear()
        Return True
    End Function

    ''' <summary>
    ''' Binds each detail control to the current row of tbl_MstUmr_Temp, so edits reach that table
    ''' only after EndCurrentEdit is called on its binding manager.
    ''' </summary>
    Private Function BindingStart() As Boolean

        obj_Umr_id.DataBindings.Add(New Binding("Text", tbl_MstUmr_Temp, "umr_id"))
        obj_Umr_city.DataBindings.Add(New Binding("Text", tbl_MstUmr_Temp, "umr_city"))
        obj_umr_year.DataBindings.Add(New Binding("Text", tbl_MstUmr_Temp, "umr_year"))
        ' Formatting is enabled, DBNull shows as 0, and the source updates on every property
        ' change; for example, 1234.5 is shown as "1,234.50".
        obj_Umr_amount.DataBindings.Add(New Binding("Text", tbl_MstUmr_Temp, "umr_amount", True, DataSourceUpdateMode.OnPropertyChanged, 0, "#,##0.00"))
        obj_Isdisabled.DataBindings.Add(New Binding("Checked", tbl_MstUmr_Temp, "isdisabled"))
        obj_Isgroup.DataBindings.Add(New Binding("Checked", tbl_MstUmr_Temp, "isgroup"))
        obj_Createby.DataBindings.Add(New Binding("Text", tbl_MstUmr_Temp, "createby"))
        obj_Createdate.DataBindings.Add(New Binding("Text", tbl_MstUmr_Temp, "createdate"))
        obj_Modifyby.DataBindings.Add(New Binding("Text", tbl_MstUmr_Temp, "modifyby"))
        obj_Modifydate.DataBindings.Add(New Binding("Text", tbl_MstUmr_Temp, "modifydate"))
        obj_Company_id.DataBindings.Add(New Binding("Text", tbl_MstUmr_Temp, "company_id"))
        Return True
    End Function

    ''' <summary>
    ''' Resets the form to one blank header row and an empty detail table, then records the baseline
    ''' sizes so an untouched new record is not reported as changed.
    ''' </summary>
    Private Function uiMstUmr_NewData() As Boolean
        RaiseEvent FormBeforeNew()
        tbl_MstUmr_Temp.Clear()
        objFormError.Clear()
        tbl_MstUmrdetail.Clear()
        ' The detail table is rebuilt from the factory rather than only cleared, so the
        ' auto-increment column set up below starts again at its seed.
        tbl_MstUmrdetail = clsDataset.CreateTblMstUmrdetail()
        With tbl_MstUmrdetail
            .Columns("umr_id").DefaultValue = 0
            .Columns("umrdetail_line").DefaultValue = DBNull.Value
            ' New detail lines are numbered 10, 20, 30 and so on, from seed 10 and step 10.
            .Columns("umrdetail_line").AutoIncrement = True
            .Columns("umrdetail_line").AutoIncrementSeed = 10
            .Columns("umrdetail_line").AutoIncrementStep = 10

        End With

        DgvMstUmrdetail.DataSource = tbl_MstUmrdetail
        ' Any pending edit on the old row is committed before AddNew; AddNew followed by
        ' EndCurrentEdit then leaves one blank row in the Added state, which the bound controls
        ' show.
        Me.BindingContext(tbl_MstUmr_Temp).EndCurrentEdit()
        Try
            Me.BindingContext(tbl_MstUmr_Temp).AddNew()
            Me.BindingContext(tbl_MstUmr_Temp).EndCurrentEdit()
            Me.BindingContext(tbl_MstUmrdetail).EndCurrentEdit()
            ' These sizes are the baseline for uiMstUmr_ConfirmSaveBeforeMove; they must be taken
            ' after the blank row exists, or that row would count as an edit.
            tbl_MstUmr_Temp_Size = clsUtil.GetDataTableSize(tbl_MstUmr_Temp)
            tbl_MstUmrdetail_Size = clsUtil.GetDataTableSize(tbl_MstUmrdetail)

        Catch ex As Exception
            MessageBox.Show(ex.Source)
        End Try

    End Function

    ''' <summary>
    ''' Loads one page of the list into tbl_MstUmr using the optional category filter, then shows
    ''' the total page count and refreshes the pager buttons.
    ''' </summary>
    Private Function uiMstUmr_Retrieve() As Boolean
        Dim Totpage As Integer
        Dim SearchString As String = ""
        Dim Index As Integer = 0
        Dim sKey As String = ""
        Dim sValue As String = ""

        Dim msKey As String = ""
        Dim msValue As String = ""
        Dim strSearch As String

        ' The filter is built only for the keys "ID", "DESCRIPTION" and "NAME"; any other category
        ' adds no condition and all rows are fetched.
        msKey = CType(cboCategories.SelectedItem, String)
        msValue = sValue
        strSearch = SearchString


        ' The list is emptied before the fetch, so a failure below leaves the grid empty rather
        ' than showing the old page.
        tbl_MstUmr.Clear()
        Try
            ' Converting bnrow's text to Integer throws on non-numeric text, and the Catch shows
            ' that message; a value of 0 or less loads nothing.
            Page = bnrow.Text
            If Page > 0 Then
                ' Each condition is wrapped in parentheses and would be joined with AND, but only
                ' one category matches per call, so at most one condition is produced.
                If chkCategories.Checked = True Then
                    If msKey = "ID" Then
                        sKey = clsUtil.RefParser("umr_id", txtSearchID)
                        If (msValue = "") Then
                            msValue = " (" + sKey + ") "
                        Else
                            msValue = msValue + " AND  (" + sKey + ") "
                        End If
                    End If


                    If msKey = "DESCRIPTION" Then
                        sKey = clsUtil.RefParserLike("umr_description", txtSearchID)
                        If (msValue = "") Then
                            msValue = " (" + sKey + ") "
                        Else
                            msValue = msValue + " AND  (" + sKey + ") "
                        End If
                    End If
                    If msKey = "NAME" Then
                        sKey = clsUtil.RefParserLike("umr_name", txtSearchID)
                        If (msValue = "") Then
                            msValue = " (" + sKey + ") "
                        Else
                            msValue = msValue + " AND  (" + sKey + ") "
                        End If
                    End If

                End If

                sValue = msValue
                SearchString = sValue
                ' Passes the table, procedure name, filter, current page number from bnpage, rows
                ' per page and channel to DataFillPage, which fills tbl_MstUmr.
                DataFillPage(tbl_MstUmr, "gcMstUmr_SelectWS", SearchString, bnpage.Text, Page, _CHANNEL)

                ' The total row count travels in the "rows" column of the first returned row; with
                ' no rows, Totpage stays 0.
                If tbl_MstUmr.Rows.Count > 0 Then
                    Totpage = tbl_MstUmr.Rows(0).Item("rows")
                End If
                DgvMstUmr.DataSource = tbl_MstUmr
                ' Rounds the page count up when rows remain; for example, 25 rows at 10 per page
                ' gives 25 Mod 10 = 5, so Floor(2.5) + 1 = 3, while 20 rows gives 20 / 10 = 2.
                bntotalPages.Text = IIf(Totpage Mod Page > 0, Math.Floor(Totpage / Page) + 1, Totpage / Page)

                FormatToolbarList()

                Exit Function

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Sends the changed header rows to the web service, reloads the header from what comes back,
    ''' and updates the list row to match, reporting the outcome through FormAfterSave.
    ''' </summary>
    Private Function uiMstUmr_Save() As Boolean
        Dim dbConn As New OleDbConnection(DSN)
        Dim i As Integer = 0
        Dim tbl_MstUmr_Temp_MasterRowstate As DataRowState
        Dim SaveResult As FormSaveResult
        Dim MasterDataSave As Boolean
        Dim ID As New Object
        Dim ds As New DataSet

        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeSave(ID)
        Me.BindingContext(tbl_MstUmr_Temp).EndCurrentEdit()
        ' GetChanges returns Nothing when no rows changed; the header and detail changes are each
        ' taken only after their pending edits are committed.
        Dim ss As DataTable = tbl_MstUmr_Temp.GetChanges
        DgvMstUmrdetail.EndEdit()

        Me.BindingContext(tbl_MstUmrdetail).EndCurrentEdit()
        Dim sd As DataTable = tbl_MstUmrdetail.GetChanges
        If ss Is Nothing = False Or sd Is Nothing = False Then
            Try
                ' The row state is captured before AcceptChanges, which turns every row Unchanged
                ' and would hide whether the record was new or edited.
                tbl_MstUmr_Temp_MasterRowstate = tbl_MstUmr_Temp.Rows(0).RowState
                ID = tbl_MstUmr_Temp.Rows(0).Item("umr_id")

                If ss Is Nothing = False Then
                    ' The service receives the changes under the name "tbl_UMR_Temp", and the same
                    ' name is used to read them back after the call.
                    ds.Tables.Add(ss)
                    ds.Tables(ds.Tables.Count - 1).TableName = "tbl_UMR_Temp"
                End If
                MasterDataSave = wsDataset.uiMstUMR_Save(ds, ID, UserName)
                If Not MasterDataSave Then Throw New Exception("Cannot Save Data")

                ' The header is reloaded from the table the service left in ds, so values set by
                ' the service replace the local ones, and AcceptChanges makes that the clean
                ' state.
                If ss Is Nothing = False Then
                    tbl_MstUmr_Temp.Clear()
                    tbl_MstUmr_Temp.Merge(ds.Tables("tbl_UMR_Temp"))
                    tbl_MstUmr_Temp.AcceptChanges()
                End If


                ' A new record is appended to the list; an edited one replaces the list's current
                ' row. In both cases the position is set to Count, aiming at the last row.
                If tbl_MstUmr_Temp_MasterRowstate = DataRowState.Added Then
                    tbl_MstUmr.Merge(tbl_MstUmr_Temp)
                    Me.BindingContext(tbl_MstUmr).Position = Me.BindingContext(tbl_MstUmr).Count
                ElseIf tbl_MstUmr_Temp_MasterRowstate = DataRowState.Modified Then
                    i = Me.BindingContext(tbl_MstUmr).Position
                    tbl_MstUmr.Rows.Remove(CType(Me.BindingContext(tbl_MstUmr).Current, DataRowView).Row)
                    tbl_MstUmr.Merge(tbl_MstUmr_Temp)
                    Me.BindingContext(tbl_MstUmr).Position = Me.BindingContext(tbl_MstUmr).Count
                End If

                SaveResult = FormSaveResult.SaveSuccess
                MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                SaveResult = FormSaveResult.SaveError
                MessageBox.Show("Data Cannot Be Saved" & Chr(13) & Chr(10) & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally

            End Try
        Else
            SaveResult = FormSaveResult.Nochanges
            MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        RaiseEvent FormAfterSave(ID, SaveResult)
        Me.Cursor = Cursors.Arrow
    End Function

    ''' <summary>
    ''' Writes the changed header rows inside the caller's transaction. The data adapter runs the
    ''' insert procedure for Added rows and the update procedure for Modified rows, and the saved
    ''' key is returned through umr_id.
    ''' </summary>
    Private Function uiMstUmr_SaveMaster(ByRef dbConn As OleDbConnection, ByRef dbTrans As OleDbTransaction, ByRef umr_id As Object, ByVal objTbl As DataTable, ByVal MasterDataState As DataRowState) As Boolean

        Dim objCmd As New OleDbCommand("gcMstUmr_Insert", dbConn)
        objCmd.CommandType = CommandType.StoredProcedure
        objCmd.Parameters.Add(New OleDbParameter("@umr_id", OleDbType.VarWChar, 100, "umr_id"))
        objCmd.Parameters.Add(New OleDbParameter("@umr_city", OleDbType.VarWChar, 50, "umr_city"))
        objCmd.Parameters.Add(New OleDbParameter("@umr_year", OleDbType.VarWChar, 4, "umr_year"))
        ' The amount goes as a Decimal with precision 18 and scale 0, read from the row's Current
        ' version.
        objCmd.Parameters.Add(New OleDbParameter("@umr_amount", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 0, "umr_amount", DataRowVersion.Current, Nothing))
        objCmd.Parameters.Add(New OleDbParameter("@isdisabled", OleDbType.Boolean, 1, "isdisabled"))
        objCmd.Parameters.Add(New OleDbParameter("@isgroup", OleDbType.Boolean, 1, "isgroup"))
        objCmd.Parameters.Add(New OleDbParameter("@createby", OleDbType.VarWChar, 100, "createby"))
        objCmd.Parameters.Add(New OleDbParameter("@createdate", OleDbType.DBTimeStamp, 8, "createdate"))
        objCmd.Parameters.Add(New OleDbParameter("@modifyby", OleDbType.VarWChar, 100, "modifyby"))
        objCmd.Parameters.Add(New OleDbParameter("@modifydate", OleDbType.DBTimeStamp, 8, "modifydate"))
        objCmd.Parameters.Add(New OleDbParameter("@company_id", OleDbType.VarWChar, 100, "company_id"))

        Dim objCmdUpdate As New OleDbCommand("gcMstUmr_Update", dbConn)
        objCmdUpdate.CommandType = CommandType.StoredProcedure
        objCmdUpdate.Parameters.Add(New OleDbParameter("@umr_id", OleDbType.VarWChar, 100, "umr_id"))
        objCmdUpdate.Parameters.Add(New OleDbParameter("@umr_city", OleDbType.VarWChar, 50, "umr_city"))
        objCmdUpdate.Parameters.Add(New OleDbParameter("@umr_year", OleDbType.VarWChar, 4, "umr_year"))
        objCmdUpdate.Parameters.Add(New OleDbParameter("@umr_amount", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 0, "umr_amount", DataRowVersion.Current, Nothing))
        objCmdUpdate.Parameters.Add(New OleDbParameter("@isdisabled", OleDbType.Boolean, 1, "isdisabled"))
        objCmdUpdate.Parameters.Add(New OleDbParameter("@isgroup", OleDbType.Boolean, 1, "isgroup"))
        objCmdUpdate.Parameters.Add(New OleDbParameter("@createby", OleDbType.VarWChar, 100, "createby"))
        objCmdUpdate.Parameters.Add(New OleDbParameter("@createdate", OleDbType.DBTimeStamp, 8, "createdate"))
        objCmdUpdate.Parameters.Add(New OleDbParameter("@modifyby", OleDbType.VarWChar, 100, "modifyby"))
        objCmdUpdate.Parameters.Add(New OleDbParameter("@modifydate", OleDbType.DBTimeStamp, 8, "modifydate"))
        objCmdUpdate.Parameters.Add(New OleDbParameter("@company_id", OleDbType.VarWChar, 100, "company_id"))

        ' OleDb requires commands on a connection with an open transaction to be enlisted in it,
        ' so both commands take dbTrans.
        objCmd.Transaction = dbTrans
        objCmdUpdate.Transaction = dbTrans

        Dim sqlDat As New OleDbDataAdapter
        sqlDat.UpdateCommand = objCmdUpdate
        sqlDat.InsertCommand = objCmd

        Try
            sqlDat.Update(objTbl)

            ' The first row's key goes back to the caller, and tbl_MstUmr_Temp is reloaded from
            ' the saved rows.
            umr_id = objTbl.Rows(0).Item("umr_id")
            tbl_MstUmr_Temp.Clear()
            tbl_MstUmr_Temp.Merge(objTbl)

        Catch oleExec As OleDbException
            ' Errors are rewrapped with the method name so the caller's single Catch can roll back
            ' and show one message.
            Throw New Exception("Error Saving Data at Me.uiMstUmr_SaveMaster(tbl_MstUmr_Temp_Changes)" & Chr(13) & Chr(10) & "OLE DB Error: " & oleExec.Message)
        Catch exc As Exception
            Throw New Exception("Error Saving Data at Me.uiMstUmr_SaveMaster(tbl_MstUmr_Temp_Changes)" & Chr(13) & Chr(10) & exc.Message)
        End Try
        Return True
    End Function

    Private Function uiMstUmr_Print() As Boolean
    End Function

    ''' <summary>
    ''' Asks for confirmation and deletes the row selected in the list grid; with no current row,
    ''' nothing is deleted but both delete events are still raised.
    ''' </summary>
    Private Function uiMstUmr_Delete() As Boolean
        Dim DeleteResult As String = ""
        Dim ID As New Object

        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeDelete(ID)
        Me.Cursor = Cursors.WaitCursor
        If DgvMstUmr.CurrentRow Is Nothing = False Then

            DeleteResult = MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If DeleteResult = MsgBoxResult.Yes Then
                uiMstUmr_DeleteRow(DgvMstUmr.CurrentRow.Index)
            End If

        End If

        RaiseEvent FormAfterDelete(ID)
        Me.Cursor = Cursors.Arrow
    End Function

    ''' <summary>
    ''' Deletes the record at rowIndex through the web service, removes it from the list, and opens
    ''' a neighbouring record in its place.
    ''' </summary>
    Private Function uiMstUmr_DeleteRow(ByVal rowIndex As Integer) As Boolean
        Dim mr As Integer
        Dim i As String = DgvMstUmr.Rows(rowIndex).Cells("UMR_id").Value
        Dim drv As DataRowView = CType(DgvMstUmr.Rows(rowIndex).DataBoundItem, DataRowView)
        Try
            wsDataset.uiMstUMR_DeleteRow(i)
            ' Example with rows 0 to 4: deleting 0 opens row 1 first, deleting 4 opens row 3
            ' first, and deleting 2 removes it and then opens index 2, which now holds the former
            ' row 3.
            If DgvMstUmr.Rows.Count > 1 Then
                If rowIndex = 0 Then
                    mr = rowIndex + 1
                    uiMstUmr_OpenRow(mr)
                    tbl_MstUmr.Rows.Remove(drv.Row)
                ElseIf rowIndex = DgvMstUmr.Rows.Count - 1 Then
                    mr = rowIndex - 1
                    uiMstUmr_OpenRow(mr)
                    tbl_MstUmr.Rows.Remove(drv.Row)
                Else
                    ' The removal must come before the open here, so that index rowIndex already
                    ' points at the next record.
                    tbl_MstUmr.Rows.Remove(drv.Row)
                    uiMstUmr_OpenRow(rowIndex)
                End If
            Else
                ' With only one row, nothing remains to open, so the editor is cleared instead.
                tbl_MstUmr_Temp.Clear()
                tbl_MstUmr.Rows.Remove(drv.Row)
            End If
        Catch oleDbExec As OleDbException
            MessageBox.Show(oleDbExec.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch exc As Exception
            MessageBox.Show(exc.Message)
        Finally
        End Try


    End Function

    ''' <summary>
    ''' Reads the key from the list grid row at rowIndex, loads that record into the editor while
    ''' the loading indicator is shown, and reports any failure as a message instead of throwing.
    ''' </summary>
    Private Function uiMstUmr_OpenRow(ByVal rowIndex As Integer) As Boolean
        Dim dbConn As New OleDbConnection(DSN)
        Dim ID As String = DgvMstUmr.Rows(rowIndex).Cells("umr_id").Value

        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeOpenRow(ID)
        fLoadingIndicator.Show()

        Try
            uiMstUmr_OpenRowMaster(ID, dbConn)
        Catch exc As Exception
            MessageBox.Show(exc.Message, "Master UMR: uiMstUmr_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' The indicator is hidden in Finally so it closes even when loading fails.
            fLoadingIndicator.Hide()
        End Try

        RaiseEvent FormAfterOpenRow(ID)
        Me.Cursor = Cursors.Arrow
        Return True
    End Function

    Private Function uiMstUmr_RowDetilAdd() As Boolean
        Me.BindingContext(tbl_MstUmrdetail).AddNew()
    End Function

    ''' <summary>
    ''' Indexing SelectedCells throws when nothing is selected, and that case simply returns; the
    ''' grid's placeholder new row is never removed.
    ''' </summary>
    Private Function uiMstUmr_RowDetilDelete() As Boolean
        Dim r As DataGridViewCell
        Try
            r = DgvMstUmrdetail.SelectedCells(0)
        Catch ex As Exception
            Exit Function
        End Try

        If DgvMstUmrdetail.CurrentRow Is Nothing = False Then
            If DgvMstUmrdetail.CurrentRow.IsNewRow = False Then
                DgvMstUmrdetail.Rows.Remove(DgvMstUmrdetail.CurrentRow)
            End If
        End If

    End Function

    Private Function uiMstUmr_First() As Boolean
        Dim msg As String
        Dim ret As Boolean
        Dim pos As Integer
        msg = "Data has been changed. " & Chr(13) & Chr(10) & "Save data changes before move to first record ?"
        pos = Me.ftabMain.SelectedIndex
        ' Moves are asked about only on the detail tab, and only when the record is not locked; on
        ' the list tab the selection just moves.
        If DgvMstUmr.Rows.Count > 0 Then
            If pos = 1 Then
                If DATA_ISLOCKED = True Then
                    ret = True
                Else
                    ret = uiMstUmr_ConfirmSaveBeforeMove(msg)
                End If
            Else
                ret = True
            End If
            If ret = True Then
                ' Setting CurrentCell moves the grid selection; uiMstUmr_RefreshPosition then
                ' reloads the editor only when the detail tab is showing.
                DgvMstUmr.CurrentCell = DgvMstUmr.Item(1, 0) 'first cell is 0
                uiMstUmr_RefreshPosition()
            End If
        End If
    End Function

    Private Function uiMstUmr_Prev() As Boolean
        Dim msg As String
        Dim ret As Boolean
        Dim pos As Integer
        msg = "Data has been changed. " & Chr(13) & Chr(10) & "Save data changes before move to previous record ?"
        pos = Me.ftabMain.SelectedIndex
        If DgvMstUmr.Rows.Count > 0 Then
            If pos = 1 Then
                If DATA_ISLOCKED = True Then
                    ret = True
                Else
                    ret = uiMstUmr_ConfirmSaveBeforeMove(msg)
                End If
            Else
                ret = True
            End If
            If ret = True Then
                ' Does nothing at the first row, so the index never becomes negative.
                If DgvMstUmr.CurrentCell.RowIndex > 0 Then
                    DgvMstUmr.CurrentCell = DgvMstUmr.Item(1, DgvMstUmr.CurrentCell.RowIndex - 1)
                    uiMstUmr_RefreshPosition()
                End If
            End If
        End If
    End Function

    Private Function uiMstUmr_Next() As Boolean
        Dim msg As String
        Dim ret As Boolean
        Dim pos As Integer
        msg = "Data has been changed. " & Chr(13) & Chr(10) & "Save data changes before move to next record ?"
        pos = Me.ftabMain.SelectedIndex
        If DgvMstUmr.Rows.Count > 0 Then
            If pos = 1 Then
                If DATA_ISLOCKED = True Then
                    ret = True
                Else
                    ret = uiMstUmr_ConfirmSaveBeforeMove(msg)
                End If
            Else
                ret = True
            End If
            If ret = True Then
                ' Does nothing at the last row, so the index never goes past Rows.Count - 1.
                If DgvMstUmr.CurrentCell.RowIndex < DgvMstUmr.Rows.Count - 1 Then
                    DgvMstUmr.CurrentCell = DgvMstUmr.Item(1, DgvMstUmr.CurrentCell.RowIndex + 1)
                    uiMstUmr_RefreshPosition()
                End If
            End If
        End If
    End Function

    Private Function uiMstUmr_Last() As Boolean
        Dim msg As String
        Dim ret As Boolean
        Dim pos As Integer
        msg = "Data has been changed. " & Chr(13) & Chr(10) & "Save data changes before move to next record ?"
        pos = Me.ftabMain.SelectedIndex
        If DgvMstUmr.Rows.Count > 0 Then
            If pos = 1 Then
                If DATA_ISLOCKED = True Then
                    ret = True
                Else
                    ret = uiMstUmr_ConfirmSaveBeforeMove(msg)
                End If
            Else
                ret = True
            End If
            If ret = True Then
                DgvMstUmr.CurrentCell = DgvMstUmr.Item(1, DgvMstUmr.Rows.Count - 1)
                uiMstUmr_RefreshPosition()
            End If
        End If
    End Function

    ''' <summary>
    ''' Keeps the editor in step with the list selection, but only while tab 1 is shown, so moving
    ''' on the list tab does not fetch records.
    ''' </summary>
    Private Function uiMstUmr_RefreshPosition() As Boolean
        Dim pos As Integer = Me.ftabMain.SelectedIndex
        If pos = 1 Then
            uiMstUmr_OpenRow(DgvMstUmr.CurrentRow.Index)
        End If
    End Function

    ''' <summary>
    ''' Returns True when the caller may go on: with no edits, after a successful save, or when the
    ''' user picks No. It returns False on Cancel or when the save fails.
    ''' </summary>
    Private Function uiMstUmr_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean
        Dim dbConn As New OleDbConnection(DSN)

        Dim dbTrans As OleDbTransaction
        Dim i As Integer = 0
        Dim tbl_MstUmr_Temp_MasterRowstate As DataRowState
        Dim ret As Boolean = True
        Dim ret1 As DialogResult
        Dim SaveResult As FormSaveResult
        Dim MasterDataSave As Boolean
        Dim ID As New Object
        Dim blnRowChanged As Boolean = False
        Dim dtchangesdtl As DataTable
        Dim dtchanges As DataTable

        ' Pending control edits are committed first; if both tables keep their baseline sizes and
        ' neither has Modified rows, the method returns True at once without prompting.
        Me.BindingContext(tbl_MstUmr_Temp).EndCurrentEdit()
        Me.BindingContext(tbl_MstUmrdetail).EndCurrentEdit()

        'BlnRowChanged membuat dapat masuk pada IF statement DataChanges untuk tab1 atau header tanpa ada perubahan pada datagrid
        If (clsUtil.GetDataTableSize(tbl_MstUmr_Temp) = tbl_MstUmr_Temp_Size) And (tbl_MstUmr_Temp.GetChanges(DataRowState.Modified) Is Nothing) And (clsUtil.GetDataTableSize(tbl_MstUmrdetail) = tbl_MstUmrdetail_Size) And (tbl_MstUmrdetail.GetChanges(DataRowState.Modified) Is Nothing) Then
            blnRowChanged = False
            Return True
        Else
            blnRowChanged = True
        End If


        ' Changes are collected again here so the Yes branch saves exactly what was pending when
        ' the prompt was shown.
        If Me.DgvMstUmr.CurrentCell Is Nothing = False Or blnRowChanged = True Then
            Me.BindingContext(tbl_MstUmr_Temp).EndCurrentEdit()
            dtchanges = tbl_MstUmr_Temp.GetChanges
            Me.DgvMstUmrdetail.EndEdit()
            Me.BindingContext(tbl_MstUmrdetail).EndCurrentEdit()
            dtchangesdtl = tbl_MstUmrdetail.GetChanges
            If dtchanges Is Nothing = False Or dtchangesdtl Is Nothing = False Then
                ret1 = MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Select Case ret1
                    Case Windows.Forms.DialogResult.Yes

                        RaiseEvent FormBeforeSave(ID)
                        ' The header is written directly through OleDb inside a local transaction,
                        ' not through the web service used by uiMstUmr_Save.
                        dbConn.Open()
                        dbTrans = dbConn.BeginTransaction
                        Try

                            tbl_MstUmr_Temp_MasterRowstate = tbl_MstUmr_Temp.Rows(0).RowState
                            ID = tbl_MstUmr_Temp.Rows(0).Item("umr_id")

                            If dtchanges Is Nothing = False Then

                                'Simpan Perubahan Pada Bagian Master
                                MasterDataSave = uiMstUmr_SaveMaster(dbConn, dbTrans, ID, dtchanges, tbl_MstUmr_Temp_MasterRowstate)
                                If MasterDataSave = False Then
                                    Throw New Exception("Cannot Save Master Data")
                                Else
                                    tbl_MstUmr_Temp.AcceptChanges()
                                End If
                            End If

                            ' The commit comes before the list is patched, so the list changes
                            ' only after the database write has succeeded.
                            dbTrans.Commit()

                            ' Uses the row state captured before AcceptChanges, in the same way as
                            ' uiMstUmr_Save, to append a new row or replace the current one.
                            If tbl_MstUmr_Temp_MasterRowstate = DataRowState.Added Then
                                tbl_MstUmr.Merge(tbl_MstUmr_Temp)
                                Me.BindingContext(tbl_MstUmr).Position = Me.BindingContext(tbl_MstUmr).Count
                            ElseIf tbl_MstUmr_Temp_MasterRowstate = DataRowState.Modified Then
                                i = Me.BindingContext(tbl_MstUmr).Position
                                tbl_MstUmr.Rows.Remove(CType(Me.BindingContext(tbl_MstUmr).Current, DataRowView).Row)
                                tbl_MstUmr.Merge(tbl_MstUmr_Temp)
                                Me.BindingContext(tbl_MstUmr).Position = Me.BindingContext(tbl_MstUmr).Count
                            End If

                            SaveResult = FormSaveResult.SaveSuccess


                            MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            ret = True

                        Catch exc As Exception
                            ' Rolling back discards anything SaveMaster wrote, and returning False
                            ' stops the pending move or tab switch.
                            dbTrans.Rollback()
                            SaveResult = FormSaveResult.SaveError
                            MessageBox.Show("Data Cannot Be Saved" & Chr(13) & Chr(10) & exc.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            ret = False
                        Finally
                            dbConn.Close()
                        End Try
                        RaiseEvent FormAfterSave(ID, SaveResult)
                    ' No lets the move go ahead; the unsaved edits stay in the tables until the
                    ' next record is loaded over them.
                    Case Windows.Forms.DialogResult.No
                        ret = True
                    Case Windows.Forms.DialogResult.Cancel
                        ret = False
                        Exit Function
                End Select

            Else
                ret = True
            End If 'confirmation
        End If
        Return ret
    End Function

    ''' <summary>
    ''' Checks city, year and amount in that order and stops at the first failure, returning True
    ''' after showing it so callers treat True as "do not save".
    ''' </summary>
    Private Function uiMstUmr_FormError() As Boolean
        Try
            Dim ss As String = ""
            Dim ret As Boolean = False

            ' Each field that passes clears its error icon; fields after the first failure keep
            ' whatever icon they had before.
            If obj_Umr_city.Text = "" Then
                ss = "City Name Can't be Empty!!!"
                objFormError.SetError(obj_Umr_city, ss)
                Throw New Exception(ss)
            Else
                objFormError.SetError(obj_Umr_city, "")
            End If

            If obj_umr_year.Text = "" Then
                ss = "Year Can't be Empty!!!"
                objFormError.SetError(obj_umr_year, ss)
                Throw New Exception(ss)
            Else
                If IsNumeric(obj_umr_year.Text) = False Then
                    ss = "Year Must be a Number"
                    objFormError.SetError(obj_umr_year, ss)
                    Throw New Exception(ss)
                Else
                    objFormError.SetError(obj_umr_year, "")
                End If
            End If

            If obj_Umr_amount.Text = "" Then
                ss = "Amount Can't be Empty!!!"
                objFormError.SetError(obj_Umr_amount, ss)
                Throw New Exception(ss)
            Else
                If IsNumeric(obj_Umr_amount.Text) = False Then
                    ss = "Amount Must be a Number"
                    objFormError.SetError(obj_Umr_amount, ss)
                    Throw New Exception(ss)
                Else
                    objFormError.SetError(obj_Umr_amount, "")
                End If
            End If

        Catch exc As Exception
            MessageBox.Show(exc.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return True
        End Try
        Return False
    End Function


#End Region

    ''' <summary>
    ''' Reads the host parameters, loads settings and the page size, then builds the layout,
    ''' bindings and a blank record. BindingStart must come before uiMstUmr_NewData, because the
    ''' blank row is added through that binding.
    ''' </summary>
    Private Sub uiMstUmr_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim htparam As New Collection
        objFormError.Clear()


        ' When hosted in Browser, program, session and channel values come from the form's
        ' Parameter string; otherwise the field defaults stay.
        If Not Browser Is Nothing Then
            htparam = GetParameterCollection(Me.Parameter)

            _PROGID = GetValueFromParameter(htparam, "PROGID")
            _SESSIONID = GetValueFromParameter(htparam, "SESSIONID")
            _CHANNEL = GetValueFromParameter(htparam, "CHANNEL")
            _CHANNEL_CANBE_CHANGED = GetBolValueFromParameter(htparam, "CHANNEL_CANBE_CHANGED")
            _CHANNEL_CANBE_BROWSED = GetBolValueFromParameter(htparam, "CHANNEL_CANBE_BROWSED")

        End If

        DgvMstUmr.DataSource = tbl_MstUmr

        ' And binds tighter than Or, so settings are merged either when hosted as "MainControl" or
        ' when running outside Browser in an application not named TransBrowser.
        If Not Browser Is Nothing And Me.Name = "MainControl" Or Browser Is Nothing And Not (Application.ProductName = "TransBrowser") Then
            MergeProgramSetting(Me._PROGID)
        End If

        wsDataset.Url = ServiceUrl

        FormatToolbarList()

        If Not Browser Is Nothing And Me.Name = "MainControl" Or Browser Is Nothing And Not (Application.ProductName = "TransBrowser") Then

            ' The stored page size is shown in bnrow, where uiMstUmr_Retrieve reads it back.
            Page = CType(GetSetting("page"), Integer)

        End If

        bnrow.Text = CType(Page, String)

        Call InitLayoutUI()
        Call BindingStop()
        Call BindingStart()
        Call uiMstUmr_NewData()

        tbtnSave.Enabled = False
        tbtnDel.Enabled = False
        tbtnLoad.Enabled = True
        tbtnRowAdd.Enabled = False
        tbtnRowDel.Enabled = False

        tbtnQuery.Enabled = True

        ' The channel search controls are enabled from the host flags, which are False by default
        ' when no host parameters are read.
        chkSearchChannel.Enabled = _CHANNEL_CANBE_CHANGED
        cboSearchChannel.Enabled = _CHANNEL_CANBE_BROWSED

    End Sub

    ''' <summary>
    ''' Switches the toolbar between list mode (tab 0) and edit mode (tab 1); entering tab 1 opens
    ''' the selected list row, or a blank record when none is selected.
    ''' </summary>
    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged
        Dim pos As Integer = Me.ftabMain.SelectedIndex

        Select Case pos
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
                If DgvMstUmr.CurrentRow Is Nothing = False Then
                    uiMstUmr_OpenRow(DgvMstUmr.CurrentRow.Index)
                Else
                    uiMstUmr_NewData()
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Selecting fires before the switch, so SelectedIndex is still the tab being left; while it is
    ''' 0, unsaved edits are checked and a False result cancels the switch.
    ''' </summary>
    Private Sub ftabMain_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles ftabMain.Selecting
        Dim pos As Integer = Me.ftabMain.SelectedIndex
        Select Case pos
            Case 0
                Dim msg As String = "Data has been changed. " & Chr(13) & Chr(10) & "Save data changes ?"

                Dim retsave As Boolean = uiMstUmr_ConfirmSaveBeforeMove(msg)
                If retsave = False Then
                    e.Cancel = True
                End If
            Case 1
        End Select
    End Sub

    ''' <summary>
    ''' Clicks on header cells give negative indexes and are ignored; otherwise a double-click opens
    ''' the detail tab, which loads the row.
    ''' </summary>
    Private Sub DgvMstUmr_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstUmr.CellDoubleClick
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then Exit Sub
        If DgvMstUmr.CurrentRow Is Nothing = False Then
            ftabMain.SelectedIndex = 1
        End If
    End Sub

    ''' <summary>
    ''' Callback through which the worker thread returns its result; setting finish ends the wait
    ''' loop in uiMstUmr_OpenRowMaster.
    ''' </summary>
    Sub receiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        mdataset = mds
        finish = mfinish
        worker = mworker

    End Sub

    ''' <summary>
    ''' Fetches the record's header through clsThread_OpenRowUMR on a worker thread, waits until
    ''' receiveThread reports it, and loads it into tbl_MstUmr_Temp as the unchanged state.
    ''' </summary>
    Private Function uiMstUmr_OpenRowMaster(ByVal id As String, ByVal dbConn As OleDb.OleDbConnection) As Boolean
        mdataset = New DataSet
        ' Must be reset before the thread starts, or the wait loop below could exit at once with
        ' the previous result.
        finish = False
        objThreadClass = New clsThread_OpenRowUMR(id, mdataset, ServiceUrl, Me, _CHANNEL, proxy, proxyip, proxyport, UserName, UserPassword)
        objNewThread = New System.Threading.Thread(AddressOf objThreadClass.StartThreadOpenRowMaster)
        objNewThread.Start()
        ' Pumps window messages every 10 ms while waiting, so the form and the loading indicator
        ' stay responsive; other event handlers can also run during this wait.
        While Not finish
            Application.DoEvents()
            System.Threading.Thread.Sleep(10)
        End While
        If mdataset Is Nothing OrElse mdataset.Tables.Count = 0 Then
            Throw New Exception("Cannot open record " & id)
        End If
        tbl_MstUmr_Temp.Clear()
        tbl_MstUmr_Temp.Merge(mdataset.Tables(0))
        tbl_MstUmr_Temp.AcceptChanges()
        ' The new size becomes the baseline that uiMstUmr_ConfirmSaveBeforeMove compares against,
        ' so a freshly opened record counts as unchanged.
        tbl_MstUmr_Temp_Size = clsUtil.GetDataTableSize(tbl_MstUmr_Temp)
        Return True
    End Function

#Region "Implement List DataGrid"

    ''' <summary>
    ''' Shows the pager and enables its buttons from the current page and total pages; it is called
    ''' after every retrieve and at load.
    ''' </summary>
    Private Function FormatToolbarList() As Boolean
        bnList.Visible = True
        bnpage.Enabled = True
        bntotalPages.Enabled = True
        bnRefresh.Enabled = True
        ' Page 0 is treated as page 1, so the first retrieve always asks for a real page.
        If bnList.Items.Item("bnpage").Text = 0 Then
            bnList.Items.Item("bnpage").Text = 1
        End If
        ' Forward moves are disabled on the last page; for example, page 3 of 3 disables Next and
        ' Last.
        If CType(bntotalPages.Text, Integer) = CType(bnpage.Text, Integer) Then
            bnMoveLastItem.Enabled = False
            bnMoveNextItem.Enabled = False
            bnMoveLastItem.Enabled = False
        Else
            bnMoveLastItem.Enabled = True
            bnMoveNextItem.Enabled = True
            bnMoveLastItem.Enabled = True
        End If
        If CType(bnpage.Text, Integer) > 1 Then
            bnMovePreviousItem.Enabled = True
            bnMoveFirstItem.Enabled = True
        Else
            bnMovePreviousItem.Enabled = False
            bnMoveFirstItem.Enabled = False
        End If
    End Function

    ''' <summary>
    ''' The button is disabled while the fetch runs so repeated clicks cannot start overlapping
    ''' retrieves, and Finally enables it again.
    ''' </summary>
    Private Sub bnMoveNextItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveNextItem.Click
        bnMoveNextItem.Enabled = False
        Try
            ' Stops at the last page; for example, with 3 total pages, page 3 does not advance.
            If CType(bnpage.Text, Integer) >= CType(bntotalPages.Text, Integer) Then
                Exit Sub
            End If
            bnpage.Text = CType(CType(bnpage.Text, Integer) + 1, String)
            uiMstUmr_Retrieve()
        Catch ex As Exception
        Finally
            bnMoveNextItem.Enabled = True
        End Try
    End Sub

    Private Sub bnMovePreviousItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMovePreviousItem.Click
        bnMovePreviousItem.Enabled = False
        Try
            If CType(bnpage.Text, Integer) <= 1 Then
                Exit Sub
            End If
            bnpage.Text = CType(CType(bnpage.Text, Integer) - 1, String)
            uiMstUmr_Retrieve()

        Catch ex As Exception
        Finally
            bnMovePreviousItem.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Jumps to the page count shown in bntotalPages and reloads it; a non-numeric count throws and
    ''' is caught here without any message.
    ''' </summary>
    Private Sub bnMoveLastItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveLastItem.Click
        bnMoveLastItem.Enabled = False
        Try

            bnpage.Text = CType(CType(bntotalPages.Text, Integer), String)
            uiMstUmr_Retrieve()
        Catch ex As Exception
        Finally
            bnMoveLastItem.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Resets to page 1 and reloads it, with the same disable-then-enable guard against repeated
    ''' clicks.
    ''' </summary>
    Private Sub bnMoveFirstItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveFirstItem.Click
        bnMoveFirstItem.Enabled = False
        Try
            bnpage.Text = CType(1, String)
            uiMstUmr_Retrieve()
        Catch ex As Exception
        Finally
            bnMoveFirstItem.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the current page with the current filter and page size.
    ''' </summary>
    Private Sub bnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnRefresh.Click
        uiMstUmr_Retrieve()
    End Sub

#End Region
End Class
