' Maintains installment master records through two tables: tbl_MstInstallment holds one page of
' search results for the grid, and tbl_MstInstallment_Temp holds the single record whose columns
' are bound to the obj_Installment_* controls. Opening a record starts a worker thread and pumps
' messages until receiveThread sets the finish flag, then replaces the edit table and records its
' size as the unchanged baseline. Toolbar moves, New and tab switches go through
' uiMstSection_ConfirmSaveBeforeMove, which compares the edit table with that baseline before
' letting the user leave. After a save or delete the list table is patched in place rather than
' fetched again. Most toolbar overrides show a wait cursor, run one uiMstSection_* method and then
' call the base handler.
Imports System.Data.OleDb
''' <summary>
''' Two-tab screen: List has the paged, searchable grid and Data edits one record. uiMstSection_Save
''' uploads through wsUmr, both for Save and for the save prompt used when moving away.
''' </summary>
Public Class uiMstInstallment
    Inherits uiBase

#Region "Class memberDeclaration"
#Region "Class constant"
    ''' <summary>
    ''' Caption of the save, delete, validation and save-prompt message boxes.
    ''' </summary>
    Private Const mUiName As String = "Master Installment"
    Private Const SHOW_SAVE_CONFIRMATION As Boolean = True
    ''' <summary>
    ''' uid_before_open_row
    ''' </summary>
    ''' <param name="id">id</param>
    ''' <remarks></remarks>
    Private Event FormBeforeOpenRow( _
        ByRef id As Object)

    ''' <summary>
    ''' uid_after_open_row
    ''' </summary>
    ''' <param name="id">id</param>
    ''' <remarks></remarks>
    Private Event FormAfterOpenRow( _
        ByRef id As Object)

    ''' <summary>
    ''' uid_before_save
    ''' </summary>
    ''' <param name="id">id</param>
    ''' <remarks></remarks>
    Private Event FormBeforeSave( _
        ByRef id As Object)

    ''' <summary>
    ''' uid_after_save
    ''' </summary>
    ''' <param name="id">id</param>
    ''' <param name="result">result</param>
    ''' <remarks></remarks>
    Private Event FormAfterSave( _
        ByRef id As Object, _
        ByVal result As FormSaveResult)

    ''' <summary>
    ''' uid_before_new
    ''' </summary>
    ''' <remarks></remarks>
    Private Event FormBeforeNew()

    ''' <summary>
    ''' uid_before_delete
    ''' </summary>
    ''' <param name="id">id</param>
    ''' <remarks></remarks>
    Private Event FormBeforeDelete( _
        ByRef id As Object)

    ''' <summary>
    ''' uid_after_delete
    ''' </summary>
    ''' <param name="id">id</param>
    ''' <remarks></remarks>
    Private Event FormAfterDelete( _
        ByRef id As Object)
#End Region

    ''' <summary>
    ''' Mirrors whether the search panel is showing; btnQuery_Click sets it each time the panel is
    ''' toggled.
    ''' </summary>
    Private FILTER_QUERY_MODE As Boolean
    ''' <summary>
    ''' When True, First, Prev, Next and Last on the Data tab move without running the save prompt.
    ''' </summary>
    Private DATA_ISLOCKED As Boolean

    Private objFormError As New ErrorProvider

    ''' <summary>
    ''' Size of tbl_MstInstallment_Temp as given by clsUtil.GetDataTableSize right after a blank
    ''' record is created or a record is opened; ConfirmSaveBeforeMove compares the current size
    ''' with it to decide whether anything was typed.
    ''' </summary>
    Private tbl_MstInstallment_Temp_Size As Long
    ''' <summary>
    ''' One page of rows fetched by uiMstSection_Retrieve and shown in DgvMstInstallment; Save and
    ''' DeleteRow add and remove rows here directly instead of reloading the page.
    ''' </summary>
    Private tbl_MstInstallment As DataTable = clsDataset.CreateTblMstInstallment
    ''' <summary>
    ''' The record open on the Data tab; the RowState of its row 0 decides whether Save appends a
    ''' new list row or replaces the existing one.
    ''' </summary>
    Private tbl_MstInstallment_Temp As DataTable = clsDataset.CreateTblMstInstallment

    ''' <summary>
    ''' Filled at load from the cached company combo query when the screen runs as MainControl or
    ''' outside TransBrowser.
    ''' </summary>
    Private tbl_Mstkoperasi_company As New DataTable
    Private tbl_Mstkoperasi_position As New DataTable

    ''' <summary>
    ''' Web service proxy used by Save and DeleteRow; its Url is set from ServiceUrl in
    ''' uiMstSection_Load, so calls made before Load would use the proxy's default address.
    ''' </summary>
    Friend wsDataset As New wsUmr.wsUmr
    ''' <summary>
    ''' Shown while a record is fetched in uiMstSection_OpenRow and hidden in its Finally block, so
    ''' it disappears even when the fetch fails.
    ''' </summary>
    Public WithEvents fLoadingIndicator As New frmLoading

    'Showing message confirmation when user cancel form adding new data 
    Private bolcancelnewdialog As Boolean = True
    Private bolconfirmsavebeforemove As Boolean = True

