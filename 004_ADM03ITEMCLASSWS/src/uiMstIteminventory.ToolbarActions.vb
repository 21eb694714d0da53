' uiMstIteminventory's construction and event joins, the toolbar overrides, layout, bindings,
' list retrieve, open, new, save and delete, and the two dialogs, as the group screen
' (uiMstIteminventorygroup) has them.
Imports System.Net

Partial Public Class uiMstIteminventory
    Inherits uiBase

    ''' <summary>
    ''' The list table and the open-item table come from the same clsDataset factory, so both share
    ''' one schema. Save relies on this when it merges the open row back into the list, and
    ''' BoundControls relies on it when it matches control names against columns. Tables made with
    ''' New DataTable have no columns until something fills them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        objFormError = New ErrorProvider
        wsDataset = New adm03itemclass.wsADM03ITEMCLASS
        fLoadingIndicator = New frmLoading
        ' The confirm-save check starts on. btnNew_Click turns it off only while it switches back
        ' to the list tab, then turns it on again.
        bolConfirmSaveBeforeMove = True
        _CHANNEL = "" : _IMGSERVER = "" : _ITEMINVENTORYTYPE = "" : _ITEMINVENTORYSUBTYPE = ""
        tbl_MstIteminventory = clsDataset.CreateTblMstIteminventory
        tbl_MstIteminventory_Temp = clsDataset.CreateTblMstIteminventory
        tbl_MstIteminventoryprop = clsDataset.CreateTblMstIteminventoryprop
        tbl_MstIteminventoryruleprice = clsDataset.CreateTblMstIteminventoryruleprice
        tbl_MstIteminventoryruledisc = clsDataset.CreateTblMstIteminventoryruledisc
        tbl_MstIteminventorybuffer = clsDataset.CreateTblMstIteminventorybuffer
        tbl_MstIteminventoryBeginBalance = New DataTable
        tbl_MstIteminventoryassembly = New DataTable
        tbl_MstIteminventorycost = New DataTable
        tbl_MstChannelSearch = New DataTable : tbl_MstIteminventoryUnitType = New DataTable
        tbl_MstIteminventoryUnit_FormHeader = New DataTable : tbl_MstRegion_FormHeader = New DataTable
        tbl_MstBranch_FormHeader = New DataTable : tbl_MstStrukturunit = New DataTable
        tbl_MstIteminventoryType_FormHeader = New DataTable : tbl_MstIteminventorySubtype_FormHeader = New DataTable
        tbl_MstIteminventoryGroup_FormHeader = New DataTable : tbl_MstIteminventorySubGroup_FormHeader = New DataTable
        tbl_MstCurrency_FormHeader = New DataTable : tbl_MstIteminventory_FormHeader = New DataTable
        tbl_MstRegion_Search = New DataTable
        ' The form and navigator events are joined here in code, while bnRefresh is joined by its
        ' Handles clause further down.
        AddHandler Me.Load, AddressOf uiMstIteminventory_Load
        AddHandler Me.FormAfterSave, AddressOf uiMstIteminventory_FormAfterSave
        AddHandler Me.FormBeforeNew, AddressOf uiMstIteminventory_FormBeforeNew
        AddHandler Me.FormAfterNew, AddressOf uiMstIteminventory_FormAfterNew
        AddHandler Me.FormAfterOpenRow, AddressOf uiMstIteminventory_FormAfterOpenRow
        AddHandler Me.FormBeforeAddRow, AddressOf uiMstIteminventory_FormBeforeAddRow
        AddHandler bnMoveFirstItem.Click, AddressOf bnMoveFirstItem_Click
        AddHandler bnMovePreviousItem.Click, AddressOf bnMovePreviousItem_Click
        AddHandler bnMoveNextItem.Click, AddressOf bnMoveNextItem_Click
        AddHandler bnMoveLastItem.Click, AddressOf bnMoveLastItem_Click
    End Sub

    Public Overrides Function btnQuery_Click() As Boolean
        ' FILTER_QUERY_MODE always matches whether the search panel is shown, so Retrieve uses the
        ' search fields only while the panel is visible. The toolbar button's check state mirrors
        ' the panel in the same way.
        PnlDfSearch.Visible = Not PnlDfSearch.Visible
        FILTER_QUERY_MODE = PnlDfSearch.Visible
        Me.tbtnQuery.CheckState = If(PnlDfSearch.Visible, CheckState.Checked, CheckState.Unchecked)
        Return MyBase.btnQuery_Click()
    End Function

    Public Overrides Function btnNew_Click() As Boolean
        Dim bolNewDisabled As Boolean = False
        ' From the list tab, this switches to the data tab and starts a new item only when the
        ' list has a current row. From the data tab, it asks first whether to save changes, and a
        ' False answer cancels New.
        If Me.ftabMain.SelectedIndex = 0 Then
            ftabMain.SelectedIndex = 1
            bolNewDisabled = Me.DgvMstIteminventory.CurrentRow Is Nothing
        ElseIf Not uiMstIteminventory_ConfirmSaveBeforeMove("Data has been changed. " & vbCrLf & "Save data changes ?") Then
            Return False
        End If
        If Not bolNewDisabled Then uiMstIteminventory_NewData()
        ' The confirm flag is off only while the tab switches back to the list, so that switch is
        ' not held up by the save prompt the flag turns on. The flag is then restored.
        If bolCancelNewDialog Then
            bolConfirmSaveBeforeMove = False
            ftabMain.SelectedIndex = 0
            bolConfirmSaveBeforeMove = True
        End If
        Return MyBase.btnNew_Click()
    End Function

    Public Overrides Function btnLoad_Click() As Boolean
        ' A fresh load always starts at page 1. bnRefresh_Click, by contrast, reloads whatever
        ' page bnpage currently shows.
        Me.bnpage.Text = "1"
        uiMstIteminventory_Retrieve()
        Return MyBase.btnLoad_Click()
    End Function

    Public Overrides Function btnSave_Click() As Boolean
        ' When uiMstIteminventory_FormError reports errors, both the save and the base handler are
        ' skipped, and True is returned.
        If uiMstIteminventory_FormError() Then Return True
        uiMstIteminventory_Save()
        Return MyBase.btnSave_Click()
    End Function

    Public Overrides Function btnPrint_Click() As Boolean
        Return MyBase.btnPrint_Click()
    End Function

    Public Overrides Function btnDel_Click() As Boolean
        uiMstIteminventory_Delete()
        Return MyBase.btnDel_Click()
    End Function

    Public Overrides Function btnRowAdd_Click() As Boolean
        uiMstIteminventory_RowDetilAdd()
        Return MyBase.btnRowAdd_Click()
    End Function

    Private Sub bnRefresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bnRefresh.Click
        uiMstIteminventory_Retrieve()
    End Sub

    Private Function InitLayoutUI() As Boolean
        ' This shows the row add and delete toolbar buttons, which the inserted and removed detail
        ' rows depend on.
        ftabMain.TabPages(1).BackColor = Color.Gainsboro
        PnlDfSearch.Dock = DockStyle.Top
        FormatDgvMstIteminventory(DgvMstIteminventory)
        FormatDgvMstIteminventoryprop(DgvMstIteminventoryprop)
        FormatDgvMstIteminventorypricingrule(DgvMstIteminventoryruleprice)
        FormatDgvMstIteminventoryruledisc(DgvMstIteminventoryruledisc)
        FormatDgvMstIteminventorybuffer(DgvMstIteminventorybuffer)
        FormatDgvTrnInventorymovingsaldo(DgvBeginBalaceInventory)
        FormatDgvMstIteminventoryassembly(DgvMstIteminventorycomp)
        tbtnRowAdd.Visible = True
        tbtnRowDel.Visible = True
        ToolStripSeparator4.Visible = True
        Return True
    End Function

    ''' <summary>The data tab's controls obj_X bound to column x of tbl_MstIteminventory_Temp.</summary>
    Private Iterator Function BoundControls(ByVal parent As Control) As IEnumerable(Of Control)
        ' The walk goes into every child control, whether or not the parent matched, so obj_
        ' controls inside panels and tab pages are found too. For example, obj_iteminventory_id is
        ' returned when the open-item table has an iteminventory_id column.
        For Each c As Control In parent.Controls
            If c.Name.StartsWith("obj_") AndAlso tbl_MstIteminventory_Temp.Columns.Contains(c.Name.Substring(4)) Then Yield c
            For Each child As Control In BoundControls(c)
                Yield child
            Next
        Next
    End Function

    Private Function BindingStop() As Boolean
        ' Clearing the bindings must come before BindingStart runs again. Adding a second binding
        ' to the same property of a control throws.
        For Each c As Control In BoundControls(Me)
            c.DataBindings.Clear()
        Next
        Return True
    End Function

    Private Function BindingStart() As Boolean
        For Each c As Control In BoundControls(Me)
            ' CheckBoxes bind Checked, ComboBoxes bind SelectedValue, and every other control
            ' binds Text. The data member is the part of the name after obj_, in lower case.
            Dim prop As String = If(TypeOf c Is CheckBox, "Checked", If(TypeOf c Is ComboBox, "SelectedValue", "Text"))
            c.DataBindings.Add(New Binding(prop, tbl_MstIteminventory_Temp, c.Name.Substring(4).ToLower))
        Next
        Return True
    End Function

    ''' <summary>One page of the list (bnpage, bnrow rows a page) on the ticked search fields.</summary>
    Private Function uiMstIteminventory_Retrieve() As Boolean
        Dim criteria As New List(Of String)
        ' With the panel hidden, no criteria are added, so an empty filter string is passed.
        If FILTER_QUERY_MODE Then
            If chkSearchChannel.Checked Then criteria.Add(String.Format("channel_id = '{0}'", Replace(CStr(cboSearchChannel.SelectedValue), "'", "''")))
            If chkSearchRegion.Checked Then criteria.Add(String.Format("region_id = '{0}'", Replace(CStr(cboSearchRegion.SelectedValue), "'", "''")))
            For Each f In {Tuple.Create(chkSearchID, txtSearchID, "iteminventory_id"), Tuple.Create(chkSearchArticle, txtSearchArticle, "iteminventory_article"),
                           Tuple.Create(chkSearchSize, txtSearchSize, "iteminventory_size"), Tuple.Create(chkSearchColour, txtSearchColour, "iteminventory_color"),
                           Tuple.Create(chkSearchSeason, txtSearchSeason, "season_id")}
                ' Each ticked text box may hold several values separated by ';'. The values are
                ' ORed together as contains-matches, and quotes are doubled. For example, article
                ' "AB;C'D" becomes (iteminventory_article LIKE '%AB%' OR iteminventory_article
                ' LIKE '%C''D%'). All groups are then joined with AND.
                If f.Item1.Checked Then criteria.Add("(" & String.Join(" OR ", f.Item2.Text.Split(";"c).Select(Function(v) String.Format("{0} LIKE '%{1}%'", f.Item3, Replace(v.Trim, "'", "''")))) & ")")
            Next
            If chkSearchAdv.Checked AndAlso txtSearchAdv.Text <> "" Then criteria.Add("(" & txtSearchAdv.Text & ")")
        End If
        ' The list is cleared before the fetch, so a failed fetch leaves it empty rather than
        ' showing the old page.
        tbl_MstIteminventory.Clear()
        Try
            ' bnrow gives the rows per page. A non-numeric entry makes CInt throw, and the catch
            ' below shows that as a message.
            Page = CInt(bnrow.Text)
            DataFillPage(tbl_MstIteminventory, "adm03_MstIteminventory_Select", String.Join(" AND ", criteria), CInt(bnpage.Text), Page, _CHANNEL)
            ' The total count across all pages is read from the "rows" column of the first
            ' returned row. An empty page counts as 0.
            Dim myRowCount As Integer = If(tbl_MstIteminventory.Rows.Count > 0, CInt(tbl_MstIteminventory.Rows(0)("rows")), 0)
            ' Here 45 rows at 20 a page gives Ceiling(2.25) = 3 pages. The / operator divides in
            ' floating point, so the fraction survives until Ceiling rounds it up.
            bntotalPages.Text = CStr(Math.Ceiling(myRowCount / Page))
            DgvMstIteminventory.DataSource = tbl_MstIteminventory
            FormatToolbarList()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return True
    End Function

    Private Function uiMstIteminventory_OpenRow(ByVal rowIndex As Integer) As Boolean
        ' The id comes from the iteminventory_id cell of the grid row. FormBeforeOpenRow and
        ' FormAfterOpenRow are raised even when loading fails, because the failure is caught and
        ' shown in between.
        Dim id As Object = CStr(DgvMstIteminventory.Rows(rowIndex).Cells("iteminventory_id").Value)
        RaiseEvent FormBeforeOpenRow(id)
        fLoadingIndicator.Show()
        Try
            uiMstIteminventory_OpenRowData(CStr(id))
        Catch ex As Exception
            MessageBox.Show(ex.Message, "MstIteminventory: uiMstIteminventory_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' The loading form is hidden in Finally, so an error while loading never leaves it on
            ' screen.
            fLoadingIndicator.Hide()
        End Try
        RaiseEvent FormAfterOpenRow(id)
        Return True
    End Function

    ''' <summary>Loads the item and its detail tables (empty for id "") and records their sizes.</summary>
    Private Sub uiMstIteminventory_OpenRowData(ByVal id As String)
        Dim ds As New DataSet
        wsDataset.uiMstIteminventory_OpenRowMaster(ds, _CHANNEL, id)
        ' Each table is cleared, merged with the service's copy, and then AcceptChanges is called.
        ' This marks the loaded rows Unchanged, so at Save, GetChanges returns only edits made
        ' afterwards.
        tbl_MstIteminventory_Temp.Clear()
        tbl_MstIteminventory_Temp.Merge(ds.Tables("tbl_MstIteminventory_Temp"))
        tbl_MstIteminventory_Temp.AcceptChanges()
        ' A fresh DataSet is created so the detail call does not receive the master table already
        ' loaded into the previous set.
        ds = New DataSet
        wsDataset.uiMstIteminventory_OpenRowDetil(ds, _CHANNEL, id)
        tbl_MstIteminventoryprop.Clear()
        tbl_MstIteminventoryprop.Merge(ds.Tables("tbl_MstIteminventoryprop"))
        tbl_MstIteminventoryprop.AcceptChanges()
        DgvMstIteminventoryprop.DataSource = tbl_MstIteminventoryprop
        uiMstIteminventory_OpenRowPrice(_CHANNEL, id)
        uiMstIteminventory_OpenRowDisc(_CHANNEL, id)
        uiMstIteminventory_OpenRowBuffer(_CHANNEL, id)
        uiMstIteminventory_OpenRowSaldo(_CHANNEL, id)
        uiMstIteminventory_OpenRowComp(_CHANNEL, id)
        uiMstIteminventory_OpenRowCost(_CHANNEL, id)
        ' Sizes are recorded last, after every detail table has been loaded, so they describe the
        ' state as opened.
        uiMstIteminventory_RecordSizes()
    End Sub

    Private Sub uiMstIteminventory_RecordSizes()
        tbl_MstIteminventory_Temp_Size = clsUtil.GetDataTableSize(tbl_MstIteminventory_Temp)
        tbl_MstIteminventoryprop_Size = clsUtil.GetDataTableSize(tbl_MstIteminventoryprop)
        tbl_MstIteminventoryruleprice_Size = clsUtil.GetDataTableSize(tbl_MstIteminventoryruleprice)
        tbl_MstIteminventoryruledisc_Size = clsUtil.GetDataTableSize(tbl_MstIteminventoryruledisc)
        tbl_MstIteminventorybuffer_Size = clsUtil.GetDataTableSize(tbl_MstIteminventorybuffer)
        tbl_MstIteminventoryBeginBalance_Size = clsUtil.GetDataTableSize(tbl_MstIteminventoryBeginBalance)
        tbl_MstIteminventoryassembly_Size = clsUtil.GetDataTableSize(tbl_MstIteminventoryassembly)
    End Sub

    Private Function uiMstIteminventory_NewData() As Boolean
        Dim id As New Object
        RaiseEvent FormBeforeNew(id)
        Try
            ' Opening id "" gives empty tables. AddNew followed by EndCurrentEdit then commits one
            ' blank row to the open-item table in the Added state, which Save later treats as an
            ' insert.
            uiMstIteminventory_OpenRowData("")
            Me.BindingContext(tbl_MstIteminventory_Temp).AddNew()
            Me.BindingContext(tbl_MstIteminventory_Temp).EndCurrentEdit()
            ' Sizes are recorded again so they include the new blank row.
            uiMstIteminventory_RecordSizes()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        RaiseEvent FormAfterNew(id)
        Return True
    End Function

    ''' <summary>Sends the changed tables, under their names, and merges back what the service saved.</summary>
    Private Function uiMstIteminventory_Save() As Boolean
        Dim ds As New DataSet
        Dim id As Object = Nothing
        Dim saveResult As FormSaveResult
        RaiseEvent FormBeforeSave(id)
        ' The grids, tables and names arrays are parallel and indexed alike. Entry 0 has no grid
        ' because the master row is edited through bound controls.
        Dim grids() As DataGridView = {Nothing, DgvMstIteminventoryprop, DgvMstIteminventoryruleprice, DgvMstIteminventoryruledisc, DgvMstIteminventorybuffer, DgvBeginBalaceInventory, DgvMstIteminventorycomp}
        Dim tables() As DataTable = {tbl_MstIteminventory_Temp, tbl_MstIteminventoryprop, tbl_MstIteminventoryruleprice, tbl_MstIteminventoryruledisc, tbl_MstIteminventorybuffer, tbl_MstIteminventoryBeginBalance, tbl_MstIteminventoryassembly}
        Dim names() As String = {"tbl_MstIteminventory_Temp", "tbl_MstIteminventoryprop", "tbl_MstIteminventoryruleprice", "tbl_MstIteminventoryruledisc", "tbl_MstIteminventorybuffer", "tbl_MstIteminventoryBeginBalance", "tbl_MstIteminventoryassembly"}
        For i As Integer = 0 To tables.Length - 1
            If grids(i) IsNot Nothing Then grids(i).EndEdit()
            ' Pending grid and binding edits are committed first. Without this, the value still
            ' being typed would not reach the table, and GetChanges would miss it.
            Me.BindingContext(tables(i)).EndCurrentEdit()
            Dim changes As DataTable = tables(i).GetChanges()
            If changes IsNot Nothing Then
                ' Only changed tables are sent, each renamed to the name the service expects. The
                ' merge-back below looks the tables up again by the same names.
                changes.TableName = names(i)
                ds.Tables.Add(changes)
            End If
        Next
        If ds.Tables.Count = 0 Then
            saveResult = FormSaveResult.Nochanges
            MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Try
                ' The row state is read before the merge-back, because AcceptChanges afterwards
                ' would turn it into Unchanged. If the open-item table has no row, this throws,
                ' and the save ends as SaveError.
                Dim rowstate As DataRowState = tbl_MstIteminventory_Temp.Rows(0).RowState
                id = tbl_MstIteminventory_Temp.Rows(0)("iteminventory_id")
                ' A False reply from the service is turned into an exception, so it follows the
                ' same error path as a failed call.
                If Not wsDataset.uiMstIteminventory_Save(id, ds, _CHANNEL, UserName) Then Throw New Exception("Cannot Save Data")
                For i As Integer = 0 To tables.Length - 1
                    ' Only tables that were sent are replaced, with the service's returned
                    ' contents, and marked Unchanged. Tables that were not sent keep their rows as
                    ' they are.
                    If ds.Tables.Contains(names(i)) Then
                        tables(i).Clear()
                        tables(i).Merge(ds.Tables(names(i)))
                        tables(i).AcceptChanges()
                    End If
                Next
                ' A new item is merged into the list, and the list moves to its end. For an edited
                ' item, the list's current position and the saved row are passed to
                ' clsUtil.UpdateDataRow.
                If rowstate = DataRowState.Added Then
                    Me.tbl_MstIteminventory.Merge(tbl_MstIteminventory_Temp)
                    Me.BindingContext(tbl_MstIteminventory).Position = Me.BindingContext(tbl_MstIteminventory).Count
                ElseIf rowstate = DataRowState.Modified Then
                    clsUtil.UpdateDataRow(tbl_MstIteminventory, Me.BindingContext(tbl_MstIteminventory).Position, tbl_MstIteminventory_Temp.Rows(0))
                End If
                uiMstIteminventory_RecordSizes()
                saveResult = FormSaveResult.SaveSuccess
                MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                saveResult = FormSaveResult.SaveError
                MessageBox.Show("Data Cannot Be Saved" & vbCrLf & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        RaiseEvent FormAfterSave(id, saveResult)
        ' FormAfterSave is raised for all three results. The id is Nothing when there were no
        ' changes. Only SaveSuccess returns True.
        Return saveResult = FormSaveResult.SaveSuccess
    End Function

    ''' <summary>Deletes the list's current item when confirmed and opens a neighbour, as the group screen does.</summary>
    Private Function uiMstIteminventory_Delete() As Boolean
        Dim id As Object = Nothing
        RaiseEvent FormBeforeDelete(id)
        ' Nothing is deleted unless the list has a current row and the user answers Yes.
        If DgvMstIteminventory.CurrentRow IsNot Nothing AndAlso _
            MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            Dim rowIndex As Integer = DgvMstIteminventory.CurrentRow.Index
            id = CStr(DgvMstIteminventory.Rows(rowIndex).Cells("iteminventory_id").Value)
            Try
                ' The service deletes the item first. If that call throws, the list row stays
                ' where it is.
                wsDataset.uiMstIteminventory_DeleteRow(CStr(id))
                ' The row is looked up through DefaultView, so the index matches the grid's
                ' displayed order even when the grid is sorted.
                tbl_MstIteminventory.Rows.Remove(tbl_MstIteminventory.DefaultView(rowIndex).Row)
                tbl_MstIteminventory.AcceptChanges()
                If DgvMstIteminventory.Rows.Count > 0 Then
                    ' This opens the item that now occupies the deleted row's place, or the new
                    ' last item. For example, deleting index 4 of 5 leaves 4 rows and opens index
                    ' 3, while deleting index 1 opens the item that followed it.
                    uiMstIteminventory_OpenRow(Math.Min(rowIndex, DgvMstIteminventory.Rows.Count - 1))
                Else
                    tbl_MstIteminventory_Temp.Clear()
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
        RaiseEvent FormAfterDelete(id)
        Return True
    End Function

    ''' <summary>
    ''' This hands the dialog the channel, the type and subtype, and the type, subtype, group and
    ''' region header tables. It returns whatever OpenDialog returns.
    ''' </summary>
    Friend Function OpenIteminventoryNew(ByVal type As String, ByVal subtype As String) As Object
        Dim dlgNew As New dlgMstIteminventoryNew
        dlgNew.StartPosition = FormStartPosition.CenterScreen
        dlgNew.ShowInTaskbar = False
        dlgNew.InitData(_CHANNEL, type, subtype, tbl_MstIteminventoryType_FormHeader, tbl_MstIteminventorySubtype_FormHeader, tbl_MstIteminventoryGroup_FormHeader, tbl_MstRegion_FormHeader)
        Return dlgNew.OpenDialog(Me, Me, _CHANNEL)
    End Function

    ''' <summary>
    ''' This gives the item-picker dialog the type, subtype, group, subgroup and item header tables.
    ''' It returns OpenDialog's result for the caller to use in the added row.
    ''' </summary>
    Friend Function Open_iteminventory_addrow() As Object
        Dim dlg As New dlgTrnInventorymoving_SelectItem
        dlg.StartPosition = FormStartPosition.CenterScreen
        dlg.ShowInTaskbar = False
        dlg.dlgSetData(tbl_MstIteminventoryType_FormHeader, tbl_MstIteminventorySubtype_FormHeader, tbl_MstIteminventoryGroup_FormHeader, tbl_MstIteminventorySubGroup_FormHeader, tbl_MstIteminventory_FormHeader)
        Return dlg.OpenDialog(Me, Me, _CHANNEL)
    End Function
End Class
