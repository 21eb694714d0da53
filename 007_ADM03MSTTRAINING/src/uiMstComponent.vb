' Maintains component master records: the first tab holds a paged, read-only list and the second
' tab holds an editor for one record. Retrieval builds a filter from the search controls and loads
' one page into tbl_MstComponent through DataFillPage. Opening a row fills tbl_MstComponent_Temp
' through the gcMstComponent_Select stored procedure, then rebinds the editor controls to that
' table. The toolbar save sends the changes to the web service, while the save offered by the move
' prompt writes them through an OleDbDataAdapter inside a transaction; both then merge the saved
' row back into the list table. New, record moves and tab changes can first call
' uiMstComponent_ConfirmSaveBeforeMove, depending on the tab and DATA_ISLOCKED.
Imports System.Data.OleDb
Imports ADM03MSTTRAINING.wsHRMS
Public Class uiMstComponent
    Inherits uiBase
    ''' <summary>
    ''' Caption for every message box this screen shows.
    ''' </summary>
    Const mUiName As String = "Master Component"
    Const SHOW_SAVE_CONFIRMATION As Boolean = True

#Region " user Event "
    ''' <summary>
    ''' Private events raised around open, save, new and delete. The id arguments are ByRef, so a
    ''' handler can change the key value the raising method holds afterwards.
    ''' </summary>
    Private Event FormBeforeOpenRow(ByRef id As Object)
    Private Event FormAfterOpenRow(ByRef id As Object)
    Private Event FormBeforeSave(ByRef id As Object)
    Private Event FormAfterSave(ByRef id As Object, ByVal result As FormSaveResult)
    Private Event FormBeforeNew()
    Private Event FormBeforeDelete(ByRef id As Object)
    Private Event FormAfterDelete(ByRef id As Object)
#End Region

#Region " Private Mode Attribute "
    ''' <summary>
    ''' Kept in step with the search panel's visibility by btnQuery_Click.
    ''' </summary>
    Private FILTER_QUERY_MODE As Boolean
    ''' <summary>
    ''' When True, record moves on the editor tab skip the save-before-move prompt and go ahead
    ''' directly.
    ''' </summary>
    Private DATA_ISLOCKED As Boolean
    Private objFormError As New ErrorProvider
    ''' <summary>
    ''' Size snapshot of tbl_MstComponent_Temp, taken right after a blank record is created or a
    ''' record is loaded. uiMstComponent_ConfirmSaveBeforeMove compares the table's current size
    ''' with it to detect edits.
    ''' </summary>
    Private tbl_MstComponent_Temp_Size As Long
    Private tbl_MstComponentdetail_Size As Long
    ''' <summary>
    ''' tbl_MstComponent holds the current list page and is the list grid's DataSource.
    ''' tbl_MstComponent_Temp holds the single record bound to the editor. Both come from the same
    ''' factory, so merging rows from one into the other matches column for column.
    ''' </summary>
    Private tbl_MstComponent As DataTable = clsDataset.CreateTblMstComponent
    Private tbl_MstComponent_Temp As DataTable = clsDataset.CreateTblMstComponent
#End Region

#Region " Instance Variable: Websevice "
    ''' <summary>
    ''' Web service proxy used by the toolbar save and by delete. Its Url is assigned from
    ''' ServiceUrl in the Load handler, before any call is made.
    ''' </summary>
    Friend wsDataset As New wsHRMS.wsHRMS02
#End Region

