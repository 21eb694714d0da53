' Runs the item inventory master form's event handlers, from the search list through editing,
' image handling and saving. Load reads the hosting parameters and program settings, fills the
' lookup tables and binds them to combos and grid columns. It then starts on the list tab with
' query mode on. Moving to the detail tab opens the current row or starts a new one. The New, Open
' Row, Add Row and Save hooks fill default ids, show the item picture and upload a chosen image.
' The begin balance grid's handlers narrow the branch and structure unit choices to the region set
' on the same row.
Imports System.Data
Imports System.Net

Partial Public Class uiMstIteminventory
    Inherits uiBase

    ''' <summary>
    ''' Uploads only when an image path is set. Opening and creating a record clear that path, so a
    ''' file goes up only if one was browsed since then. The server receives the saved record's id
    ''' in the query string. Any failure is shown to the user, and the Finally block restores the
    ''' cursor either way.
    ''' </summary>
    Private Sub uiMstIteminventory_FormAfterSave(ByRef id As Object, ByVal result As uiBase.FormSaveResult)
        Me.Cursor = Cursors.WaitCursor
        Try
            If txtImageAddress.Text <> "" Then
                My.Computer.Network.UploadFile(txtImageAddress.Text, _IMGSERVER & "/imagesupload.php?id=" & id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    ''' <summary>
    ''' The New dialog's result is passed back through the ByRef argument for FormAfterNew. The flag
    ''' is cleared first, so a cancel left over from an earlier attempt does not carry over.
    ''' </summary>
    Private Sub uiMstIteminventory_FormBeforeNew(ByRef result As Object)
        bolCancelNewDialog = False

        result = OpenIteminventoryNew(_ITEMINVENTORYTYPE, _ITEMINVENTORYSUBTYPE)

        txtImageAddress.Text = ""
        ' If the placeholder image can't be loaded, the error is swallowed and the picture box
        ' keeps whatever it showed before.
        Try
            obj_Picture.Load(_IMGSERVER & "/NOIMAGE.jpg")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A Nothing result means the New dialog was dismissed, so the cancel flag is set. Otherwise
    ''' the dialog returns a Collection holding "ITEM_NEW".
    ''' </summary>
    Private Sub uiMstIteminventory_FormAfterNew(ByVal result As Object)
        If Not result Is Nothing Then
            Dim c As Collection = result
            Dim tblNew As DataTable = c("ITEM_NEW")
            Dim row As DataRow = tblNew.Rows(0)

            ' Copies the six classification ids from the first row the dialog returned into the
            ' temp table's first row. This way the new record starts with the chosen channel,
            ' type, subtype, group, subgroup and region.
            tbl_MstIteminventory_Temp.Rows(0)("channel_id") = row("channel_id")
            tbl_MstIteminventory_Temp.Rows(0)("iteminventorytype_id") = row("iteminventorytype_id")
            tbl_MstIteminventory_Temp.Rows(0)("iteminventorysubtype_id") = row("iteminventorysubtype_id")
            tbl_MstIteminventory_Temp.Rows(0)("iteminventorygroup_id") = row("iteminventorygroup_id")
            tbl_MstIteminventory_Temp.Rows(0)("iteminventorysubgroup_id") = row("iteminventorysubgroup_id")
            tbl_MstIteminventory_Temp.Rows(0)("region_id") = row("region_id")

            ' Runs after the ids are copied, so the stored size value is taken from the prefilled
            ' row.
            tbl_MstIteminventory_Temp_Size = clsUtil.GetDataTableSize(tbl_MstIteminventory_Temp)

        Else
            bolCancelNewDialog = True
        End If

    End Sub

    Private Sub uiMstIteminventory_FormAfterOpenRow(ByRef id As Object)
        ' Runs once the record is open. The header region and unit combos, which now hold the
        ' opened record's values, are passed along with the begin balance table.
        Call uiMstIteminventory_SetDefaultValuedetil(obj_Region_id, "region_id", tbl_MstIteminventoryBeginBalance)
        Call uiMstIteminventory_SetDefaultValuedetil(obj_Iteminventoryunit_id, "iteminventoryunit_id", tbl_MstIteminventoryBeginBalance)
        txtImageAddress.Text = ""

        Try
            ' The placeholder loads first. If the record's own image (named by its id with ".jpg")
            ' is missing or fails, the exception skips the second load and the placeholder stays
            ' in view.
            obj_Picture.Load(_IMGSERVER + "/NOIMAGE.jpg")
            obj_Picture.Load(_IMGSERVER & "/" & id & ".jpg")
        Catch ex As Exception
        End Try

    End Sub

    Private Sub uiMstIteminventory_FormBeforeAddRow(ByVal result As Object)
        ' The index is captured before the dialog opens, so the values land on the row that was
        ' current when the add began.
        Dim currentrow As Integer = DgvMstIteminventorycomp.CurrentRow.Index
        result = Open_iteminventory_addrow()
        ' When the dialog returns a Collection, its "tbld" table's first row supplies the
        ' component item id and unit. If the dialog returns nothing, the row just added to the
        ' component grid is removed, so no empty component row is left.
        If Not result Is Nothing Then
            Dim c As Collection
            c = CType(result, Collection)
            Dim tbld As DataTable = c("tbld")
            DgvMstIteminventorycomp.Rows(currentrow).Cells("iteminventory_assid").Value = tbld.Rows(0)("iteminventory_id")
            DgvMstIteminventorycomp.Rows(currentrow).Cells("iteminventoryunit_id").Value = tbld.Rows(0)("iteminventoryunit_id")

        Else
            DgvMstIteminventorycomp.Rows.Remove(DgvMstIteminventorycomp.CurrentRow)
        End If
    End Sub

    ''' <summary>
    ''' These local combos exist only inside this method. ComboLink binds them to the loaded tables,
    ''' but they are never placed on the form.
    ''' </summary>
    Private Sub uiMstIteminventory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim param As New Collection
        Dim cboSearchIteminventoryType As New System.Windows.Forms.ComboBox
        Dim cboSearchItemSubIteminventory As New System.Windows.Forms.ComboBox
        Dim cboSearchIteminventoryGroup As New System.Windows.Forms.ComboBox
        Dim cboSearchSubIteminventoryGroup As New System.Windows.Forms.ComboBox
        Dim cboSearchCurrency As New System.Windows.Forms.ComboBox
        Dim cboSearchBranch As New System.Windows.Forms.ComboBox
        Dim cboSearchStrukturunit As New System.Windows.Forms.ComboBox
        Dim cboSearchIteminventory As New System.Windows.Forms.ComboBox

        ' Parameters are read only when the form runs inside a browser host. Otherwise the fields
        ' keep their existing values.
        If Not Browser Is Nothing Then
            ' Parameter
            param = GetParameterCollection(Parameter)
            _PROGID = GetValueFromParameter(param, "PROGID")
            _SESSIONID = GetValueFromParameter(param, "SESSIONID")

            _CHANNEL = GetValueFromParameter(param, "CHANNEL")
            _CHANNEL_CANBE_CHANGED = GetBolValueFromParameter(param, "CHANNEL_CANBE_CHANGED")
            _CHANNEL_CANBE_BROWSED = GetBolValueFromParameter(param, "CHANNEL_CANBE_BROWSED")

            _IMGSERVER = GetValueFromParameter(param, "IMGSERVER")
            _ITEMINVENTORYTYPE = GetValueFromParameter(param, "ITEMINVENTORYTYPE")
            _ITEMINVENTORYSUBTYPE = GetValueFromParameter(param, "ITEMINVENTORYSUBTYPE")

        End If
        ' And binds tighter than Or, so settings load either when hosted and named MainControl, or
        ' when not hosted and the application is not TransBrowser. Both operands of each And are
        ' evaluated.
        If Not Browser Is Nothing And Me.Name = "MainControl" Or Browser Is Nothing And Application.ProductName <> "TransBrowser" Then


            MergeProgramSetting(_PROGID) ' Get ProgramSetting


            App_BeginBalanceYear = GetSetting("App_BeginBalanceYear")
            ' An empty lock setting defaults to locked (True). IIf evaluates both branches, so the
            ' setting is read either way.
            App_BeginBalance_IsLocked = IIf(GetSetting("App_BeginBalance_IsLocked") = "", True, GetSetting("App_BeginBalance_IsLocked"))

            obj_AccBeginBalaceYear.Text = App_BeginBalanceYear
            obj_AppBeginBalance_IsLocked.Checked = App_BeginBalance_IsLocked

            ' A locked begin balance year makes the whole begin balance grid read only.
            DgvBeginBalaceInventory.ReadOnly = App_BeginBalance_IsLocked

            coorporate_id = GetSetting("coorporate_id")
            Page = GetSetting("page")
            ' Sets the starting row count shown in the navigator box to 20.
            bnrow.Text = "20"
        End If
        ' Default MSSQL DataService Webservice

        wsDataset.Url = ServiceUrl


        FormatToolbarList()

        ' Any value other than "noproxy" routes the web service through the configured proxy.
        ' Local addresses skip the proxy.
        If proxy <> "noproxy" Then
            proxyObject = New WebProxy(proxyip, proxyport)
            proxyObject.BypassProxyOnLocal = True
            wsDataset.Proxy = proxyObject
        End If
        InitLayoutUI()

        DgvMstIteminventory.DataSource = tbl_MstIteminventory


        ' Uses the same hosting condition as the settings block above, so the lookups load only in
        ' the cases where settings were merged.
        If Not Browser Is Nothing And Me.Name = "MainControl" Or Browser Is Nothing And Application.ProductName <> "TransBrowser" Then

            ' Fill Data Combobox from Master Data 
            DataFillForCombo("channel_id", "channel_name", tbl_MstChannelSearch, "ms_MstChannel_Select", "", "", "Loading Channel...") 'get data channel
            ComboFillUserParam(cboSearchRegion, "region_id", "region_name", tbl_MstRegion_Search, "adm03_MstRegion_SelectByUserFilter", UserName, "", "Loading Region User...")
            DataFillForCombo("iteminventoryunittype_id", "iteminventoryunittype_name", tbl_MstIteminventoryUnitType, "adm03_MstIteminventoryunittype_SelectComboDefault", "", "", "Loading Inventory Unit Type...")
            DataFillForCombo("iteminventoryunit_id", "iteminventoryunit_name", tbl_MstIteminventoryUnit_FormHeader, "adm03_MstIteminventoryunit_SelectComboDefault", "", "", "Loading Inventory Unit...") 'get data iteminventoryunit
            DataFillForCombo("region_id", "region_name", tbl_MstRegion_FormHeader, "adm03_MstRegion_SelectComboDefault", "", "", "Loading Region...") 'get data Region
            DataFillForCombo("branch_id", "branch_name", tbl_MstBranch_FormHeader, "adm03_MstBranch_SelectComboDefault", "", "", "Loading Branch...") 'get data branch
            DataFillForCombo("strukturunit_id", "strukturunit_name", tbl_MstStrukturunit, "adm03_MstStrukturunit_SelectComboDefault", "", "", "Loading Strukturunit...") 'get data struktur unit
            DataFillForCombo("iteminventorytype_id", "iteminventorytype_name", tbl_MstIteminventoryType_FormHeader, "adm03_MstIteminventorytype_SelectComboDefault", "", "", "Loading Inventory Type...")
            DataFillForCombo("iteminventorysubtype_id", "iteminventorysubtype_name", tbl_MstIteminventorySubtype_FormHeader, "adm03_MstIteminventorysubtype_SelectComboDefault", "", "", "Loading Inventory SubType...")
            DataFillForCombo("iteminventorygroup_id", "iteminventorygroup_name", tbl_MstIteminventoryGroup_FormHeader, "adm03_MstIteminventorygroup_SelectComboDefault", "", "", "Loading Inventory Group...")
            DataFillForCombo("iteminventorysubgroup_id", "iteminventorysubgroup_name", tbl_MstIteminventorySubGroup_FormHeader, "adm03_MstIteminventorysubgroup_SelectComboDefault", "", "", "Loading Inventory SubGroup...")
            DataFillForCombo("iteminventory_id", "iteminventory_name", tbl_MstIteminventory_FormHeader, "adm03_MstIteminventory_SelectComboDefault", "", "", "Loading Item Inventory...")
            DataFillForCombo("currency_id", "currency_name", tbl_MstCurrency_FormHeader, "adm03_MstCurrency_SelectComboDefault", "", "", "Loading Currency...")

            ' The channel search combo uses channel_id as its display as well as its value.
            ComboLink(cboSearchChannel, "channel_id", "channel_id", tbl_MstChannelSearch, False)
            ComboLink(obj_Iteminventoryunittype_id, "iteminventoryunittype_id", "iteminventoryunittype_name", tbl_MstIteminventoryUnitType, True)
            ComboLink(obj_Iteminventoryunit_id, "iteminventoryunit_id", "iteminventoryunit_name", tbl_MstIteminventoryUnit_FormHeader, True)
            ComboLink(obj_Region_id, "region_id", "region_name", tbl_MstRegion_FormHeader, False)
            ComboLink(cboSearchBranch, "branch_id", "branch_name", tbl_MstBranch_FormHeader, False)
            ComboLink(cboSearchStrukturunit, "strukturunit_id", "strukturunit_name", tbl_MstStrukturunit, False)
            ComboLink(cboSearchIteminventoryType, "iteminventorytype_id", "iteminventorytype_name", tbl_MstIteminventoryType_FormHeader, False)
            ComboLink(cboSearchItemSubIteminventory, "iteminventorysubtype_id", "iteminventorysubtype_name", tbl_MstIteminventorySubtype_FormHeader, False)
            ComboLink(cboSearchIteminventoryGroup, "iteminventorygroup_id", "iteminventorygroup_name", tbl_MstIteminventoryGroup_FormHeader, False)
            ComboLink(cboSearchSubIteminventoryGroup, "iteminventorysubgroup_id", "iteminventorysubgroup_name", tbl_MstIteminventorySubGroup_FormHeader, False)
            ComboLink(cboSearchCurrency, "currency_id", "currency_name", tbl_MstCurrency_FormHeader, False)
            ComboLink(cboSearchIteminventory, "iteminventory_id", "iteminventory_name", tbl_MstIteminventory_FormHeader, False)
            '-----------------item in grid
            tbl_MstRegion_GridHeader = tbl_MstRegion_FormHeader.Copy
            tbl_MstCurrency_GridDetil = tbl_MstCurrency_FormHeader.Copy
            tbl_MstBranch_GridDetil = tbl_MstBranch_FormHeader.Copy

            tbl_MstRegion_GridSaldo = tbl_MstRegion_FormHeader.Copy
            tbl_MstBranch_GridSaldo = tbl_MstBranch_FormHeader.Copy
            tbl_MstStrukturunit_GridSaldo = tbl_MstStrukturunit.Copy
            tbl_MstCurrency_GridSaldo = tbl_MstCurrency_FormHeader.Copy
            tbl_MstIteminventoryUnit_GridSaldo = tbl_MstIteminventoryUnit_FormHeader.Copy

            tbl_MstIteminventoryUnit_GridComp = tbl_MstIteminventoryUnit_FormHeader.Copy
            tbl_MstIteminventory_GridComp = tbl_MstIteminventory_FormHeader.Copy

            CreateDataGridViewComboBinding(DgvMstIteminventory, "region_id", "region_id", "region_name", tbl_MstRegion_GridHeader)
            CreateDataGridViewComboBinding(DgvMstIteminventoryruleprice, "currency_id", "currency_id", "currency_name", tbl_MstCurrency_GridDetil)
            CreateDataGridViewComboBinding(DgvMstIteminventorybuffer, "branch_id", "branch_id", "branch_name", tbl_MstBranch_GridDetil)

            CreateDataGridViewComboBinding(DgvBeginBalaceInventory, "region_id", "region_id", "region_name", tbl_MstRegion_GridSaldo)
            CreateDataGridViewComboBinding(DgvBeginBalaceInventory, "branch_id", "branch_id", "branch_name", tbl_MstBranch_GridSaldo)
            CreateDataGridViewComboBinding(DgvBeginBalaceInventory, "strukturunit_id", "strukturunit_id", "strukturunit_name", tbl_MstStrukturunit_GridSaldo)
            CreateDataGridViewComboBinding(DgvBeginBalaceInventory, "currency_id", "currency_id", "currency_name", tbl_MstCurrency_GridSaldo)
            CreateDataGridViewComboBinding(DgvBeginBalaceInventory, "iteminventoryunit_id", "iteminventoryunit_id", "iteminventoryunit_name", tbl_MstIteminventoryUnit_GridSaldo)
            CreateDataGridViewComboBinding(DgvMstIteminventorycomp, "iteminventoryunit_id", "iteminventoryunit_id", "iteminventoryunit_name", tbl_MstIteminventoryUnit_GridComp)
            CreateDataGridViewComboBinding(DgvMstIteminventorycomp, "iteminventory_assname", "iteminventory_id", "iteminventory_name", tbl_MstIteminventory_GridComp)


            ' Keeps the rows for the current user plus the region "0" row. For user "ana", the
            ' filter reads username='ana' OR region_id = '0'.
            tbl_MstRegion_Search.DefaultView.RowFilter = String.Format("username='{0}' OR region_id = '{1}'", UserName, "0")

        End If

        ' Stopping and then starting binding re-attaches the controls after the tables above have
        ' been filled and linked.
        BindingStop()
        BindingStart()

        ' Starting toolbar for the list tab: only Load is usable, and the checked Query button
        ' puts the form in filter query mode.
        tbtnSave.Enabled = False
        tbtnDel.Enabled = False
        tbtnLoad.Enabled = True
        tbtnRowAdd.Enabled = False
        tbtnRowDel.Enabled = False

        tbtnQuery.Enabled = False
        tbtnQuery.CheckState = CheckState.Checked
        FILTER_QUERY_MODE = True

        PnlDfSearch.Visible = True

        ' When the channel can't be changed, the channel filter box starts checked, so searches
        ' stay on the passed channel. Browsing rights decide whether the user can alter the
        ' checkbox and combo.
        chkSearchChannel.Checked = Not _CHANNEL_CANBE_CHANGED
        chkSearchChannel.Enabled = _CHANNEL_CANBE_BROWSED
        cboSearchChannel.Enabled = _CHANNEL_CANBE_BROWSED
        cboSearchChannel.SelectedValue = _CHANNEL

        RaiseEvent FormAfterLoad()


    End Sub

    ''' <summary>
    ''' Tab 0 is the list and allows only Load. Tab 1 is the detail editor and enables save, delete
    ''' and row add/remove. The active tab gets the lighter colour.
    ''' </summary>
    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged

        Dim TabIndex As Integer = ftabMain.SelectedIndex
        Select Case TabIndex
            Case 0
                tbtnSave.Enabled = False
                tbtnDel.Enabled = False
                tbtnLoad.Enabled = True
                tbtnQuery.Enabled = False
                tbtnRowAdd.Enabled = False
                tbtnRowDel.Enabled = False

                DirectCast(ftabMain, FlatTabControl.FlatTabControl).TabPages(0).BackColor = Color.WhiteSmoke
                DirectCast(ftabMain, FlatTabControl.FlatTabControl).TabPages(1).BackColor = Color.Gainsboro

            Case 1
                tbtnSave.Enabled = True
                tbtnDel.Enabled = True
                tbtnLoad.Enabled = False
                tbtnQuery.Enabled = False
                tbtnRowAdd.Enabled = True
                tbtnRowDel.Enabled = True


                DirectCast(ftabMain, FlatTabControl.FlatTabControl).TabPages(0).BackColor = Color.Gainsboro
                DirectCast(ftabMain, FlatTabControl.FlatTabControl).TabPages(1).BackColor = Color.WhiteSmoke
                ' Entering the detail tab with a list row selected opens that row's index. With no
                ' current row, a new record is started instead.
                If DgvMstIteminventory.CurrentRow Is Nothing = False Then
                    uiMstIteminventory_OpenRow(DgvMstIteminventory.CurrentRow.Index)
                Else
                    uiMstIteminventory_NewData()
                End If

        End Select
    End Sub

    ''' <summary>
    ''' During Selecting, SelectedIndex still reports the tab being left. Leaving tab 0 therefore
    ''' asks the save question, and a False answer cancels the switch.
    ''' </summary>
    Private Sub ftabMain_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles ftabMain.Selecting
        Dim TabIndex As Integer = ftabMain.SelectedIndex
        Select Case TabIndex
            Case 0
                Dim strMessage As String = "Data has been changed. " & vbCrLf & "Save data changes ?"
                Dim result As Boolean = uiMstIteminventory_ConfirmSaveBeforeMove(strMessage)
                If result = False Then
                    e.Cancel = True
                End If
            Case 1
        End Select
    End Sub

    Private Sub DgvMstIteminventory_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstIteminventory.CellDoubleClick
        ' Header cells report -1 as their row or column index, so double-clicks on headers are
        ' ignored.
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then Exit Sub
        If DgvMstIteminventory.CurrentRow Is Nothing = False Then
            ' Changing the tab raises SelectedIndexChanged, and that handler opens the
            ' double-clicked row.
            ftabMain.SelectedIndex = 1
        End If
    End Sub
    ''' <summary>
    ''' An empty DataError handler still counts as handling the event. Bad cell values, such as an
    ''' id missing from a combo column's list, therefore raise no default error dialog.
    ''' </summary>
    Private Sub DgvMstIteminventory_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DgvMstIteminventory.DataError

    End Sub

    Private Sub DgvMstIteminventoryruleprice_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DgvMstIteminventoryruleprice.DataError
    End Sub
    Private Sub obj_Season_id_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles obj_Season_id.TextChanged
        Dim obj As TextBox = CType(sender, TextBox)
        ' The colour flags length only: "AB" turns light coral, and "ABC" or longer turns pale
        ' green.
        If obj.Text.Length < 3 Then

            obj.BackColor = Color.LightCoral
        Else
            obj.BackColor = Color.PaleGreen

        End If
    End Sub

    Private Sub obj_Iteminventoryunittype_id_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Iteminventoryunittype_id.SelectedIndexChanged
        Dim compobj As ComboBox = CType(sender, ComboBox)
        Dim str As String
        Try
            ' While a combo is being bound, SelectedValue can be Nothing or the row object, whose
            ' ToString gives its type name. Both states are skipped, and errors are swallowed.
            If compobj.SelectedValue Is Nothing Then Exit Sub
            str = compobj.SelectedValue.ToString

            If str = "System.Data.DataRowView" Then Exit Sub
            ' Type "0" or empty shows every unit. Type "5" gives iteminventoryunit_id='0' or
            ' iteminventoryunittype_id='5', which keeps the "0" placeholder row selectable.
            If str = "0" Or str = "" Then
                tbl_MstIteminventoryUnit_FormHeader.DefaultView.RowFilter = ""
            Else
                tbl_MstIteminventoryUnit_FormHeader.DefaultView.RowFilter = String.Format("iteminventoryunit_id='0' or iteminventoryunittype_id='{0}'", str)
            End If
            ' Resetting the unit to "0" means a unit from the previous type is not left selected
            ' after the list changes.
            obj_Iteminventoryunit_id.SelectedValue = "0"
        Catch ex As Exception
        End Try
    End Sub
    Private Sub DgvMstIteminventoryruleprice_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DgvMstIteminventoryruleprice.EditingControlShowing
        Dim obj As DataGridView = CType(sender, DataGridView)
        If TypeOf e.Control Is TextBox Then
            Dim txtBox As TextBox
            txtBox = e.Control
            ' The grid reuses its editing TextBox between cells. Removing the handler first keeps
            ' it from being attached more than once, and leaves the description column free for
            ' any text.
            RemoveHandler txtBox.KeyPress, AddressOf obj_keypress
            If obj.CurrentCell.OwningColumn.Name <> "iteminventoryruleprice_descr" Then AddHandler txtBox.KeyPress, AddressOf obj_keypress
        End If
    End Sub


    Private Sub DgvMstIteminventorybuffer_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DgvMstIteminventorybuffer.DataError

    End Sub
    Private Sub obj_keypress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim obj As TextBox = CType(sender, TextBox)
        ' Blocks any key that is not a digit, a control key or a dot. Typing "5" or "." passes,
        ' typing "a" is discarded, and backspace passes as a control key.
        If Not Char.IsDigit(e.KeyChar) And Not Char.IsControl(e.KeyChar) AndAlso (e.KeyChar <> "\b" And e.KeyChar <> ".") Then
            e.Handled = True

        End If
    End Sub

    Private Sub btnUpload_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Dim descr As String = obj_Iteminventory_descr.Text
        ' The dialog starts with "*.jpg" in the name box and offers a single JPEG filter.
        With OpenFile
            .FileName = "*.jpg"
            .Filter = "JPEG(*.jpg, *.jpeg)|*.jpg"
            .FilterIndex = 1
            .Title = "Select a File Image"
        End With
        If (OpenFile.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            Dim imgfile As String = OpenFile.FileName

            txtImageAddress.Text = imgfile
            ' Appending a space and then restoring the text raises the box's change notifications
            ' twice and ends on the original text. The image choice itself touches no bound field.
            obj_Iteminventory_descr.Text = descr & " "
            obj_Iteminventory_descr.Text = descr
            ' Takes the text after the last dot. For "C:\pics\a.JPG" this gives "JPG". A name with
            ' no dot gives index 0, so the whole path is used.
            Dim str As String = imgfile.Substring(imgfile.LastIndexOf(".") + 1)
            Try
                Me.Cursor = Cursors.WaitCursor

                ' The extension test ignores case and accepts jpg or bmp. A ".jpeg" file is not
                ' previewed, but its path stays set, so it is still uploaded on save.
                If (IO.File.Exists(imgfile) AndAlso (str.Equals("jpg", StringComparison.OrdinalIgnoreCase) Or str.Equals("bmp", StringComparison.OrdinalIgnoreCase))) Then
                    obj_Picture.Load(imgfile)
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            Finally
                Me.Cursor = Cursors.Arrow
            End Try
        End If
    End Sub


    ''' <summary>
    ''' New rows in the buffer table take the min supplies text as their default minimum. For
    ''' example, typing 10 means later buffer rows start with iteminventorybuffer_min 10.
    ''' </summary>
    Private Sub obj_Iteminventory_minsupplies_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Iteminventory_minsupplies.Validated
        Dim obj As TextBox = CType(sender, TextBox)
        tbl_MstIteminventorybuffer.Columns("iteminventorybuffer_min").DefaultValue = obj.Text
    End Sub

    ''' <summary>
    ''' Works the same way for the maximum: new buffer rows default to the max supplies text.
    ''' </summary>
    Private Sub obj_Iteminventory_maxsupplies_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Iteminventory_maxsupplies.Validated
        Dim obj As TextBox = CType(sender, TextBox)
        tbl_MstIteminventorybuffer.Columns("iteminventorybuffer_max").DefaultValue = obj.Text
    End Sub

    ''' <summary>
    ''' Before a begin balance cell is edited, the row's region decides which choices its branch or
    ''' structure unit combo offers. Those lists are rebuilt for that one cell only.
    ''' </summary>
    Private Sub DgvBeginBalaceInventory_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DgvBeginBalaceInventory.CellBeginEdit
        Me.Cursor = Cursors.WaitCursor
        Dim obj As DataGridView = CType(sender, DataGridView)
        Dim colx As Integer = e.ColumnIndex
        Dim rowx As Integer = e.RowIndex
        Dim curfilter As String
        ' The region is read from the same row. The branch and structure unit lists below both
        ' depend on it.
        Dim str As String = obj.Rows(rowx).Cells("region_id").Value
        curfilter = ""

        If obj.Columns(colx).Name = "branch_id" Then
            Dim branchcell As DataGridViewComboBoxCell = obj.Rows(rowx).Cells(colx)
            Dim dttmp As New DataTable
            ' Branches are fetched again from the service on each edit, filtered by the row's
            ' region id. For region "R1" the filter text is region_id='R1'.
            curfilter = String.Format("region_id='{0}'", str)
            dttmp.Clear()
            DataFillForCombo("branch_id", "branch_name", dttmp, "adm03_MstBranch_SelectComboByRegion", curfilter, "", "")
            ' Disabled branches are hidden, but "0" is kept so an empty choice stays valid
            ' (quoted: Mono compares a text column with a number as numbers, and fails on "B01").
            dttmp.DefaultView.RowFilter = "branch_id='0' or branch_isdisabled=0"
            dttmp.DefaultView.Sort = "branch_name"
            branchcell.DataSource = dttmp
            branchcell.ValueMember = "branch_id"
            branchcell.DisplayMember = "branch_name"

        End If

        If obj.Columns(colx).Name = "strukturunit_id" Then
            Dim strukcell As DataGridViewComboBoxCell
            Dim dttmp As DataTable
            Dim hasil As String = ""
            strukcell = obj.Rows(rowx).Cells("strukturunit_id")
            ' Works on a copy, so the filter and sort stay on this cell and do not affect the
            ' shared structure unit table.
            dttmp = tbl_MstStrukturunit_GridSaldo.Copy
            ' Looks up the structure unit recorded for the row's region. If none is found ("0" or
            ' empty), every unit is shown and the cell is set to "0". If one is found, the list is
            ' limited to that unit plus the placeholder, and it is preselected.
            hasil = clsUtil.GetDataFromDatatable(tbl_MstRegion_GridSaldo, "region_id", "strukturunit_id", str)
            If hasil = "0" Or hasil = "" Then
                dttmp.DefaultView.RowFilter = ""
                strukcell.Value = "0"
            Else
                dttmp.DefaultView.RowFilter = String.Format("strukturunit_id='0' or strukturunit_id='{0}'", hasil)
                strukcell.Value = hasil
            End If
            dttmp.DefaultView.Sort = "strukturunit_name"
            strukcell.DataSource = dttmp
            strukcell.ValueMember = "strukturunit_id"
            strukcell.DisplayMember = "strukturunit_name"

        End If

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' After the region cell of a begin balance row changes, the dependent cells are reset. The
    ''' branch falls back to "0", and the structure unit takes the new region's unit or "0".
    ''' </summary>
    Private Sub DgvBeginBalaceInventory_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvBeginBalaceInventory.CellEndEdit
        Me.Cursor = Cursors.WaitCursor
        Dim obj As DataGridView = CType(sender, DataGridView)
        Dim colx As Integer = e.ColumnIndex

        Dim rowx As Integer = e.RowIndex


        If obj.Columns(colx).Name = "region_id" Then
            Dim hasil As String = ""
            Dim regionid As String = obj.Rows(rowx).Cells("region_id").Value
            Dim branchcell As DataGridViewComboBoxCell = obj.Rows(rowx).Cells("branch_id")
            Dim strukcell As DataGridViewComboBoxCell = obj.Rows(rowx).Cells("strukturunit_id")
            ' Clears any filter on the shared structure unit table and binds the cell back to it.
            ' The new region's unit must be in the list before it can be set as the value.
            tbl_MstStrukturunit_GridSaldo.DefaultView.RowFilter = ""
            strukcell.DataSource = tbl_MstStrukturunit_GridSaldo
            hasil = clsUtil.GetDataFromDatatable(tbl_MstRegion_GridSaldo, "region_id", "strukturunit_id", regionid)

            If hasil = "0" Or hasil = "" Then
                strukcell.Value = "0"
            Else
                strukcell.Value = hasil
            End If
            ' The branch list depends on the region, so any branch chosen for the old region is
            ' dropped back to "0".
            branchcell.Value = "0"
        End If
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub obj_Iteminventory_sellpricedefault_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles obj_Iteminventory_sellpricedefault.TextChanged
    End Sub


End Class