#End Region
#Region "Method Designer"

    ''' <summary>
    ''' btnQuery_Click
    ''' </summary>
    ''' <returns>Boolean</returns>
    ''' <remarks></remarks>

    Public Overrides Function btnQuery_Click() As Boolean
        ' The Query button's checked state and FILTER_QUERY_MODE follow the panel, so the button
        ' reads as pressed while the filters are visible.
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
    ''' btnNew_Click
    ''' </summary>
    ''' <returns>Boolean</returns>
    ''' <remarks></remarks>
    Public Overrides Function btnNew_Click() As Boolean
        Dim msg As String
        Me.Cursor = Cursors.WaitCursor
        ' On the List tab, switching to the Data tab lets ftabMain_SelectedIndexChanged open the
        ' current row or a blank record, and the NewData call below then replaces it; on the Data
        ' tab the save prompt runs first, and a False answer leaves without touching the record or
        ' calling the base handler.
        If ftabMain.SelectedIndex = 0 Then
            ftabMain.SelectedIndex = 1
        Else
            msg = "Data has been changed. " & vbCrLf & "Save data changes ?"

            If Not uiMstSection_ConfirmSaveBeforeMove(msg) Then
                Me.Cursor = Cursors.Arrow
                Exit Function
            End If

        End If
        uiMstSection_NewData()
        ' Detail-row buttons stay off for a new record, matching the Data-tab state set in
        ' ftabMain_SelectedIndexChanged.
        tbtnRowAdd.Enabled = False
        tbtnRowDel.Enabled = False
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNew_Click()

    End Function

    ''' <summary>
    ''' btnLoad_Click
    ''' </summary>
    ''' <returns>Boolean</returns>
    ''' <remarks></remarks>
    Public Overrides Function btnLoad_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        ' Reloads the current page using the search filter, the page number and the page size
        ' shown in the pager.
        uiMstSection_Retrieve()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLoad_Click()
    End Function

    ''' <summary>
    ''' btnSave_Click
    ''' </summary>
    ''' <returns>Boolean</returns>
    ''' <remarks></remarks>
    Public Overrides Function btnSave_Click() As Boolean
        ' A validation failure returns True without saving; the error icon is already set on the
        ' name box.
        If uiMstSection_FormError() Then
            Return True
        End If

        Me.Cursor = Cursors.WaitCursor
        uiMstSection_Save()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnSave_Click()
    End Function

    ''' <summary>
    ''' btnPrint_Click
    ''' </summary>
    ''' <returns>Boolean</returns>
    ''' <remarks></remarks>
    Public Overrides Function btnPrint_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstSection_Print()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrint_Click()
    End Function

    ''' <summary>
    ''' btnDel_Click
    ''' </summary>
    ''' <returns>Boolean</returns>
    ''' <remarks></remarks>
    Public Overrides Function btnDel_Click() As Boolean

        Me.Cursor = Cursors.WaitCursor
        ' Delete asks for confirmation itself and works on the grid's current row, whichever tab
        ' is showing.
        uiMstSection_Delete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnDel_Click()
    End Function

    ''' <summary>
    ''' btnRowAdd_Click
    ''' </summary>
    ''' <returns>Boolean</returns>
    ''' <remarks></remarks>
    Public Overrides Function btnRowAdd_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstSection_RowDetilAdd()
        Me.Cursor = Cursors.Arrow

        Return MyBase.btnFirst_Click()
    End Function

    ''' <summary>
    ''' btnRowDel_Click
    ''' </summary>
    ''' <returns>Boolean</returns>
    ''' <remarks></remarks>
    Public Overrides Function btnRowDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstSection_RowDetilDelete()
        Me.Cursor = Cursors.Arrow

        Return MyBase.btnFirst_Click()
    End Function

    ''' <summary>
    ''' btnFirst_Click
    ''' </summary>
    ''' <returns>Boolean</returns>
    ''' <remarks></remarks>
    Public Overrides Function btnFirst_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        ' On the Data tab this may prompt to save, and after the move the selected record is
        ' reloaded.
        uiMstSection_First()
        Me.Cursor = Cursors.Arrow

        Return MyBase.btnFirst_Click()
    End Function

    ''' <summary>
    ''' btnPrev_Click
    ''' </summary>
    ''' <returns>Boolean</returns>
    ''' <remarks></remarks>
    Public Overrides Function btnPrev_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstSection_Prev()
        Me.Cursor = Cursors.Arrow

        Return MyBase.btnPrev_Click()
    End Function

    ''' <summary>
    ''' btnNext_Click
    ''' </summary>
    ''' <returns>Boolean</returns>
    ''' <remarks></remarks>
    Public Overrides Function btnNext_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstSection_Next()
        Me.Cursor = Cursors.Arrow

        Return MyBase.btnNext_Click()
    End Function

    ''' <summary>
    ''' btnLast_Click
    ''' </summary>
    ''' <returns>Boolean</returns>
    ''' <remarks></remarks>
    Public Overrides Function btnLast_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstSection_Last()
        Me.Cursor = Cursors.Arrow

        Return MyBase.btnLast_Click()
    End Function

#End Region

#Region "Method PrivateDeclaration"
    ''' <summary>
    ''' Columns are added in a fixed order: index 0 is installment_id and index 1 installment_name,
    ''' the cell the navigation methods make current. With AutoGenerateColumns off, only these seven
    ''' columns appear even though the filled table also has the rows count column read in Retrieve.
    ''' </summary>
    Private Function FormatDgvMstinstallment(ByRef objDgv As DataGridView) As Boolean
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "installment_modifydate", "installment_modifydate", "installment_modifydate", 100)
        objDgv.Columns.Clear()
        'MASTER COLOUM DEFINITIONS

        objDgv.Columns.AddRange( _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "installment_id", "ID", "installment_id", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "installment_name", "Name", "installment_name", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "installment_description", "Description", "installment_description", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "installment_createby", "installment_createby", "installment_createby", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "installment_createdate", "installment_createdate", "installment_createdate", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "installment_modifyby", "installment_modifyby", "installment_modifyby", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "installment_modifydate", "installment_modifydate", "installment_modifydate", 100))

        ' The grid is a read-only picker; editing happens only on the Data tab through the bound
        ' controls.
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False
        objDgv.AutoGenerateColumns = False
        objDgv.ReadOnly = True
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        objDgv.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' Refresh, Preview and Print toolbar buttons are switched off whenever the grid is
        ' formatted.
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

        ' Anchor starts from Bottom and the other three flags are added; as they are distinct bits
        ' the sum equals Top Or Bottom Or Left Or Right, so both tab controls stretch with the
        ' form.
        ftabMain.Anchor = AnchorStyles.Bottom
        ftabMain.Anchor += AnchorStyles.Top
        ftabMain.Anchor += AnchorStyles.Right
        ftabMain.Anchor += AnchorStyles.Left

        ftabDataDetil.Anchor = AnchorStyles.Bottom
        ftabDataDetil.Anchor += AnchorStyles.Top
        ftabDataDetil.Anchor += AnchorStyles.Right
        ftabDataDetil.Anchor += AnchorStyles.Left

        ftabMain.TabPages(1).BackColor = Color.Gainsboro

        ' The search panel docks above the grid and stays hidden until Query toggles it.
        PnlDfSearch.Dock = DockStyle.Top
        PnlDfSearch.Visible = False

        PnlDfMain.Dock = DockStyle.Fill
        DgvMstInstallment.Dock = DockStyle.Fill

        FormatDgvMstinstallment(DgvMstInstallment)

        tbtnRowAdd.Visible = True
        tbtnRowDel.Visible = True
        ToolStripSeparator4.Visible = True
        ' Nothing converts to False for a Boolean return.
        Return Nothing
    End Function

    ''' <summary>
    ''' Clearing first means BindingStart never adds a second binding to the same Text property,
    ''' which Windows Forms rejects with an exception.
    ''' </summary>
    Private Function BindingStop() As Boolean

        obj_Installment_id.DataBindings.Clear()
        obj_Installment_name.DataBindings.Clear()
        obj_Installment_description.DataBindings.Clear()
        obj_Installment_createby.DataBindings.Clear()
        obj_Installment_createdate.DataBindings.Clear()
        obj_Installment_modifyby.DataBindings.Clear()
        obj_Installment_modifydate.DataBindings.Clear()


        Return True
    End Function

    ''' <summary>
    ''' Every binding uses tbl_MstInstallment_Temp as its source object, so
    ''' Me.BindingContext(tbl_MstInstallment_Temp) is the same currency manager that NewData, Save
    ''' and ConfirmSaveBeforeMove call EndCurrentEdit on; text typed into a control reaches the row
    ''' only after that call.
    ''' </summary>
    Private Function BindingStart() As Boolean

        obj_Installment_id.DataBindings.Add(New Binding("Text", tbl_MstInstallment_Temp, "installment_id"))
        obj_Installment_name.DataBindings.Add(New Binding("Text", tbl_MstInstallment_Temp, "installment_name"))
        obj_Installment_description.DataBindings.Add(New Binding("Text", tbl_MstInstallment_Temp, "installment_description"))
        obj_Installment_createby.DataBindings.Add(New Binding("Text", tbl_MstInstallment_Temp, "installment_createby"))
        obj_Installment_createdate.DataBindings.Add(New Binding("Text", tbl_MstInstallment_Temp, "installment_createdate"))
        obj_Installment_modifyby.DataBindings.Add(New Binding("Text", tbl_MstInstallment_Temp, "installment_modifyby"))
        obj_Installment_modifydate.DataBindings.Add(New Binding("Text", tbl_MstInstallment_Temp, "installment_modifydate"))



        Return True
    End Function

    ''' <summary>
    ''' Creates a blank record: the edit table is emptied, then AddNew and EndCurrentEdit on the
    ''' bound currency manager commit one new row with RowState Added, which Save later treats as an
    ''' insert.
    ''' </summary>
    Private Function uiMstSection_NewData() As Boolean
        ' Raised before the table is cleared, so a handler still sees the previous record.
        RaiseEvent FormBeforeNew()
        tbl_MstInstallment_Temp.Clear()
        objFormError.Clear()

        Me.BindingContext(tbl_MstInstallment_Temp).EndCurrentEdit()

        Try
            Me.BindingContext(tbl_MstInstallment_Temp).AddNew()
            Me.BindingContext(tbl_MstInstallment_Temp).EndCurrentEdit()
            ' The size of the untouched new row becomes the baseline, so leaving a blank record
            ' that was never typed into raises no save prompt.
            tbl_MstInstallment_Temp_Size = clsUtil.GetDataTableSize(tbl_MstInstallment_Temp)

        Catch ex As Exception
            ' Only the exception's Source is shown, not its Message.
            MessageBox.Show(ex.Source)
        End Try
    End Function

    ''' <summary>
    ''' uiMstSection_Retrieve
    ''' </summary>
    ''' <remarks></remarks>
    Private Function uiMstSection_Retrieve() As Boolean

        ' Builds a criteria string from the search panel and fills tbl_MstInstallment with one
        ' page of matches.
        Dim fields As String
        Dim RowsCount As Integer = 0
        Dim QueryType As String
        Dim RefSearch As String = ""
        Dim Filter As String = ""
        Dim criteria As String = ""
        Dim criteria1 As String
        Dim value As String
        Dim value1 As String
        Dim value2 As String


        QueryType = cboCategories.SelectedItem
        criteria = Filter

        ' The list is emptied before the page size is checked, so a page size of zero or less
        ' leaves an empty grid and exits without fetching.
        tbl_MstInstallment.Clear()

        Try
            ' bnrow holds the rows-per-page count seeded from the page setting at load; text that
            ' cannot be converted throws here and the Catch below shows the message.
            Page = bnrow.Text
            If Page <= 0 Then
                Exit Function
            End If

            ' QueryType is compared with three distinct values, so Filter ends up as at most one
            ' parenthesised clause, such as the ID clause built from txtSearchID; with the
            ' checkbox off the criteria stays empty.
            If chkCategories.Checked Then
                If QueryType = "ID" Then
                    RefSearch = clsUtil.RefParser("installment_id", txtSearchID)
                    If Filter = "" Then
                        Filter = " (" & RefSearch & ") "

                    Else
                        Filter = Filter & " AND  (" & RefSearch & ") "
                    End If
                End If

                If QueryType = "DESCRIPTION" Then
                    RefSearch = clsUtil.RefParserLike("installment_description", txtSearchID)
                    If Filter = "" Then
                        Filter = " (" & RefSearch & ") "

                    Else
                        Filter = Filter & " AND  (" & RefSearch & ") "
                    End If
                End If

                If QueryType = "NAME" Then
                    RefSearch = clsUtil.RefParserLike("installment_name", txtSearchID)
                    If Filter = "" Then
                        Filter = " (" & RefSearch & ") "

                    Else
                        Filter = Filter & " AND  (" & RefSearch & ") "
                    End If
                End If

            End If
            criteria = Filter

            ' Passes the criteria, the page number from bnpage, the page size and the channel; the
            ' total match count is then read from the rows column of the first returned row.
            DataFillPage(tbl_MstInstallment, "gc_Mstinstallment_SelectWS", criteria, bnpage.Text, Page, _CHANNEL)
            If tbl_MstInstallment.Rows.Count > 0 Then
                RowsCount = tbl_MstInstallment.Rows(0).Item("rows")
            End If
            DgvMstInstallment.DataSource = tbl_MstInstallment
            ' Total pages rounds up: with 45 matches and a page size of 20, 45 Mod 20 = 5, so
            ' Floor(45 / 20) + 1 = 3; with 40 matches the division is exact and gives 2; with no
            ' matches the result is 0.
            bntotalPages.Text = IIf(RowsCount Mod Page > 0, System.Math.Floor(RowsCount / Page) + 1, (RowsCount / Page))

            ' Sets which pager arrows are enabled for the new page and total.
            FormatToolbarList()


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Uploads the pending changes of the edit record, rebuilds the edit table from dsUpload
    ''' afterwards and patches the list. Returns False only when something in the Try block threw;
    ''' both Nochanges and SaveSuccess return True, which ConfirmSaveBeforeMove relies on to let a
    ''' move go ahead.
    ''' </summary>
    Private Function uiMstSection_Save() As Boolean
        Dim dbTrans As OleDbTransaction
        Dim r As Integer = 0
        Dim rowIndex As Integer
        Dim MasterDataState As DataRowState
        Dim result As FormSaveResult
        Dim id As Object = New Object
        Dim bolres As Boolean
        Dim dsUpload As New DataSet

        Dim tbl_MstInstallment_Temp_Changes As DataTable
        'COC UPLOAD DATA TO WEBSERVICE
        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeSave(id)
        ' Commits a value still being typed in a bound control into the row; without it GetChanges
        ' could miss the last edit.
        Me.BindingContext(tbl_MstInstallment_Temp).EndCurrentEdit()

        ' GetChanges returns Nothing when no row is Added, Modified or Deleted, which leads to the
        ' "All changes has been saved" branch.
        tbl_MstInstallment_Temp_Changes = tbl_MstInstallment_Temp.GetChanges

        If Not tbl_MstInstallment_Temp_Changes Is Nothing Then

            Try
                ' State and key of row 0 are captured before the upload because AcceptChanges
                ' below resets the row to Unchanged.
                MasterDataState = tbl_MstInstallment_Temp.Rows(0).RowState
                id = tbl_MstInstallment_Temp.Rows(0)("installment_id")


                If Not tbl_MstInstallment_Temp_Changes Is Nothing Then
                    ' GetChanges builds a new table that belongs to no DataSet, so it can be added
                    ' here; the rename gives it the name that the Merge below looks up in
                    ' dsUpload.
                    dsUpload.Tables.Add(tbl_MstInstallment_Temp_Changes)
                    dsUpload.Tables(dsUpload.Tables.Count - 1).TableName = "tbl_MstInstallment_Temp"
                End If

                bolres = wsDataset.uiMstinstallment_Save(dsUpload, id, UserName)

                If Not tbl_MstInstallment_Temp_Changes Is Nothing Then
                    ' The edit table is rebuilt from dsUpload's table of that name and accepted,
                    ' so it holds the saved values as an unchanged row.
                    tbl_MstInstallment_Temp.Clear()
                    tbl_MstInstallment_Temp.Merge(dsUpload.Tables("tbl_MstInstallment_Temp"))
                    tbl_MstInstallment_Temp.AcceptChanges()

                End If

                ' A new record is appended to the list by Merge; an edited one first has its old
                ' list row removed through DefaultView at the currency manager's position, and the
                ' saved row is then merged in. Either way the list position is then moved to the
                ' end.
                If MasterDataState = DataRowState.Added Then
                    tbl_MstInstallment.Merge(tbl_MstInstallment_Temp)
                    Me.BindingContext(tbl_MstInstallment).Position = Me.BindingContext(tbl_MstInstallment).Count

                ElseIf MasterDataState = DataRowState.Modified Then
                    rowIndex = Me.BindingContext(tbl_MstInstallment).Position
                    tbl_MstInstallment.Rows.Remove(tbl_MstInstallment.DefaultView(rowIndex).Row)
                    tbl_MstInstallment.Merge(tbl_MstInstallment_Temp)
                    Me.BindingContext(tbl_MstInstallment).Position = Me.BindingContext(tbl_MstInstallment).Count

                End If
                result = FormSaveResult.SaveSuccess


                MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)


            Catch ex As Exception
                ' Any exception, from the service call or from the local merge, becomes SaveError;
                ' if the service call itself threw, the edit table still holds its pending
                ' changes.
                result = FormSaveResult.SaveError
                MessageBox.Show("Data Cannot Be Saved" & vbCrLf & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)

            Finally

            End Try
        Else

            result = FormSaveResult.Nochanges
            MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

        ' Raised on every path; when nothing had changed, id is still the blank Object created
        ' above.
        RaiseEvent FormAfterSave(id, result)
        Me.Cursor = Cursors.Arrow
        Return result <> FormSaveResult.SaveError
    End Function

    ''' <summary>
    ''' Builds stored-procedure insert and update commands that join the caller's transaction, then
    ''' runs da.Update over objTbl, which issues the insert command for Added rows and the update
    ''' command for Modified rows; parameters take their values from objTbl columns by SourceColumn.
    ''' No DeleteCommand is set, so a table holding Deleted rows makes Update throw. On success the
    ''' key of row 0 is passed back through installment_id and the edit table is replaced with
    ''' objTbl. Errors are rethrown as a plain Exception naming this method.
    ''' </summary>
    Private Function uiMstSection_SaveMaster(ByRef dbConn As OleDbConnection, ByRef dbTrans As OleDbTransaction, ByRef installment_id As Object, ByVal objTbl As DataTable, ByVal MasterDataState As DataRowState) As Boolean

        Dim Insert As New OleDbCommand("gcMstSection_Insert", dbConn)
        Insert.CommandType = CommandType.StoredProcedure
        Insert.Parameters.Add(New OleDbParameter("@installment_id", OleDbType.VarWChar, 100, "koperasi_id"))
        Insert.Parameters.Add(New OleDbParameter("@Section_name", OleDbType.VarWChar, 50, "Section_name"))
        Insert.Parameters.Add(New OleDbParameter("@Section_description", OleDbType.VarWChar, 200, "Section_description"))
        Insert.Parameters.Add(New OleDbParameter("@Section_isdisabled", OleDbType.Boolean, 1, "Section_isdisabled"))
        Insert.Parameters.Add(New OleDbParameter("@Section_isgroup", OleDbType.Boolean, 1, "Section_isgroup"))
        Insert.Parameters.Add(New OleDbParameter("@Section_createby", OleDbType.VarWChar, 100, "Section_createby"))
        Insert.Parameters.Add(New OleDbParameter("@Section_createdate", OleDbType.DBTimeStamp, 8, "Section_createdate"))
        Insert.Parameters.Add(New OleDbParameter("@Section_modifyby", OleDbType.VarWChar, 100, "Section_modifyby"))
        Insert.Parameters.Add(New OleDbParameter("@Section_modifydate", OleDbType.DBTimeStamp, 8, "Section_modifydate"))
        Insert.Parameters.Add(New OleDbParameter("@company_id", OleDbType.VarWChar, 100, "company_id"))

        Dim Update As New OleDbCommand("gcMstSection_Update", dbConn)
        Update.CommandType = CommandType.StoredProcedure
        Update.Parameters.Add(New OleDbParameter("@koperasi_id", OleDbType.VarWChar, 100, "koperasi_id"))
        Update.Parameters.Add(New OleDbParameter("@Section_name", OleDbType.VarWChar, 50, "Section_name"))
        Update.Parameters.Add(New OleDbParameter("@Section_description", OleDbType.VarWChar, 200, "Section_description"))
        Update.Parameters.Add(New OleDbParameter("@Section_isdisabled", OleDbType.Boolean, 1, "Section_isdisabled"))
        Update.Parameters.Add(New OleDbParameter("@Section_isgroup", OleDbType.Boolean, 1, "Section_isgroup"))
        Update.Parameters.Add(New OleDbParameter("@Section_createby", OleDbType.VarWChar, 100, "Section_createby"))
        Update.Parameters.Add(New OleDbParameter("@Section_createdate", OleDbType.DBTimeStamp, 8, "Section_createdate"))
        Update.Parameters.Add(New OleDbParameter("@Section_modifyby", OleDbType.VarWChar, 100, "Section_modifyby"))
        Update.Parameters.Add(New OleDbParameter("@Section_modifydate", OleDbType.DBTimeStamp, 8, "Section_modifydate"))
        Update.Parameters.Add(New OleDbParameter("@company_id", OleDbType.VarWChar, 100, "company_id"))


        ' Both commands join dbTrans, which the caller commits or rolls back.
        Insert.Transaction = dbTrans
        Update.Transaction = dbTrans

        Dim da As New OleDbDataAdapter
        da.UpdateCommand = Update
        da.InsertCommand = Insert
        Try

            da.Update(objTbl)
            installment_id = objTbl.Rows(0)("installment_id")

            tbl_MstInstallment_Temp.Clear()
            tbl_MstInstallment_Temp.Merge(objTbl)

        Catch ex As OleDbException
            Throw New Exception("Error Saving Data at Me.uiMstSection_SaveMaster(tbl_MstInstallment_Temp_Changes)" & vbCrLf & "OLE DB Error: " & ex.Message)
        Catch ex As Exception
            Throw New Exception("Error Saving Data at Me.uiMstSection_SaveMaster(tbl_MstInstallment_Temp_Changes)" & vbCrLf & ex.Message)

        End Try
        Return True
    End Function

    Private Function uiMstSection_Print() As Boolean

    End Function

    ''' <summary>
    '''uiMstSection_Delete
    ''' </summary>
    ''' <remarks></remarks>
    Private Function uiMstSection_Delete() As Boolean
        ' The before and after delete events wrap the whole operation and are raised even when no
        ' row is selected or the user answers No.
        Dim boolres As Boolean
        Dim id As Object
        Dim result As String = ""
        id = New Object
        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeDelete(id)
        Me.Cursor = Cursors.WaitCursor

        ' With no current grid row nothing is deleted.
        If Not DgvMstInstallment.CurrentRow Is Nothing Then

            result = MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If result = MsgBoxResult.Yes Then
                uiMstSection_DeleteRow(DgvMstInstallment.CurrentRow.Index)
            End If

        End If

        RaiseEvent FormAfterDelete(id)
        Me.Cursor = Cursors.Arrow
    End Function

    ''' <summary>
    ''' Deletes the record on the server first; only when that call returns is the row removed from
    ''' tbl_MstInstallment and a neighbouring record opened in the edit table. A service error is
    ''' shown and the list is left as it was.
    ''' </summary>
    Private Function uiMstSection_DeleteRow(ByVal rowIndex As Integer) As Boolean

        Dim id As String
        ' rowIndex is used both as a grid row index and on tbl_MstInstallment's view, which the
        ' grid shows in its own order, so a sorted grid removes the right row.
        id = DgvMstInstallment.Rows(rowIndex).Cells("installment_id").Value
        Dim newRowIndex As Integer


        Try
            wsDataset.uiMstinstallment_DeleteRow(id)

            ' Deleting row 0 of 5 opens row 1 before removal, and that row becomes row 0
            ' afterwards; deleting the last row, index 4, opens row 3; deleting a middle row such
            ' as 2 removes it first, so index 2 then holds the former row 3, which is opened.
            If DgvMstInstallment.Rows.Count > 1 Then
                If rowIndex = 0 Then
                    'First Row
                    newRowIndex = rowIndex + 1
                    uiMstSection_OpenRow(newRowIndex)
                    tbl_MstInstallment.Rows.Remove(tbl_MstInstallment.DefaultView(rowIndex).Row)

                ElseIf rowIndex = (DgvMstInstallment.Rows.Count - 1) Then
                    newRowIndex = rowIndex - 1
                    uiMstSection_OpenRow(newRowIndex)
                    tbl_MstInstallment.Rows.Remove(tbl_MstInstallment.DefaultView(rowIndex).Row)


                Else
                    tbl_MstInstallment.Rows.Remove(tbl_MstInstallment.DefaultView(rowIndex).Row)
                    uiMstSection_OpenRow(rowIndex)


                End If

            Else
                ' Deleting the only row leaves the edit table empty.
                tbl_MstInstallment_Temp.Clear()
                tbl_MstInstallment.Rows.Remove(tbl_MstInstallment.DefaultView(rowIndex).Row)

            End If


        Catch ex As OleDbException
            MessageBox.Show(ex.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally

        End Try

    End Function

    ''' <summary>
    ''' Reads the key from the given grid row and loads that record into the edit table while the
    ''' loading form is shown; a failure is reported in a message box and the method still returns
    ''' True.
    ''' </summary>
    Private Function uiMstSection_OpenRow(ByVal rowIndex As Integer) As Boolean

        Dim dbConn As New OleDbConnection(DSN)
        Dim id As String = DgvMstInstallment.Rows(rowIndex).Cells("installment_id").Value

        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeOpenRow(id)

        fLoadingIndicator.Show()
        Try

            uiMstSection_OpenRowMaster(id, dbConn)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Master Installment: uiMstSection_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            fLoadingIndicator.Hide()
        End Try
        RaiseEvent FormAfterOpenRow(id)
        Me.Cursor = Cursors.Arrow
        Return True

    End Function

    ''' <summary>
    ''' Starts clsThread_OpenRowinstallment on a new thread with the key, a fresh DataSet and the
    ''' service, proxy and user settings, then waits. finish is reset here and set elsewhere only by
    ''' receiveThread, so the wait ends only once receiveThread is called with mfinish True.
    ''' </summary>
    Private Function uiMstSection_OpenRowMaster(ByVal id As String, ByVal dbConn As OleDbConnection) As Boolean
        mdataset = New DataSet
        finish = False
        objThreadClass = New clsThread_OpenRowinstallment(id, mdataset, ServiceUrl, Me, proxy, proxyip, proxyport, UserName, UserPassword)
        objNewThread = New System.Threading.Thread(AddressOf objThreadClass.StartThreadOpenRowMaster)
        objNewThread.Start()
        ' DoEvents keeps the form painting and handling input during the wait, and the 10 ms sleep
        ' stops the loop from spinning the CPU.
        While Not finish
            Application.DoEvents()
            System.Threading.Thread.Sleep(10)
        End While
        ' worker, as last passed to receiveThread, tells whether the fetch succeeded; False
        ' becomes an exception that OpenRow reports.
        If Not worker Then
            Throw New Exception("Cannot open record " & id)
        End If
        ' The fetched table replaces the edit table and is accepted, so the opened record has no
        ' pending changes; its size becomes the baseline ConfirmSaveBeforeMove compares against.
        tbl_MstInstallment_Temp.Clear()
        tbl_MstInstallment_Temp.Merge(mdataset.Tables("tbl_MstInstallment_Temp"))
        tbl_MstInstallment_Temp.AcceptChanges()
        tbl_MstInstallment_Temp_Size = clsUtil.GetDataTableSize(tbl_MstInstallment_Temp)
        Return True
    End Function

    Private Function uiMstSection_RowDetilAdd() As Boolean


    End Function

    Private Function uiMstSection_RowDetilDelete() As Boolean


    End Function

    ''' <summary>
    ''' Selects the first grid row. The save prompt is shown only on the Data tab and only while
    ''' DATA_ISLOCKED is False; on the List tab the move is free. A False answer from the prompt
    ''' leaves the selection where it is. The move makes column 1, the Name column, the current
    ''' cell, and RefreshPosition reloads the record when the Data tab is showing.
    ''' </summary>
    Private Function uiMstSection_First() As Boolean

        Dim msg As String
        Dim tabIdx As Integer
        Dim boolres As Boolean

        msg = "Data has been changed. " & vbCrLf & "Save data changes before move to first record ?"
        tabIdx = ftabMain.SelectedIndex

        If DgvMstInstallment.Rows.Count > 0 Then
            If tabIdx = 1 Then
                If DATA_ISLOCKED Then
                    boolres = True

                Else
                    boolres = uiMstSection_ConfirmSaveBeforeMove(msg)

                End If

            Else
                boolres = True

            End If

            If boolres Then
                DgvMstInstallment.CurrentCell = DgvMstInstallment(1, 0)
                uiMstSection_RefreshPosition()
            End If

        End If


    End Function

    ''' <summary>
    ''' Same prompt rules as First; when the current row is already row 0 nothing moves and no
    ''' record is reopened.
    ''' </summary>
    Private Function uiMstSection_Prev() As Boolean

        Dim msg As String
        Dim tabIdx As Integer
        Dim boolres As Boolean

        msg = "Data has been changed. " & vbCrLf & "Save data changes before move to previous record ?"
        tabIdx = ftabMain.SelectedIndex

        If DgvMstInstallment.Rows.Count > 0 Then
            If tabIdx = 1 Then
                If DATA_ISLOCKED Then
                    boolres = True

                Else
                    boolres = uiMstSection_ConfirmSaveBeforeMove(msg)

                End If

            Else
                boolres = True

            End If

            If boolres Then
                If DgvMstInstallment.CurrentCell.RowIndex > 0 Then
                    DgvMstInstallment.CurrentCell = DgvMstInstallment(1, DgvMstInstallment.CurrentCell.RowIndex - 1)
                    uiMstSection_RefreshPosition()
                End If

            End If
        End If

    End Function

    ''' <summary>
    ''' Same rules as Prev, but it stops at the last row, index Rows.Count - 1.
    ''' </summary>
    Private Function uiMstSection_Next() As Boolean

        Dim msg As String
        Dim tabIdx As Integer
        Dim boolres As Boolean

        msg = "Data has been changed. " & vbCrLf & "Save data changes before move to next record ?"
        tabIdx = ftabMain.SelectedIndex

        If DgvMstInstallment.Rows.Count > 0 Then
            If tabIdx = 1 Then
                If DATA_ISLOCKED Then
                    boolres = True

                Else
                    boolres = uiMstSection_ConfirmSaveBeforeMove(msg)

                End If

            Else
                boolres = True

            End If

            If boolres Then
                If DgvMstInstallment.CurrentCell.RowIndex < DgvMstInstallment.Rows.Count - 1 Then
                    DgvMstInstallment.CurrentCell = DgvMstInstallment(1, DgvMstInstallment.CurrentCell.RowIndex + 1)
                    uiMstSection_RefreshPosition()
                End If

            End If
        End If

    End Function

    ''' <summary>
    ''' Same prompt rules, then jumps to row Rows.Count - 1; with 5 rows that is index 4.
    ''' </summary>
    Private Function uiMstSection_Last() As Boolean

        Dim msg As String
        Dim tabIdx As Integer
        Dim boolres As Boolean

        msg = "Data has been changed. " & vbCrLf & "Save data changes before move to next record ?"
        tabIdx = ftabMain.SelectedIndex

        If DgvMstInstallment.Rows.Count > 0 Then
            If tabIdx = 1 Then
                If DATA_ISLOCKED Then
                    boolres = True

                Else
                    boolres = uiMstSection_ConfirmSaveBeforeMove(msg)

                End If

            Else
                boolres = True

            End If

            If boolres Then
                DgvMstInstallment.CurrentCell = DgvMstInstallment(1, DgvMstInstallment.Rows.Count - 1)
                uiMstSection_RefreshPosition()
            End If

        End If
    End Function

    ''' <summary>
    ''' Reopens the grid's current row into the edit table only on the Data tab; on the List tab the
    ''' record is loaded later, when the Data tab is entered.
    ''' </summary>
    Private Function uiMstSection_RefreshPosition() As Boolean
        Dim tabIdx As Integer

        tabIdx = ftabMain.SelectedIndex

        If tabIdx = 1 Then
            uiMstSection_OpenRow(DgvMstInstallment.CurrentRow.Index)
        End If
    End Function

    ''' <summary>
    ''' uiMstSection_ConfirmSaveBeforeMove
    ''' </summary>
    ''' <param name="Message">string :Dialog message</param>
    ''' <returns>Boolean</returns>
    ''' <remarks></remarks>
    Private Function uiMstSection_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean

        ' Returns True when the caller may leave the record and False when it must stay.
        Dim dbConn As New OleDbConnection(DSN)
        Dim dbTrans As OleDbTransaction
        Dim r As Integer = 0
        Dim rowIndex As Integer
        Dim result As FormSaveResult
        Dim id As Object = New Object
        Dim MasterDataState As DataRowState
        Dim Cancel As Boolean = True
        Dim bolres As Boolean
        Dim Changed As Boolean = False
        Dim tbl_MstInstallment_Temp_Changes As DataTable

        ' Commits pending control edits so both the size comparison and GetChanges see them.
        Me.BindingContext(tbl_MstInstallment_Temp).EndCurrentEdit()

        ' When clsUtil.GetDataTableSize gives the same value as the one recorded in
        ' uiMstSection_NewData and no row is modified, the record counts as unchanged. In that
        ' case the method returns without asking.
        If clsUtil.GetDataTableSize(tbl_MstInstallment_Temp) = tbl_MstInstallment_Temp_Size And tbl_MstInstallment_Temp.GetChanges(DataRowState.Modified) Is Nothing Then
            Changed = False
            Return True
        Else
            Changed = True
        End If

        If DgvMstInstallment.CurrentCell Is Nothing And Changed = False Then
            'DO NOTHING 
        Else
            Me.BindingContext(tbl_MstInstallment_Temp).EndCurrentEdit()
            tbl_MstInstallment_Temp_Changes = tbl_MstInstallment_Temp.GetChanges

            ' Any pending change, including a new record that has been typed into, brings up the
            ' three-way prompt.
            If Not tbl_MstInstallment_Temp_Changes Is Nothing Or Not tbl_MstInstallment_Temp_Changes Is Nothing Then
                ' Yes saves through uiMstSection_Save, as btnSave does.
                ' No moves on without saving. Cancel keeps the user on the record.
                Dim saveconfirm As DialogResult = MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

                Select Case saveconfirm
                    Case DialogResult.Yes
                        ' Takes Save's result, so a failed save keeps the user on the record,
                        ' while SaveSuccess or Nochanges lets the move go ahead.
                        Cancel = uiMstSection_Save()

                    Case DialogResult.No
                        Cancel = True

                    Case DialogResult.Cancel
                        Cancel = False
                        Exit Select

                End Select
            Else
                Cancel = True
            End If
        End If

        Return Cancel
    End Function

    ''' <summary>
    ''' Returns True when the record fails validation: an empty name sets the error icon on
    ''' obj_Installment_name and the Catch shows the message. When the name is filled the icon is
    ''' cleared and the function ends without a Return, giving False, so btnSave_Click goes on to
    ''' save.
    ''' </summary>
    Private Function uiMstSection_FormError() As Boolean
        Try
            Dim msgerror As String = ""
            Dim isError As Boolean = False

            If obj_Installment_name.Text = "" Then
                msgerror = "Section Name Can't be Empty!!!"
                objFormError.SetError(obj_Installment_name, msgerror)
                Throw New Exception(msgerror)
            End If
            objFormError.SetError(obj_Installment_name, "")



        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return True

        End Try
    End Function

#End Region
#Region "Events Designer"
    ''' <summary>
    ''' Insert Event section form
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub uiMstSection_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' When a Browser is present, reads PROGID, session, channel and the channel flags from
        ' Parameter; otherwise the field defaults stay, such as channel "BR".
        Dim inParam As New Collection

        objFormError.Clear()
        If Not Browser Is Nothing Then
            inParam = GetParameterCollection(Parameter)
            _PROGID = GetValueFromParameter(inParam, "PROGID")
            _SESSIONID = GetValueFromParameter(inParam, "SESSIONID")
            _CHANNEL = GetValueFromParameter(inParam, "CHANNEL")
            _CHANNEL_CANBE_CHANGED = GetBolValueFromParameter(inParam, "CHANNEL_CANBE_CHANGED")
            _CHANNEL_CANBE_BROWSED = GetBolValueFromParameter(inParam, "CHANNEL_CANBE_BROWSED")

        End If

        DgvMstInstallment.DataSource = tbl_MstInstallment
        ' Program settings and the company combo load only when running as the host's MainControl
        ' or outside TransBrowser; the same condition guards reading the page size below.
        If (Not Browser Is Nothing And Me.Name = "MainControl") Or (Browser Is Nothing And Application.ProductName <> "TransBrowser") Then
            'SET PROGID SETTINGS
            MergeProgramSetting(_PROGID)

            'FILL COMBO CORPORATION
            DataFillFromCache(tbl_Mstkoperasi_company, "gc_MstCompany_SelectComboDefault", "", "")
        End If

        ' Points the proxy at the configured service before any Save or Delete call.
        wsDataset.Url = ServiceUrl
        FormatToolbarList()

        If (Not Browser Is Nothing And Me.Name = "MainControl") Or (Browser Is Nothing And Application.ProductName <> "TransBrowser") Then
            'fill page
            Page = GetSetting("page")
        End If


        ' Without the page setting, Page keeps its Integer default of 0, and Retrieve then exits
        ' at its page-size check.
        bnrow.Text = Page

        InitLayoutUI()

        'Binding
        BindingStop()
        BindingStart()

        'Toolbar button availability
        tbtnSave.Enabled = False
        ' Starts in the List-tab state: Save and Delete stay off until the Data tab is entered.
        tbtnDel.Enabled = False
        tbtnLoad.Enabled = True
        tbtnRowAdd.Enabled = False
        tbtnRowDel.Enabled = False
        tbtnQuery.Enabled = True
        ' The search channel controls follow the two flags read from the parameters, both False by
        ' default.
        chkSearchChannel.Enabled = _CHANNEL_CANBE_CHANGED
        cboSearchChannel.Enabled = _CHANNEL_CANBE_BROWSED
    End Sub

    ''' <summary>
    ''' Save and Delete are enabled only on the Data tab, Load and Query only on the List tab.
    ''' Entering the Data tab opens the grid's current row, or creates a blank record when the grid
    ''' has no current row, as after an empty search.
    ''' </summary>
    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged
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
                If Not DgvMstInstallment.CurrentRow Is Nothing Then

                    uiMstSection_OpenRow(DgvMstInstallment.CurrentRow.Index)

                Else
                    uiMstSection_NewData()
                End If
            Case Else

        End Select
    End Sub

    ''' <summary>
    ''' The save prompt runs when SelectedIndex is 0; a False answer, which the prompt gives for
    ''' Cancel or a failed save, sets e.Cancel so the tab does not change.
    ''' </summary>
    Private Sub ftabMain_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles ftabMain.Selecting
        Select Case ftabMain.SelectedIndex
            Case 0
                Dim msg = "Data has been changed. " & vbCrLf & "Save data changes ?"
                Dim cancel As Boolean = uiMstSection_ConfirmSaveBeforeMove(msg)

                If cancel = False Then
                    e.Cancel = True
                End If

            Case 1


        End Select
    End Sub

    Private Sub DgvMstArea_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstInstallment.CellDoubleClick
        ' Header cells report index -1, so double-clicking a column or row header opens nothing.
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then Exit Sub

        If Not DgvMstInstallment.CurrentRow Is Nothing Then
            ' Selecting the Data tab fires ftabMain_SelectedIndexChanged, which opens the current
            ' row.
            ftabMain.SelectedIndex = 1
        End If


    End Sub

#End Region
#Region "New method"
    'START STEP 1 ---------------------------------------

    Public Sub New()

        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub

    'END STEP 1 ---------------------------------------

#Region "csg"
    ''' <summary>
    ''' Stores the fetched DataSet and both flags; setting finish to True is what ends the wait loop
    ''' in uiMstSection_OpenRowMaster.
    ''' </summary>
    Public Sub receiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        mdataset = mds
        finish = mfinish
        worker = mworker
    End Sub
    Dim objThreadClass As clsThread_OpenRowinstallment
    Dim objNewThread As System.Threading.Thread
    Dim mdataset As DataSet
    ''' <summary>
    ''' worker starts True and finish False; OpenRowMaster resets finish before each fetch.
    ''' </summary>
    Dim worker As Boolean = True
    Dim finish As Boolean = False
#End Region

#End Region

#Region "PropertiParameter"


    Private _PROGID As String = ""
    Private _SESSIONID As String = ""
    ''' <summary>
    ''' Channel passed to DataFillPage; it stays "BR" unless the host parameters supply another.
    ''' </summary>
    Private _CHANNEL As String = "BR"
    Private _CHANNEL_CANBE_CHANGED As Boolean = False
    Private _CHANNEL_CANBE_BROWSED As Boolean = False
#End Region

#Region "PropertiParameter"

    ''' <summary>
    ''' Rows per page, not the page number, which is kept in bnpage.
    ''' </summary>
    Friend Page As Integer

    ''' <summary>
    ''' Enables the pager arrows from the current page and the total: on page 3 of 3 Next and Last
    ''' are off and Previous and First on, and on page 1 of 3 it is the reverse. A page number of 0
    ''' is first shown as 1.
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
    ''' The arrow is disabled while the page loads, so a second click cannot start another fetch;
    ''' the Finally block re-enables it even after Exit Sub or an error, which is swallowed here.
    ''' </summary>
    Private Sub bnMoveNextItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveNextItem.Click
        bnMoveNextItem.Enabled = False
        Try
            ' Stops at the last page, so page 3 of 3 does not advance.
            If CType(bnpage.Text, Integer) >= CType(bntotalPages.Text, Integer) Then
                Exit Sub

            End If
            bnpage.Text = CType(bnpage.Text, Integer) + 1
            uiMstSection_Retrieve()

        Catch ex As Exception

        Finally
            bnMoveNextItem.Enabled = True
        End Try
    End Sub

    Private Sub bnMovePreviousItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMovePreviousItem.Click
        bnMovePreviousItem.Enabled = False
        Try
            ' Page 1 is the lower bound.
            If CInt(bnpage.Text) <= 1 Then
                Exit Sub
            End If
            bnpage.Text = CType(bnpage.Text, Integer) - 1
            uiMstSection_Retrieve()

        Catch ex As Exception

        Finally
            bnMovePreviousItem.Enabled = True
        End Try
    End Sub

    Private Sub bnMoveLastItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveLastItem.Click
        bnMoveLastItem.Enabled = False
        Try
            ' Jumps to the page count shown in bntotalPages.
            bnpage.Text = CType(bntotalPages.Text, Integer)
            uiMstSection_Retrieve()
        Catch ex As Exception

        Finally
            bnMoveLastItem.Enabled = True
        End Try
    End Sub

    Private Sub bnMoveFirstItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveFirstItem.Click
        bnMoveFirstItem.Enabled = False
        Try
            bnpage.Text = 1
            uiMstSection_Retrieve()

        Catch ex As Exception

        Finally
            bnMoveFirstItem.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the current page with the current filter.
    ''' </summary>
    Private Sub bnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnRefresh.Click
        uiMstSection_Retrieve()

    End Sub

    Private Sub cboNik_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
#End Region

End Class