#Region " Instance Variable "
    ''' <summary>
    ''' Shown while a row is being opened and hidden in that method's Finally block.
    ''' </summary>
    Public WithEvents fLoadingIndicator As New frmLoading
    ''' <summary>
    ''' Rows per page. It is read from settings on load and from bnrow on each retrieval, and it is
    ''' also the divisor for the total page count.
    ''' </summary>
    Friend Page As Integer
    Private bolcancelnewdialog As Boolean = True
    Private bolconfirmsavebeforemove As Boolean = True
#End Region

#Region " Buttton Command "
    ''' <summary>
    ''' Toggles the search panel and keeps FILTER_QUERY_MODE and the toolbar button's check state
    ''' matching the panel's visibility.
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
    ''' <summary>
    ''' From the list tab, this switches to the editor tab, which raises SelectedIndexChanged and
    ''' opens a row or a blank record; a new blank record is then created in any case. From the
    ''' editor tab, pending edits must be confirmed first.
    ''' </summary>
    Public Overrides Function btnNew_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        ' The line continuation makes this a single If/Else. When the prompt returns False (Cancel
        ' or a failed save), the cursor is restored and the function exits with its default False,
        ' so no new record is made and the base handler is not called.
        If ftabMain.SelectedIndex = 0 Then ftabMain.SelectedIndex = 1 _
        Else If Not uiMstComponent_ConfirmSaveBeforeMove("Data has been changed. " & vbCrLf & "Save data changes ?") Then Me.Cursor = Cursors.Arrow : Exit Function
        uiMstComponent_NewData()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNew_Click()
    End Function
    ''' <summary>
    ''' Reloads the list page using the current page number, page size and search filter.
    ''' </summary>
    Public Overrides Function btnLoad_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstComponent_Retrieve()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLoad_Click()
    End Function
    Public Overrides Function btnSave_Click() As Boolean
        ' A True result from validation stops the save here, before the cursor changes or the base
        ' handler runs.
        If uiMstComponent_FormError() Then Return True
        Me.Cursor = Cursors.WaitCursor
        uiMstComponent_Save()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnSave_Click()
    End Function
    Public Overrides Function btnPrint_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstComponent_Print()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrint_Click()
    End Function
    Public Overrides Function btnDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstComponent_Delete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnDel_Click()
    End Function

    ''' <summary>
    ''' The row add and row delete handlers return the result of the base btnFirst_Click, not their
    ''' own base handlers.
    ''' </summary>
    Public Overrides Function btnRowAdd_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstComponent_RowDetilAdd()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function
    Public Overrides Function btnRowDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstComponent_RowDetilDelete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function
    ''' <summary>
    ''' The First, Prev, Next and Last handlers wrap the matching navigation methods. Each of those
    ''' methods decides on its own whether to prompt for a save.
    ''' </summary>
    Public Overrides Function btnFirst_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstComponent_First()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function
    Public Overrides Function btnPrev_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstComponent_Prev()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrev_Click()
    End Function
    Public Overrides Function btnNext_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstComponent_Next()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNext_Click()
    End Function
    Public Overrides Function btnLast_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstComponent_Last()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLast_Click()
    End Function

    ''' <summary>
    ''' Rebuilds the list grid's columns by hand. Each DataPropertyName matches a column of
    ''' tbl_MstComponent, and AutoGenerateColumns is set to False, so columns outside this set stay
    ''' hidden.
    ''' </summary>
    Private Function FormatDgvMstComponent(ByRef objDgv As DataGridView) As Boolean
        Dim objCol As DataGridViewCheckBoxColumn

        CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "component_isplus", "component_isplus", "component_isplus", 100)
        objDgv.Columns.Clear()
        objDgv.Columns.AddRange( _
                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "component_id", "ID", "component_id", 100), _
                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "component_name", "Component", "component_name", 100), _
                CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "component_istax", "Tax", "component_istax", 100), _
                CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "component_isplus", "Plus", "component_isplus", 100), _
                CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "component_istemp", "Temp", "component_istemp", 100), _
                CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "component_isfix", "Fix", "component_isfix", 100), _
                CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "component_isjamsostek", "Jamsostek", "component_isjamsostek", 100), _
                CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "component_isovertime", "Over Time", "component_isovertime", 100), _
                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "component_createby", "CreateBy", "component_createby", 100), _
                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "component_createdate", "CreateDate", "component_createdate", 100), _
                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "component_modifyby", "ModifyBy", "component_modifyby", 100), _
                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "component_modifydate", "ModifyDate", "component_modifydate", 100) _
            )
        ' The grid is only for choosing a record. All editing happens through the bound controls
        ' on the second tab.
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False
        objDgv.AutoGenerateColumns = False
        objDgv.ReadOnly = True
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
    End Function
    ''' <summary>
    ''' Anchors both tab controls on all four sides so they resize with the form. Each += adds one
    ''' distinct AnchorStyles flag: Bottom 2, Top 1, Right 8 and Left 4 add up to 15, which is the
    ''' same as combining the four with Or. Adding a flag twice would produce the wrong value.
    ''' </summary>
    Private Function InitLayoutUI() As Boolean
        ftabMain.Anchor = AnchorStyles.Bottom
        ftabMain.Anchor += AnchorStyles.Top
        ftabMain.Anchor += AnchorStyles.Right
        ftabMain.Anchor += AnchorStyles.Left

        ftabDataDetil.Anchor = AnchorStyles.Bottom
        ftabDataDetil.Anchor += AnchorStyles.Top
        ftabDataDetil.Anchor += AnchorStyles.Right
        ftabDataDetil.Anchor += AnchorStyles.Left

        ftabMain.TabPages(1).BackColor = Color.Gainsboro
        ' The search panel is docked above the main panel, which fills the remaining space. The
        ' search panel starts hidden until Query is pressed.
        PnlDfSearch.Dock = DockStyle.Top
        PnlDfSearch.Visible = False
        PnlDfMain.Dock = DockStyle.Fill
        DgvMstComponent.Dock = DockStyle.Fill
        FormatDgvMstComponent(DgvMstComponent)

        tbtnRowAdd.Visible = True
        tbtnRowDel.Visible = True
        ToolStripSeparator4.Visible = True
    End Function
    ''' <summary>
    ''' Removes every editor binding. This lets tbl_MstComponent_Temp be refilled without the
    ''' controls tracking rows that are half loaded. It must also run before BindingStart, because
    ''' binding the same control property a second time throws.
    ''' </summary>
    Private Function BindingStop() As Boolean
        obj_Component_id.DataBindings.Clear()
        obj_Component_name.DataBindings.Clear()
        obj_Component_istax.DataBindings.Clear()
        obj_Component_isplus.DataBindings.Clear()
        obj_Component_istemp.DataBindings.Clear()
        obj_Component_isfix.DataBindings.Clear()
        obj_Component_isjamsostek.DataBindings.Clear()
        obj_Component_isovertime.DataBindings.Clear()
        obj_Component_Createby.DataBindings.Clear()
        obj_Component_Createdate.DataBindings.Clear()
        obj_Component_Modifyby.DataBindings.Clear()
        obj_Component_Modifydate.DataBindings.Clear()
        Return True
    End Function
    ''' <summary>
    ''' Binds each editor control to the current row of tbl_MstComponent_Temp through the form's
    ''' BindingContext. Text columns bind to Text and the flag columns bind to Checked.
    ''' </summary>
    Private Function BindingStart() As Boolean
        obj_Component_id.DataBindings.Add(New Binding("Text", tbl_MstComponent_Temp, "component_id"))
        obj_Component_name.DataBindings.Add(New Binding("Text", tbl_MstComponent_Temp, "component_name"))
        obj_Component_istax.DataBindings.Add(New Binding("Checked", tbl_MstComponent_Temp, "component_istax"))
        obj_Component_isplus.DataBindings.Add(New Binding("Checked", tbl_MstComponent_Temp, "component_isplus"))
        obj_Component_istemp.DataBindings.Add(New Binding("Checked", tbl_MstComponent_Temp, "component_istemp"))
        obj_Component_isfix.DataBindings.Add(New Binding("Checked", tbl_MstComponent_Temp, "component_isfix"))
        obj_Component_isjamsostek.DataBindings.Add(New Binding("Checked", tbl_MstComponent_Temp, "component_isjamsostek"))
        obj_Component_isovertime.DataBindings.Add(New Binding("Checked", tbl_MstComponent_Temp, "component_isovertime"))
        obj_Component_Createby.DataBindings.Add(New Binding("Text", tbl_MstComponent_Temp, "Component_createby"))
        obj_Component_Createdate.DataBindings.Add(New Binding("Text", tbl_MstComponent_Temp, "Component_createdate"))
        obj_Component_Modifyby.DataBindings.Add(New Binding("Text", tbl_MstComponent_Temp, "Component_modifyby"))
        obj_Component_Modifydate.DataBindings.Add(New Binding("Text", tbl_MstComponent_Temp, "Component_modifydate"))
        Return True
    End Function
    ''' <summary>
    ''' Starts a blank record in the editor table. The table is cleared, a row is added through the
    ''' currency manager, and that row is committed with the Added state. The size snapshot is taken
    ''' only after the commit, so it describes the untouched blank row.
    ''' </summary>
    Private Function uiMstComponent_NewData() As Boolean
        Dim ErrMsg As String
        RaiseEvent FormBeforeNew()
        tbl_MstComponent_Temp.Clear()
        ' Closes any pending edit on the now-empty table before AddNew creates the new row.
        Me.BindingContext(tbl_MstComponent_Temp).EndCurrentEdit()
        Try
            Me.BindingContext(tbl_MstComponent_Temp).AddNew()
            Me.BindingContext(tbl_MstComponent_Temp).EndCurrentEdit()


            tbl_MstComponent_Temp_Size = clsUtil.GetDataTableSize(tbl_MstComponent_Temp)
        Catch ex As Exception
            MessageBox.Show(ex.Source)
        End Try
    End Function

    ''' <summary>
    ''' Loads one page of the list. The search filter, the page number from bnpage, the page size
    ''' Page and _CHANNEL are passed to DataFillPage, which fills tbl_MstComponent with the
    ''' gcMstComponent_SelectWS query. The total record count comes back in a "rows" column and
    ''' drives the page count shown in bntotalPages.
    ''' </summary>
    Private Function uiMstComponent_Retrieve() As Boolean
        Dim TotalRecord As Integer
        Dim tbl As DataTable
        Dim strSearch As String = ""
        Dim index As Integer = 0
        Dim strTemp As String = ""
        Dim strCategories As String
        Dim strFilterString As String = ""


        ' This is Nothing when no category is selected. In that case no branch below matches and
        ' the filter stays empty.
        strCategories = CType(cboCategories.SelectedItem, String)
        strSearch = strFilterString

        ' The list is cleared before the Try block, so an error or an early exit leaves it empty.
        tbl_MstComponent.Clear()
        Try
            'Retrieve Data
            Page = CInt(bnrow.Text)
            ' A page size of zero or less exits before any fill. If the settings are not loaded,
            ' Page stays 0 and the list stays empty. Non-numeric text in bnrow throws, and the
            ' exception is reported by the Catch below.
            If Page <= 0 Then
                Exit Function
            End If
            ' Only one category can match the selected text, so each branch finds strFilterString
            ' empty and produces a clause of the form " (clause) ". The AND branches would join
            ' clauses if more than one were added.
            If chkCategories.Checked Then
                If strCategories = "ID" Then
                    strTemp = clsUtil.RefParser("component_id", txtSearchID)
                    If strFilterString = "" Then
                        strFilterString = " " & "(" & strTemp & ") " & ""
                    Else
                        strFilterString = strFilterString & " " & "AND" & " " & " " & "(" & strTemp & ") "
                    End If
                End If


                ' DESCRIPTION and NAME build their clauses with RefParserLike, while ID builds its
                ' clause with RefParser.
                If strCategories = "DESCRIPTION" Then
                    strTemp = clsUtil.RefParserLike("component_description", txtSearchID)
                    If strFilterString = "" Then
                        strFilterString = " " & "(" & strTemp & ") " & ""
                    Else
                        strFilterString = strFilterString & " " & "AND" & " " & " " & "(" & strTemp & ") "
                    End If
                End If

                If strCategories = "NAME" Then
                    strTemp = clsUtil.RefParserLike("component_name", txtSearchID)
                    If strFilterString = "" Then
                        strFilterString = " " & "(" & strTemp & ") " & ""
                    Else
                        strFilterString = strFilterString & " " & "AND" & " " & " " & "(" & strTemp & ") "
                    End If
                End If
            End If
            strSearch = strFilterString
            DataFillPage(tbl_MstComponent, "gcMstComponent_SelectWS", strSearch, CInt(bnpage.Text), Page, _CHANNEL)
            ' The total count is read from the first returned row. When the page is empty,
            ' TotalRecord stays 0 and the page count becomes 0.
            If tbl_MstComponent.Rows.Count > 0 Then
                TotalRecord = CInt(tbl_MstComponent.Rows(0)("rows"))
            End If
            DgvMstComponent.DataSource = tbl_MstComponent
            ' Rounds the page count up. For example, 45 records at 20 per page gives 45 Mod 20 =
            ' 5, so Floor(2.25)+1 = 3 pages, while 40 records gives exactly 2. IIf evaluates both
            ' branches, which is safe only because Page > 0 was checked above.
            bntotalPages.Text = IIf(TotalRecord Mod Page > 0, Math.Floor(TotalRecord / Page) + 1, TotalRecord / Page)
            ' Runs after bntotalPages is updated, so the navigation buttons reflect the new page
            ' count.
            FormatToolbarList()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Toolbar save through the web service. The bound edit is committed first and only the changed
    ''' rows are sent. The saved row is then merged back into the editor table and the list, and
    ''' FormAfterSave reports one of three results: SaveSuccess, SaveError or Nochanges.
    ''' </summary>
    Private Function uiMstComponent_Save() As Boolean
        Dim changes As Integer = 0
        Dim msgDialogResult As MessageBoxButtons
        Dim errmessage As String
        Dim retvalue As String
        Dim ds As New DataSet
        Dim dr As DataRowState
        Dim resultSave As FormSaveResult
        Dim saveresult As Boolean
        Dim primary_key As Object = New Object
        Dim tbl_MstComponent_Temp_Changes As DataTable

        Me.Cursor = Cursors.WaitCursor

        RaiseEvent FormBeforeSave(primary_key)

        Me.BindingContext(tbl_MstComponent_Temp).EndCurrentEdit()
        ' GetChanges returns Nothing when no row is Added, Modified or Deleted, which leads to the
        ' "no changes" branch below.
        tbl_MstComponent_Temp_Changes = tbl_MstComponent_Temp.GetChanges

        DgvMstComponentdetail.EndEdit()

        If Not tbl_MstComponent_Temp_Changes Is Nothing Then
            Try
                ' The row state and key are captured before AcceptChanges runs below, because
                ' AcceptChanges sets the state to Unchanged. The captured state decides how the
                ' list is updated.
                dr = tbl_MstComponent_Temp.Rows(0).RowState
                primary_key = tbl_MstComponent_Temp.Rows(0)("component_id")
                'Save Master
                If Not tbl_MstComponent_Temp_Changes Is Nothing Then
                    ds.Tables.Add(tbl_MstComponent_Temp_Changes)
                    ' The table is renamed because the merge below looks it up in ds by this exact
                    ' name.
                    ds.Tables(ds.Tables.Count - 1).TableName = "tbl_MstComponent_Temp"
                End If
                saveresult = wsDataset.uiMstComponent_Save(ds, primary_key, UserName)
                ' A False result from the service is turned into an exception, so it takes the
                ' same Catch path and is reported as SaveError.
                If Not saveresult Then Throw New Exception("Cannot Save Master Data")

                If Not tbl_MstComponent_Temp_Changes Is Nothing Then
                    ' The editor table is replaced with the table held in ds and then accepted, so
                    ' a later GetChanges call on it returns Nothing.
                    tbl_MstComponent_Temp.Clear()
                    tbl_MstComponent_Temp.Merge(ds.Tables("tbl_MstComponent_Temp"))
                    tbl_MstComponent_Temp.AcceptChanges()
                End If

                ' A new record is merged into the list table. Setting Position to Count is clamped
                ' by the currency manager to Count - 1, which selects the last row.
                If dr = DataRowState.Added Then
                    tbl_MstComponent.Merge(tbl_MstComponent_Temp)
                    Me.BindingContext(tbl_MstComponent).Position = Me.BindingContext(tbl_MstComponent).Count
                ElseIf dr = DataRowState.Modified Then
                    Dim pos As Integer
                    pos = Me.BindingContext(tbl_MstComponent).Position
                    tbl_MstComponent.Rows.Remove(tbl_MstComponent.DefaultView(pos).Row)
                    tbl_MstComponent.Merge(tbl_MstComponent_Temp)
                    Me.BindingContext(tbl_MstComponent).Position = Me.BindingContext(tbl_MstComponent).Count
                End If
                resultSave = FormSaveResult.SaveSuccess
                If True Then MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                resultSave = FormSaveResult.SaveError
                MessageBox.Show("Data Cannot Be Saved" & vbCrLf & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
            End Try
        Else
            resultSave = FormSaveResult.Nochanges
            If True Then MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        ' Raised for every outcome, together with the captured key.
        RaiseEvent FormAfterSave(primary_key, resultSave)

        Me.Cursor = Cursors.Arrow
    End Function
    ''' <summary>
    ''' Writes the changed rows directly through OLE DB, inside the caller's connection and
    ''' transaction. adapter.Update runs the insert procedure for Added rows and the update
    ''' procedure for Modified rows. No DeleteCommand is set, so a Deleted row in objTbl makes
    ''' Update throw.
    ''' </summary>
    Private Function uiMstComponent_SaveMaster(ByRef dbConn As OleDbConnection, ByRef dbTrans As OleDbTransaction, ByRef component_id As Object _
                                            , ByVal objTbl As DataTable _
                                            , ByVal MasterDataState As DataRowState) As Boolean


        Dim insertCmd As OleDbCommand = New OleDbCommand("gcMstComponent_Insert", dbConn)
        insertCmd.CommandType = CommandType.StoredProcedure
        ' OLE DB passes stored-procedure parameters by position, so this order must match the
        ' procedure's parameter order. The names only help readability. Each value is taken from
        ' the row column named as its SourceColumn.
        insertCmd.Parameters.Add(New OleDbParameter("@component_id", OleDbType.Integer, 8, "component_id"))
        insertCmd.Parameters.Add(New OleDbParameter("@component_name", OleDbType.VarWChar, 100, "component_name"))
        insertCmd.Parameters.Add(New OleDbParameter("@component_istax", OleDbType.Boolean, 1, "component_istax"))
        insertCmd.Parameters.Add(New OleDbParameter("@component_isplus", OleDbType.Boolean, 1, "component_isplus"))
        insertCmd.Parameters.Add(New OleDbParameter("@component_istemp", OleDbType.Boolean, 1, "component_istemp"))
        insertCmd.Parameters.Add(New OleDbParameter("@component_isfix", OleDbType.Boolean, 1, "component_isfix"))
        insertCmd.Parameters.Add(New OleDbParameter("@component_isjamsostek", OleDbType.Boolean, 1, "component_isjamsostek"))
        insertCmd.Parameters.Add(New OleDbParameter("@component_isovertime", OleDbType.Boolean, 1, "component_isovertime"))
        insertCmd.Parameters.Add(New OleDbParameter("@component_isdaily", OleDbType.Boolean, 1, "component_isdaily"))
        insertCmd.Parameters.Add(New OleDbParameter("@component_isprint", OleDbType.Boolean, 1, "component_isprint"))

        Dim updateCmd As OleDbCommand = New OleDbCommand("gcMstComponent_Update", dbConn)
        updateCmd.CommandType = CommandType.StoredProcedure
        updateCmd.Parameters.Add(New OleDbParameter("@component_id", OleDbType.Integer, 8, "component_id"))
        updateCmd.Parameters.Add(New OleDbParameter("@component_name", OleDbType.VarWChar, 100, "component_name"))
        updateCmd.Parameters.Add(New OleDbParameter("@component_istax", OleDbType.Boolean, 1, "component_istax"))
        updateCmd.Parameters.Add(New OleDbParameter("@component_isplus", OleDbType.Boolean, 1, "component_isplus"))
        updateCmd.Parameters.Add(New OleDbParameter("@component_istemp", OleDbType.Boolean, 1, "component_istemp"))
        updateCmd.Parameters.Add(New OleDbParameter("@component_isfix", OleDbType.Boolean, 1, "component_isfix"))
        updateCmd.Parameters.Add(New OleDbParameter("@component_isjamsostek", OleDbType.Boolean, 1, "component_isjamsostek"))
        updateCmd.Parameters.Add(New OleDbParameter("@component_isovertime", OleDbType.Boolean, 1, "component_isovertime"))
        updateCmd.Parameters.Add(New OleDbParameter("@component_isdaily", OleDbType.Boolean, 1, "component_isdaily"))
        updateCmd.Parameters.Add(New OleDbParameter("@component_isprint", OleDbType.Boolean, 1, "component_isprint"))

        ' Both commands must be enlisted in the transaction. OLE DB refuses to run a command on a
        ' connection with a pending transaction unless that command's Transaction is set.
        insertCmd.Transaction = dbTrans
        updateCmd.Transaction = dbTrans

        Dim adapter As OleDbDataAdapter = New OleDbDataAdapter
        adapter.UpdateCommand = updateCmd
        adapter.InsertCommand = insertCmd
        Try
            ' With default adapter settings, Update accepts the changes of each row it writes. The
            ' key read from row 0 then replaces the caller's ByRef key, and the editor table is
            ' refilled with these rows.
            adapter.Update(objTbl)
            component_id = objTbl.Rows(0)("component_id")
            tbl_MstComponent_Temp.Clear()
            tbl_MstComponent_Temp.Merge(objTbl)
        Catch ex As OleDbException
            ' Both error kinds are rethrown as a plain Exception that includes the location text.
            ' The caller's Catch rolls back the transaction.
            Throw New Exception("Error Saving Data at " & "Me.uiMstComponent_SaveMaster(tbl_MstComponent_Temp_Changes)" & vbCrLf & "OLE DB Error: " & ex.Message)
        Catch ex As Exception
            Throw New Exception("Error Saving Data at " & "Me.uiMstComponent_SaveMaster(tbl_MstComponent_Temp_Changes)" & vbCrLf & ex.Message)
        End Try
        Return True
    End Function
    Private Function uiMstComponent_Print() As Boolean

    End Function
    ''' <summary>
    ''' Deletes the list grid's current row after a Yes answer. Any other answer, or a grid with no
    ''' current row, deletes nothing. FormBeforeDelete and FormAfterDelete are raised in every case.
    ''' </summary>
    Private Function uiMstComponent_Delete() As Boolean
        Dim mcomponent As String = ""
        Dim pk_component_id As Object = New Object
        Dim resultDelete As Boolean

        Me.Cursor = Cursors.WaitCursor

        RaiseEvent FormBeforeDelete(pk_component_id)

        Me.Cursor = Cursors.WaitCursor
        If Not DgvMstComponent.CurrentRow Is Nothing Then
            mcomponent = MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If mcomponent = vbYes Then uiMstComponent_DeleteRow(DgvMstComponent.CurrentRow.Index)
        End If

        RaiseEvent FormAfterDelete(pk_component_id)
        Me.Cursor = Cursors.Arrow
    End Function
    ''' <summary>
    ''' The service delete runs first, so if it throws, the row stays in the list and the error is
    ''' shown. After a successful delete, a neighbouring row is opened and the deleted row is
    ''' removed locally. For the first row, index 1 is opened before the removal, and that row then
    ''' becomes index 0. For the last row, the previous row is opened. For a middle row, the removal
    ''' comes first and the same index is reopened: deleting index 2 of 5 opens the row that was at
    ''' index 3. When only one row exists, the editor is cleared.
    ''' </summary>
    Private Function uiMstComponent_DeleteRow(ByVal rowIndex As Integer) As Boolean
        Dim mcomponent_id As String
        mcomponent_id = DgvMstComponent.Rows(rowIndex).Cells("Component_id").Value
        Try
            wsDataset.uiMstComponent_DeleteRow(mcomponent_id)
            Dim delRow As DataRow = CType(DgvMstComponent.Rows(rowIndex).DataBoundItem, DataRowView).Row

            If DgvMstComponent.Rows.Count > 1 Then
                If rowIndex = 0 Then
                    Dim iRow As Integer = rowIndex + 1
                    uiMstComponent_OpenRow(iRow)
                    tbl_MstComponent.Rows.Remove(delRow)
                ElseIf rowIndex = DgvMstComponent.Rows.Count - 1 Then
                    Dim iRow As Integer = rowIndex - 1
                    uiMstComponent_OpenRow(iRow)
                    tbl_MstComponent.Rows.Remove(delRow)
                Else
                    tbl_MstComponent.Rows.Remove(delRow)
                    uiMstComponent_OpenRow(rowIndex)
                End If
            Else
                tbl_MstComponent_Temp.Clear()
                tbl_MstComponent.Rows.Remove(delRow)
            End If
        Catch oleDBEx As OleDbException
            MessageBox.Show(oleDBEx.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
        End Try
    End Function
    ''' <summary>
    ''' Opens the grid row at rowIndex in the editor. The key is read from the component_id cell,
    ''' FormBeforeOpenRow is raised, and the loading indicator stays shown while the record loads.
    ''' The connection is passed unopened, because the data adapter's Fill opens and closes a closed
    ''' connection by itself. Load errors are shown here, and the method returns True.
    ''' </summary>
    Private Function uiMstComponent_OpenRow(ByVal rowIndex As Integer) As Boolean
        Dim strcomponent_id As String
        Dim sqlConn As New OleDbConnection(DSN)
        strcomponent_id = DgvMstComponent.Rows(rowIndex).Cells("component_id").Value

        Me.Cursor = Cursors.WaitCursor
        Dim id As Object
        RaiseEvent FormBeforeOpenRow(strcomponent_id)
        fLoadingIndicator.Show()
        Try
            uiMstComponent_OpenRowMaster(strcomponent_id, sqlConn)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Master Component: uiMstComponent_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            fLoadingIndicator.Hide()
        End Try

        RaiseEvent FormAfterOpenRow(strcomponent_id)
        Me.Cursor = Cursors.Arrow

        Return True
    End Function
    ''' <summary>
    ''' Loads one record through the gcMstComponent_Select procedure using a criteria string. Single
    ''' quotes in the key are doubled, so a key of A'B becomes component_id='A''B'.
    ''' </summary>
    Private Function uiMstComponent_OpenRowMaster(ByVal component_id As String, ByVal dbConn As OleDbConnection) As Boolean
        Dim cmdSelect As New OleDbCommand("gcMstComponent_Select", dbConn)
        Dim da As OleDbDataAdapter

        cmdSelect.Parameters.Add("@Criteria", OleDbType.VarChar)
        cmdSelect.Parameters("@Criteria").Value = String.Format("component_id='{0}'", Replace(component_id, "'", "''"))
        cmdSelect.CommandType = CommandType.StoredProcedure
        da = New OleDbDataAdapter(cmdSelect)

        ' The order of these steps matters. The bindings are removed before the fill and restored
        ' afterwards, so the controls attach to the loaded row. The size snapshot is taken last,
        ' so the freshly loaded record counts as unchanged.
        tbl_MstComponent_Temp.Clear()
        Try
            BindingStop()
            da.Fill(tbl_MstComponent_Temp)
            BindingStart()
            tbl_MstComponent_Temp_Size = clsUtil.GetDataTableSize(tbl_MstComponent_Temp)
        Catch ex As Exception
            Throw New Exception("Master Component: uiMstComponent_OpenRowMaster()" & vbNewLine & ex.Message)
        End Try
        Return True
    End Function
    Private Function uiMstComponent_RowDetilAdd() As Boolean

    End Function
    ''' <summary>
    ''' SelectedCells(0) throws when nothing is selected, and the Catch then leaves the method, so
    ''' only a grid with a selection continues. The new-row placeholder is skipped because removing
    ''' it throws.
    ''' </summary>
    Private Function uiMstComponent_RowDetilDelete() As Boolean
        Try
            If DgvMstComponentdetail.SelectedCells(0) Is Nothing Then
            End If
        Catch ex As Exception
            Exit Function
        End Try
        If Not DgvMstComponentdetail.CurrentRow Is Nothing Then
            If Not DgvMstComponentdetail.CurrentRow.IsNewRow Then
                DgvMstComponentdetail.Rows.Remove(DgvMstComponentdetail.CurrentRow)
            End If
        End If
    End Function

    ''' <summary>
    ''' Moves to the first list row. With an empty list, nothing happens. On the editor tab, pending
    ''' edits must be confirmed unless DATA_ISLOCKED is set; on the list tab the move happens
    ''' directly. Column 1 becomes the current cell, and RefreshPosition then reloads the editor
    ''' when it is visible.
    ''' </summary>
    Private Function uiMstComponent_First() As Boolean
        Dim msgtxt As String = "Data has been changed. " & vbCrLf & "Save data changes before move to first record ?"
        Dim selected_tab_index As Integer = ftabMain.SelectedIndex()
        Dim CONFIRM_CONFIRMSAVEBEFOREMOVE As Boolean

        If DgvMstComponent.Rows.Count <= 0 Then Exit Function
        If selected_tab_index = 1 Then
            If DATA_ISLOCKED = True Then CONFIRM_CONFIRMSAVEBEFOREMOVE = True Else CONFIRM_CONFIRMSAVEBEFOREMOVE = uiMstComponent_ConfirmSaveBeforeMove(msgtxt)
        Else
            CONFIRM_CONFIRMSAVEBEFOREMOVE = True
        End If
        If CONFIRM_CONFIRMSAVEBEFOREMOVE = True Then
            DgvMstComponent.CurrentCell = DgvMstComponent.Item(1, 0)
            uiMstComponent_RefreshPosition()
        End If
    End Function
    ''' <summary>
    ''' Same confirmation rules as First. On row 0 the move does nothing.
    ''' </summary>
    Private Function uiMstComponent_Prev() As Boolean
        Dim msgtxt As String = "Data has been changed. " & vbCrLf & "Save data changes before move to previous record ?"
        Dim selected_tab_index As Integer = ftabMain.SelectedIndex()
        Dim CONFIRM_CONFIRMSAVEBEFOREMOVE As Boolean

        If DgvMstComponent.Rows.Count <= 0 Then Exit Function
        If selected_tab_index = 1 Then
            If DATA_ISLOCKED = True Then CONFIRM_CONFIRMSAVEBEFOREMOVE = True Else CONFIRM_CONFIRMSAVEBEFOREMOVE = uiMstComponent_ConfirmSaveBeforeMove(msgtxt)
        Else
            CONFIRM_CONFIRMSAVEBEFOREMOVE = True
        End If
        If CONFIRM_CONFIRMSAVEBEFOREMOVE = True Then
            If DgvMstComponent.CurrentCell.RowIndex > 0 Then
                DgvMstComponent.CurrentCell = DgvMstComponent.Item(1, DgvMstComponent.CurrentCell.RowIndex - 1)
                uiMstComponent_RefreshPosition()
            End If
        End If
    End Function
    ''' <summary>
    ''' Same confirmation rules as First. On the last row the move does nothing.
    ''' </summary>
    Private Function uiMstComponent_Next() As Boolean
        Dim msgtxt As String = "Data has been changed. " & vbCrLf & "Save data changes before move to next record ?"
        Dim selected_tab_index As Integer = ftabMain.SelectedIndex()
        Dim CONFIRM_CONFIRMSAVEBEFOREMOVE As Boolean

        If DgvMstComponent.Rows.Count <= 0 Then Exit Function
        If selected_tab_index = 1 Then
            If DATA_ISLOCKED = True Then CONFIRM_CONFIRMSAVEBEFOREMOVE = True Else CONFIRM_CONFIRMSAVEBEFOREMOVE = uiMstComponent_ConfirmSaveBeforeMove(msgtxt)
        Else
            CONFIRM_CONFIRMSAVEBEFOREMOVE = True
        End If
        If CONFIRM_CONFIRMSAVEBEFOREMOVE = True Then
            If DgvMstComponent.CurrentCell.RowIndex < DgvMstComponent.Rows.Count - 1 Then
                DgvMstComponent.CurrentCell = DgvMstComponent.Item(1, DgvMstComponent.CurrentCell.RowIndex + 1)
                uiMstComponent_RefreshPosition()
            End If
        End If
    End Function
    ''' <summary>
    ''' Same confirmation rules as First. Moves to the row at Rows.Count - 1.
    ''' </summary>
    Private Function uiMstComponent_Last() As Boolean
        Dim msgtxt As String = "Data has been changed. " & vbCrLf & "Save data changes before move to next record ?"
        Dim selected_tab_index As Integer = ftabMain.SelectedIndex()
        Dim CONFIRM_CONFIRMSAVEBEFOREMOVE As Boolean

        If DgvMstComponent.Rows.Count <= 0 Then Exit Function
        If selected_tab_index = 1 Then
            If DATA_ISLOCKED = True Then CONFIRM_CONFIRMSAVEBEFOREMOVE = True Else CONFIRM_CONFIRMSAVEBEFOREMOVE = uiMstComponent_ConfirmSaveBeforeMove(msgtxt)
        Else
            CONFIRM_CONFIRMSAVEBEFOREMOVE = True
        End If
        If CONFIRM_CONFIRMSAVEBEFOREMOVE = True Then
            DgvMstComponent.CurrentCell = DgvMstComponent.Item(1, DgvMstComponent.Rows.Count - 1)
            uiMstComponent_RefreshPosition()
        End If
    End Function
    ''' <summary>
    ''' The editor is reloaded only while the editor tab is shown. On the list tab, moving the
    ''' grid's current cell is enough.
    ''' </summary>
    Private Function uiMstComponent_RefreshPosition() As Boolean
        If ftabMain.SelectedIndex = 1 Then uiMstComponent_OpenRow(DgvMstComponent.CurrentRow.Index)
    End Function
    ''' <summary>
    ''' Returns True when the caller may leave the current record. With no detected changes, it
    ''' returns True without a prompt. Otherwise a Yes/No/Cancel prompt appears: Cancel returns
    ''' False. No returns True, leaving the edits in the table for the caller's next load to
    ''' replace. Yes saves through OLE DB in a transaction and returns True only if the commit
    ''' succeeds.
    ''' </summary>
    Private Function uiMstComponent_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean
        Dim sqlConn As New OleDbConnection(DSN)
        Dim sqlTrans As OleDbTransaction
        Dim components As Integer = 0
        Dim strSQL As String
        Dim periode As String
        Dim objTbl As DataTable
        Dim dlgans As DialogResult
        Dim dr As DataRowState
        Dim resultSave As FormSaveResult
        Dim saveresult As Boolean
        Dim primary_key As Object = New Object
        Dim CONFIRM_CONFIRMCHANGESAVEDATA As Boolean = True
        Dim CONFIRM_SAVING As Boolean = False
        Dim tbl_MstComponent_Temp_Changes As DataTable
        Dim tbl_MstComponentdetail_Changes As DataTable

        Me.BindingContext(tbl_MstComponent_Temp).EndCurrentEdit()
        ' Change detection compares the table's current size with the size stored in
        ' tbl_MstComponent_Temp_Size and looks for edited rows. The blank row from
        ' uiMstComponent_NewData has state Added but matches its stored size, so an untouched new
        ' record moves on without a prompt.
        If clsUtil.GetDataTableSize(tbl_MstComponent_Temp) = tbl_MstComponent_Temp_Size And tbl_MstComponent_Temp.GetChanges(DataRowState.Modified) Is Nothing Then
            CONFIRM_SAVING = False
            Return True
        Else

            CONFIRM_SAVING = True
            If Not DgvMstComponent.CurrentCell Is Nothing Or CONFIRM_SAVING = True Then
                Me.BindingContext(tbl_MstComponent_Temp).EndCurrentEdit()
                tbl_MstComponent_Temp_Changes = tbl_MstComponent_Temp.GetChanges

                DgvMstComponentdetail.EndEdit()
                ' A size difference with no changed rows also returns True without a prompt.
                If Not tbl_MstComponent_Temp_Changes Is Nothing Then

                    dlgans = MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                    Select Case dlgans
                        Case Windows.Forms.DialogResult.Cancel
                            CONFIRM_CONFIRMCHANGESAVEDATA = False
                        Case Windows.Forms.DialogResult.No
                            CONFIRM_CONFIRMCHANGESAVEDATA = True
                        Case Windows.Forms.DialogResult.Yes
                            RaiseEvent FormBeforeSave(primary_key)

                            Try
                                sqlConn.Open()
                                sqlTrans = sqlConn.BeginTransaction()
                                ' The state is read from the editor table before SaveMaster runs,
                                ' because SaveMaster refills that table with accepted rows.
                                dr = tbl_MstComponent_Temp.Rows(0).RowState
                                primary_key = tbl_MstComponent_Temp.Rows(0)("component_id")
                                'Save Master
                                If Not tbl_MstComponent_Temp_Changes Is Nothing Then
                                    Dim saveMaster As Boolean
                                    saveMaster = uiMstComponent_SaveMaster(sqlConn, sqlTrans, primary_key, tbl_MstComponent_Temp_Changes, dr)
                                    If Not saveMaster Then Throw New Exception("Cannot Save Master Data")
                                    ' SaveMaster has already put the saved rows into the editor
                                    ' table; this marks them unchanged.
                                    tbl_MstComponent_Temp.AcceptChanges()
                                End If
                                ' The commit comes only after the master save succeeded. On
                                ' failure the Catch rolls back, but only when BeginTransaction was
                                ' reached, since a failed Open leaves sqlTrans as Nothing.
                                sqlTrans.Commit()

                                ' The list is updated in the same way as in uiMstComponent_Save: a
                                ' new row is appended, an edited row is replaced, and the last row
                                ' is then selected.
                                If dr = DataRowState.Added Then
                                    tbl_MstComponent.Merge(tbl_MstComponent_Temp)
                                    Me.BindingContext(tbl_MstComponent).Position = Me.BindingContext(tbl_MstComponent).Count
                                ElseIf dr = DataRowState.Modified Then
                                    Dim pos As Integer
                                    pos = Me.BindingContext(tbl_MstComponent).Position
                                    tbl_MstComponent.Rows.Remove(tbl_MstComponent.DefaultView(pos).Row)
                                    tbl_MstComponent.Merge(tbl_MstComponent_Temp)
                                    Me.BindingContext(tbl_MstComponent).Position = Me.BindingContext(tbl_MstComponent).Count
                                End If
                                resultSave = FormSaveResult.SaveSuccess
                                If True Then MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                                CONFIRM_CONFIRMCHANGESAVEDATA = True
                            Catch ex As Exception
                                If Not sqlTrans Is Nothing Then sqlTrans.Rollback()
                                resultSave = FormSaveResult.SaveError
                                MessageBox.Show("Data Cannot Be Saved" & vbCrLf & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                CONFIRM_CONFIRMCHANGESAVEDATA = False
                            Finally
                                ' The connection is closed on every outcome of the Yes branch.
                                sqlConn.Close()
                            End Try
                            RaiseEvent FormAfterSave(primary_key, resultSave)

                            Exit Select
                    End Select
                Else
                    CONFIRM_CONFIRMCHANGESAVEDATA = True
                End If
            End If
            Return CONFIRM_CONFIRMCHANGESAVEDATA
        End If
    End Function
    ''' <summary>
    ''' Returns True to block a save when a check inside the Try throws, and shows that message as a
    ''' warning. The Try holds no statements, so the result is False and the save proceeds.
    ''' </summary>
    Private Function uiMstComponent_FormError() As Boolean
        Try

        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return True
        End Try
        Return False
    End Function
#End Region
    ''' <summary>
    ''' When the screen is hosted in a browser, PROGID and SESSIONID are read from the parameter
    ''' string. In the conditions below, And binds tighter than Or: (hosted and named MainControl)
    ''' or (not hosted and not running inside TransBrowser). Program settings and the page size load
    ''' only in those cases. Otherwise Page stays 0 and retrieval exits early.
    ''' </summary>
    Private Sub uiMstComponent_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ParCol As New Collection
        If Not Browser Is Nothing Then
            ParCol = GetParameterCollection(Parameter)
            _PROGID = GetValueFromParameter(ParCol, "PROGID")
            _SESSIONID = GetValueFromParameter(ParCol, "SESSIONID")
        End If

        DgvMstComponent.DataSource = tbl_MstComponent

        If Not Browser Is Nothing And Me.Name = "MainControl" Or Browser Is Nothing And (Not Application.ProductName = "TransBrowser") Then MergeProgramSetting(_PROGID)
        ' The service URL is set here, before any web service call can run.
        wsDataset.Url = ServiceUrl
        FormatToolbarList()
        FormatToolbarList()
        If Not Browser Is Nothing And Me.Name = "MainControl" Or Browser Is Nothing And (Not Application.ProductName = "TransBrowser") Then Page = CInt(GetSetting("page"))
        bnrow.Text = CStr(Page)

        InitLayoutUI()
        ' BindingStop runs before BindingStart so the editor controls never get a duplicate
        ' binding.
        BindingStop()
        BindingStart()

        ' The initial toolbar state matches the list-tab state set in SelectedIndexChanged.
        tbtnSave.Enabled = False
        tbtnDel.Enabled = False
        tbtnLoad.Enabled = True
        tbtnRowAdd.Enabled = False
        tbtnRowDel.Enabled = False
        tbtnQuery.Enabled = True

        If Not Browser Is Nothing And Me.Name = "MainControl" Or Browser Is Nothing And (Not Application.ProductName = "TransBrowser") Then
        End If
    End Sub

    ''' <summary>
    ''' Switches the toolbar between list mode and editor mode. Entering the editor opens the grid's
    ''' current row, or creates a blank record when the grid has no current row.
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
                tbtnRowAdd.Enabled = True
                tbtnRowDel.Enabled = True
                ftabMain.TabPages(0).BackColor = Color.Gainsboro
                ftabMain.TabPages(1).BackColor = Color.WhiteSmoke
                If Not DgvMstComponent.CurrentRow Is Nothing Then
                    uiMstComponent_OpenRow(DgvMstComponent.CurrentRow.Index)
                Else
                    uiMstComponent_NewData()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' When SelectedIndex reads 0, the pending edits are checked. The tab change is cancelled if
    ''' the prompt is cancelled or the save fails.
    ''' </summary>
    Private Sub ftabMain_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles ftabMain.Selecting
        Dim msgtxt As String
        Select Case ftabMain.SelectedIndex
            Case 0
                msgtxt = "Data has been changed. " & vbCrLf & "Save data changes ?"
                If Not uiMstComponent_ConfirmSaveBeforeMove(msgtxt) Then e.Cancel = True
            Case 1
        End Select
    End Sub
    ''' <summary>
    ''' Header clicks report index -1 and are ignored. Switching to the editor tab opens the clicked
    ''' row through SelectedIndexChanged.
    ''' </summary>
    Private Sub DgvMstComponent_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstComponent.CellDoubleClick
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then Exit Sub
        If Not DgvMstComponent.CurrentRow Is Nothing Then
            ftabMain.SelectedIndex = 1
        End If
    End Sub

#Region " Instance Construural"
    Public Sub New()
        InitializeComponent()
    End Sub
#End Region
#Region " Instance Variable:Threading "
    'Declare an object for the thread class
    Private objNewThread As System.Threading.Thread
    Private mdataset As DataSet
    Private worker As Boolean = True
    Private finish As Boolean = False
#End Region
    ''' <summary>
    ''' Stores the dataset and the two flags into the threading fields.
    ''' </summary>
    Public Sub receiveThread(ByVal mds As DataSet, _
                            ByVal mfinish As Boolean, _
                             ByVal mworker As Boolean)
        mdataset = mds
        finish = mfinish
        worker = mworker
    End Sub
#Region " odd and even bnList Visibility "
    Private _PROGID As String = ""
    Private _SESSIONID As String = ""
    ''' <summary>
    ''' Channel code passed to DataFillPage on every retrieval.
    ''' </summary>
    Private _CHANNEL As String = "BR"
    Private _CHANNEL_CANBE_CHANGED As Boolean = False
    Private _CHANNEL_CANBE_BROWSED As Boolean = False
    ''' <summary>
    ''' Enables the paging controls and resets a page of "0" to 1. Next and Last are disabled on the
    ''' final page, and Previous and First on page 1. For example, total "3" with page "3" disables
    ''' Next and Last, while total "0" with page "1" leaves them enabled. CInt throws on non-numeric
    ''' text in these boxes.
    ''' </summary>
    Private Function FormatToolbarList() As Boolean
        bnList.Visible = True
        bnpage.Enabled = True
        bntotalPages.Enabled = True
        bnRefresh.Enabled = True

        If bnList.Items("bnpage").Text = 0 Then
            bnList.Items("bnpage").Text = CStr(1)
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
    ''' The button is disabled while its page loads, so repeated clicks cannot start overlapping
    ''' retrievals. The page only advances while below the total. Errors are swallowed, and Finally
    ''' re-enables the button unless the last page is now shown.
    ''' </summary>
    Private Sub bnMoveNextItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveNextItem.Click
        bnMoveNextItem.Enabled = False
        Try
            If CInt(bnpage.Text) < CInt(bntotalPages.Text) Then
                bnpage.Text = CStr(CInt(bnpage.Text) + 1)
                uiMstComponent_Retrieve()
            End If
        Catch ex As Exception

        Finally
            If bnpage.Text <> bntotalPages.Text Then bnMoveNextItem.Enabled = True
        End Try
    End Sub
    ''' <summary>
    ''' Mirrors Next: the page only goes back while above 1, and the button stays disabled on page
    ''' 1.
    ''' </summary>
    Private Sub bnMovePreviousItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMovePreviousItem.Click
        bnMovePreviousItem.Enabled = False
        Try
            If CInt(bnpage.Text) > 1 Then
                bnpage.Text = CStr(CInt(bnpage.Text) - 1)
                uiMstComponent_Retrieve()
            End If
        Catch ex As Exception
        Finally
            If bnpage.Text <> "1" Then bnMovePreviousItem.Enabled = True
        End Try
    End Sub
    ''' <summary>
    ''' Jumps to the page count, so a total of "3" loads page 3. The button stays disabled once page
    ''' and total match.
    ''' </summary>
    Private Sub bnMoveLastItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveLastItem.Click
        bnMoveLastItem.Enabled = False
        Try
            bnpage.Text = CStr(CInt(bntotalPages.Text))
            uiMstComponent_Retrieve()
        Catch ex As Exception
        Finally
            If bnpage.Text <> bntotalPages.Text Then bnMoveLastItem.Enabled = True
        End Try
    End Sub
    ''' <summary>
    ''' Always reloads page 1 and leaves the button disabled afterwards.
    ''' </summary>
    Private Sub bnMoveFirstItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveFirstItem.Click
        bnMoveFirstItem.Enabled = False
        Try
            bnpage.Text = CStr(1)
            uiMstComponent_Retrieve()
        Catch ex As Exception
        Finally
            If bnpage.Text <> "1" Then bnMoveFirstItem.Enabled = True
        End Try
    End Sub
    ''' <summary>
    ''' Reloads the current page with the current filter and page size.
    ''' </summary>
    Private Sub bnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnRefresh.Click
        uiMstComponent_Retrieve()
    End Sub
#End Region
End Class
