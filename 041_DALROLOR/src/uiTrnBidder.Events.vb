' Handles the events of the bidder transaction form. Tab 0 is for browsing and holds DgvTrnBidder,
' bound to tbl_TrnBidder. Tab 1 is the detail tab and holds the DgvTrnBidderdetil line grid. Load
' reads the host parameters, points wsDataset at the service URL and proxy, fills the channel and
' currency lookups and sets up the toolbar for browsing. Moving to tab 1 opens the grid's current
' row or starts new data, and each tab switch enables the toolbar buttons that fit that tab. In
' the detail grid, the row's currency decides which amount cells can be edited, and value changes
' recompute the row subtotal and the total shown in obj_total.
Imports System.Data.OleDb
Imports System.Web.Services.Protocols
Imports System.Windows.Forms
Imports System.ComponentModel

Partial Public Class uiTrnBidder
    Inherits DALROLOR.uiBase

#Region " Windows Form Designer generated code "

#End Region

#  Region "Property Locals"

#  End Region

#  Region "Property Routine"
    '------------------------------------
    '-----------------------------------

#  End Region

#  Region " Form Event Delegates "

    ''' <summary>
    ''' These are the signatures of the form's before and after events; ByRef parameters let a
    ''' handler change the id, result or Cancel flag that the raising code goes on with.
    ''' </summary>
    Public Delegate Sub FormAfterDeleteEventHandler(ByRef id As Object)
    Public Delegate Sub FormAfterNewEventHandler(ByVal result As Object)
    Public Delegate Sub FormAfterOpenRowEventHandler(ByRef id As Object)
    Public Delegate Sub FormAfterSaveEventHandler(ByRef id As Object, ByVal result As uiBase.FormSaveResult)
    Public Delegate Sub FormBeforeDeleteEventHandler(ByRef id As Object)
    Public Delegate Sub FormBeforeNewEventHandler(ByRef result As Object, ByRef Cancel As Boolean)
    Public Delegate Sub FormBeforeOpenRowEventHandler(ByRef id As Object)
    Public Delegate Sub FormBeforeSaveEventHandler(ByRef id As Object)

#  End Region

#  Region " Form Event "

    ''' <summary>
    ''' Fills result from the new-bidder dialog and unlocks editing; Cancel is never set here, so
    ''' this handler on its own does not stop the new record.
    ''' </summary>
    Private Sub uiTrnBidder_FormBeforeNew(ByRef result As Object, ByRef Cancel As Boolean) Handles Me.FormBeforeNew
        bolCancelNewDialog = False
        result = Open_BidderNew()

        ' These buttons match the tab 1 state set in ftabMain_SelectedIndexChanged; the line grid
        ' is made editable because the approval form sets it read-only after opening a row, and
        ' obj_total is cleared so the previous record's total does not linger.
        tbtnDel.Enabled = True
        tbtnSave.Enabled = True
        tbtnRowAdd.Enabled = True
        tbtnRowDel.Enabled = True
        Me.DgvTrnBidderdetil.ReadOnly = False
        obj_total.Clear()
    End Sub

    Private Sub uiTrnBidder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The disabled tab page is removed at run time, so only index 0 and index 1 remain; the
        ' Select Case blocks on SelectedIndex depend on that.
        Me.ftabMain.TabPages.Remove(Me.ftabMain_Disabled)

        Dim cbo As ComboBox
        Dim colParameter As New Collection()

        cbo = New ComboBox

        ' Every step of Load runs inside this Try, so a failure at any step skips all later steps,
        ' including the toolbar and channel setup, and the Catch reports the error.
        Try
            ' Parameters are read only when a Browser host exists; in a standalone run, _CHANNEL
            ' and the channel flags keep the values they already hold.
            If Not Me.Browser Is Nothing Then
                colParameter = Me.GetParameterCollection(Parameter)
                _PROGID = GetValueFromParameter(colParameter, "PROGID")
                _SESSIONID = GetValueFromParameter(colParameter, "SESSIONID")
                _CHANNEL = GetValueFromParameter(colParameter, "CHANNEL")
                _CHANNEL_CANBE_CHANGED = GetBolValueFromParameter(colParameter, "CHANNEL_CANBE_CHANGED")
                _CHANNEL_CANBE_BROWSED = GetBolValueFromParameter(colParameter, "CHANNEL_CANBE_BROWSED")

                _ITEMINVENTORYTYPE = GetValueFromParameter(colParameter, "ITEMINVENTORYTYPE")
            End If

            Call InitLayoutUI()


            wsDataset.Url = Me.ServiceUrl
            FormatToolbarList()
            ' The value "noproxy" leaves wsDataset with its default proxy; any other value routes
            ' calls through proxyip and proxyport, while local addresses bypass the proxy.
            If Me.proxy = "noproxy" Then
                'do nothing
            Else
                proxyObject = New System.Net.WebProxy(Me.proxyip, Me.proxyport)
                proxyObject.BypassProxyOnLocal = True
                wsDataset.Proxy = proxyObject
            End If

            DgvTrnBidder.DataSource = Me.tbl_TrnBidder

            ' VB gives And precedence over Or, so this reads as (inside a browser and named
            ' MainControl) or (no browser and the product is not TransBrowser); for example, a
            ' standalone run under TransBrowser skips the settings, lookups and combo bindings.
            If Not Me.Browser Is Nothing And Me.Name = "MainControl" Or Me.Browser Is Nothing And Application.ProductName <> "TransBrowser" Then
                Call MergeProgramSetting(_PROGID)
                ' Read once the settings are loaded: before, "page" is empty and CInt of it ends Load.
                Page = GetSetting("page")
                Call DataFillFromCache(tbl_mstChannel, "adm03_MstChannel_Select", "", "")
                Call DataFillFromCache(tbl_MstCurrency_FormHeader, "adm03_MstCurrency_SelectComboDefault", "", "")
                Me.ComboLink(cboSearchChannel, "channel_id", "channel_name", tbl_mstChannel, True)

                Call ComboLink(cbo, "currency_id", "currency_name", tbl_MstCurrency_FormHeader, True)
                ' The grid's currency column is bound to a copy of the header table, so sorting
                ' and binding on one table do not move the other; both tables are sorted by name
                ' only after binding.
                tbl_MstCurrencyGrid = tbl_MstCurrency_FormHeader.Copy()
                Call Me.CreateDataGridViewComboBinding(DgvTrnBidderdetil, "currency_id", "currency_id", "currency_name", tbl_MstCurrencyGrid)
                tbl_MstCurrency_FormHeader.DefaultView.Sort = "currency_name"
                tbl_MstCurrencyGrid.DefaultView.Sort = "currency_name"
            End If

            ' BindingStop runs first so that BindingStart begins from controls that are not yet
            ' bound.
            Call BindingStop()
            Call BindingStart()

            ' The form starts in browse mode, which is the same button state as tab 0 in
            ' ftabMain_SelectedIndexChanged: only Load and Query can be used.
            Me.tbtnSave.Enabled = False
            Me.tbtnDel.Enabled = False
            Me.tbtnLoad.Enabled = True
            Me.tbtnRowAdd.Enabled = False
            Me.tbtnRowDel.Enabled = False
            Me.tbtnQuery.Enabled = True

            ' If the channel cannot be changed, the channel filter starts checked; the combo is
            ' preset to _CHANNEL and is usable only when channel browsing is allowed.
            Me.chkSearchChannel.Checked = Not (_CHANNEL_CANBE_CHANGED)
            Me.chkSearchChannel.Enabled = _CHANNEL_CANBE_BROWSED
            Me.cboSearchChannel.Enabled = _CHANNEL_CANBE_BROWSED
            Me.cboSearchChannel.SelectedValue = _CHANNEL

        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged
        ' Index 0 is the browse tab and index 1 the detail tab; the active tab is painted
        ' WhiteSmoke and the other Gainsboro.
        Select Case ftabMain.SelectedIndex
            Case 0

                Me.tbtnSave.Enabled = False
                Me.tbtnDel.Enabled = False
                Me.tbtnLoad.Enabled = True
                Me.tbtnQuery.Enabled = True
                Me.tbtnRowAdd.Enabled = False
                Me.tbtnRowDel.Enabled = False

                Me.ftabMain.TabPages.Item(0).BackColor = System.Drawing.Color.WhiteSmoke
                Me.ftabMain.TabPages.Item(1).BackColor = System.Drawing.Color.Gainsboro

            Case 1

                Me.tbtnSave.Enabled = True
                Me.tbtnDel.Enabled = True
                Me.tbtnLoad.Enabled = False
                Me.tbtnQuery.Enabled = False
                Me.tbtnRowAdd.Enabled = True
                Me.tbtnRowDel.Enabled = True

                Me.ftabMain.TabPages.Item(0).BackColor = System.Drawing.Color.Gainsboro
                Me.ftabMain.TabPages.Item(1).BackColor = System.Drawing.Color.WhiteSmoke

                ' Entering the detail tab opens the grid's current row by its index; when there is
                ' no current row, for example after an empty query, a new record is started
                ' instead.
                If DgvTrnBidder.CurrentRow IsNot Nothing Then
                    Call uiTrnBidder_OpenRow(DgvTrnBidder.CurrentRow.Index)
                Else
                    Call uiTrnBidder_NewData()
                End If

        End Select
    End Sub

    Private Sub ftabMain_Selecting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles ftabMain.Selecting
        ' The save prompt runs only when SelectedIndex is 0 while Selecting fires; if
        ' uiTrnBidder_ConfirmSaveBeforeMove returns False, the tab change is cancelled and the
        ' current tab stays.
        Select Case ftabMain.SelectedIndex
            Case 0
                Dim bolconfirm As Boolean
                Dim strconfirm As String = "Data has been changed. " + ControlChars.CrLf + "Save data changes ?"

                'confirm saving
                bolconfirm = uiTrnBidder_ConfirmSaveBeforeMove(strconfirm)

                'cancel moving tabmain
                If Not bolconfirm Then
                    e.Cancel = True
                End If
            Case 1

        End Select
    End Sub

    Private Sub DgvTrnBidder_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvTrnBidder.CellDoubleClick
        ' A negative index means a header cell was double-clicked, which must not open a record;
        ' setting SelectedIndex to 1 raises SelectedIndexChanged, and that handler opens the row.
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then Exit Sub
        If DgvTrnBidder.CurrentRow IsNot Nothing Then
            ftabMain.SelectedIndex = 1
        End If
    End Sub

    Private Sub DgvTrnBidderdetil_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvTrnBidderdetil.CellClick
        Dim col_Product_Item As Collection
        Dim obj_Product_Item As Object
        Dim tblProduct_Item As New DataTable
        Dim dgv As DataGridView = CType(sender, DataGridView)

        ' Clicks on the header row are ignored. Only the btn_iteminventory_id column reacts: the
        ' line description is set to the item name in the first row of the returned tblItem table.
        ' Any failure, such as an empty table, is swallowed and leaves the cell unchanged.
        If e.RowIndex < 0 Then Exit Sub
        Try

            Select Case e.ColumnIndex
                Case dgv.Columns("btn_iteminventory_id").Index
                    obj_Product_Item = Open_Prod_Item()

                    If Not obj_Product_Item Is Nothing Then
                        col_Product_Item = CType(obj_Product_Item, Collection)
                        tblProduct_Item = CType(col_Product_Item("tblItem"), DataTable)
                        dgv.Rows(e.RowIndex).Cells("bidderdetil_descr").Value = tblProduct_Item.Rows(0).Item("iteminventory_name")
                    End If

            End Select

        Catch ex As Exception
        End Try
    End Sub

    Private Sub DgvTrnBidderdetil_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvTrnBidderdetil.CellEndEdit

        Me.Cursor = Cursors.WaitCursor
        Dim dgv As DataGridView = CType(sender, DataGridView)
        Dim idxCell As Integer = e.ColumnIndex
        Dim idxRow As Integer = e.RowIndex
        ' Rows in the home currency (the "currency_id" setting) allow editing only
        ' bidderdetil_idr; rows in any other currency allow editing only the foreign amount and
        ' rate. Locked cells are painted Gainsboro.
        If dgv.CurrentRow.Cells("currency_id").Value = GetSetting("currency_id") Then
            dgv.Rows(idxRow).Cells("bidderdetil_idr").ReadOnly = False
            dgv.Rows(idxRow).Cells("bidderdetil_foreign").ReadOnly = True
            dgv.Rows(idxRow).Cells("bidderdetil_foreignrate").ReadOnly = True

            dgv.Rows(idxRow).Cells("bidderdetil_idr").Style.BackColor = Color.White
            dgv.Rows(idxRow).Cells("bidderdetil_foreign").Style.BackColor = Color.Gainsboro
            dgv.Rows(idxRow).Cells("bidderdetil_foreignrate").Style.BackColor = Color.Gainsboro
        Else
            dgv.Rows(idxRow).Cells("bidderdetil_idr").ReadOnly = True
            dgv.Rows(idxRow).Cells("bidderdetil_foreign").ReadOnly = False
            dgv.Rows(idxRow).Cells("bidderdetil_foreignrate").ReadOnly = False

            dgv.Rows(idxRow).Cells("bidderdetil_idr").Style.BackColor = Color.Gainsboro
            dgv.Rows(idxRow).Cells("bidderdetil_foreign").Style.BackColor = Color.White
            dgv.Rows(idxRow).Cells("bidderdetil_foreignrate").Style.BackColor = Color.White
        End If

        ' When the currency itself is edited to the home currency, the rate becomes 1 and the
        ' foreign amount 0, so no old foreign figures stay on the row; EndEdit then commits the
        ' edit.
        If dgv.Columns(idxCell).Name = "currency_id" Then
            Dim str_idr As String

            str_idr = dgv.Rows(idxRow).Cells("currency_id").Value
            If str_idr = GetSetting("currency_id") Then
                dgv.Rows(idxRow).Cells("bidderdetil_foreignrate").Value = 1
                dgv.Rows(idxRow).Cells("bidderdetil_foreign").Value = 0
            End If
            dgv.EndEdit()
        End If

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Runs for every cell that is formatted, so row colours follow the currency even on rows that
    ''' were never clicked or edited; it changes colours only, never ReadOnly.
    ''' </summary>
    Private Sub DgvTrnBidderdetil_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DgvTrnBidderdetil.CellFormatting
        Dim dgv As DataGridView = CType(sender, DataGridView)
        Dim idxCell As Integer = e.ColumnIndex
        Dim idxRow As Integer = e.RowIndex
        If dgv.Rows(idxRow).Cells("currency_id").Value = GetSetting("currency_id") Then
            dgv.Rows(idxRow).Cells("bidderdetil_idr").Style.BackColor = Color.White
            dgv.Rows(idxRow).Cells("bidderdetil_foreign").Style.BackColor = Color.Gainsboro
            dgv.Rows(idxRow).Cells("bidderdetil_foreignrate").Style.BackColor = Color.Gainsboro
        Else
            dgv.Rows(idxRow).Cells("bidderdetil_idr").Style.BackColor = Color.Gainsboro
            dgv.Rows(idxRow).Cells("bidderdetil_foreign").Style.BackColor = Color.White
            dgv.Rows(idxRow).Cells("bidderdetil_foreignrate").Style.BackColor = Color.White
        End If
    End Sub

    Private Sub DgvTrnBidderdetil_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvTrnBidderdetil.CellValueChanged
        Dim colName As String
        Dim dgv As DataGridView = CType(sender, DataGridView)
        Dim result As Decimal

        ' A change to the foreign amount or the rate recomputes bidderdetil_idr, but only for rows
        ' not in the home currency.
        colName = dgv.Columns(e.ColumnIndex).Name
        If colName = "bidderdetil_foreign" Or colName = "bidderdetil_foreignrate" Then
            If dgv.CurrentRow.Cells("currency_id").Value <> GetSetting("currency_id") Then
                Call uiTrnBidder_RowForeignToIDR(dgv.Rows(e.RowIndex).Cells("bidderdetil_idr"), dgv.Rows(e.RowIndex).Cells("bidderdetil_foreign").Value, dgv.Rows(e.RowIndex).Cells("bidderdetil_foreignrate").Value)

            End If
        End If

        ' A change to the IDR amount or quantity recomputes the row subtotal and then the total
        ' over all lines; result starts at 0, and 1234567.5 is shown as 1,234,567.50. If
        ' uiTrnBidder_RowForeignToIDR writes the IDR cell, this event fires again for that column,
        ' so a foreign change carries through to the subtotal and total.
        If colName = "bidderdetil_idr" Or colName = "bidderdetil_qty" Then
            Call uiTrnBidder_QtyToIDR(dgv.Rows(e.RowIndex).Cells("bidderdetil_subtotal"), dgv.Rows(e.RowIndex).Cells("bidderdetil_qty").Value, dgv.Rows(e.RowIndex).Cells("bidderdetil_idr").Value)
            Call uiTrnBidder_RowCalculate(DgvTrnBidderdetil, result)
            obj_total.Text = String.Format("{0:#,##0.00}", result)
        End If
    End Sub

    Private Sub DgvTrnBidderdetil_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DgvTrnBidderdetil.Click

        Dim dgv As DataGridView = CType(sender, DataGridView)
        Try
            ' Applies the same ReadOnly rule as CellEndEdit to the current row on click, so a row
            ' whose currency was loaded rather than edited also gets the right locks; errors such
            ' as having no current row are swallowed.
            If dgv.CurrentRow.Cells("currency_id").Value = GetSetting("currency_id") Then
                If Not dgv Is Nothing Then
                    If dgv.SelectedCells.Count <> 0 Then
                        dgv.CurrentRow.Cells("bidderdetil_idr").ReadOnly = False
                        dgv.CurrentRow.Cells("bidderdetil_foreign").ReadOnly = True
                        dgv.CurrentRow.Cells("bidderdetil_foreignrate").ReadOnly = True
                    End If
                    Exit Sub
                End If
            Else
                If Not dgv Is Nothing Then
                    If dgv.SelectedCells.Count <> 0 Then
                        If dgv.CurrentRow.Cells("currency_id").Value <> GetSetting("currency_id") Then
                            dgv.CurrentRow.Cells("bidderdetil_idr").ReadOnly = True
                            dgv.CurrentRow.Cells("bidderdetil_foreign").ReadOnly = False
                            dgv.CurrentRow.Cells("bidderdetil_foreignrate").ReadOnly = False
                        Else
                            dgv.CurrentRow.Cells("bidderdetil_idr").ReadOnly = False
                            dgv.CurrentRow.Cells("bidderdetil_foreign").ReadOnly = True
                            dgv.CurrentRow.Cells("bidderdetil_foreignrate").ReadOnly = True
                        End If

                    End If
                    Exit Sub
                End If
            End If


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Even an empty handler stops the grid from showing its default data-error dialog, so bad cell
    ''' values are silently ignored.
    ''' </summary>
    Private Sub DgvTrnBidderdetil_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DgvTrnBidderdetil.DataError
    End Sub

    Private Sub DgvTrnBidder_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DgvTrnBidder.CellFormatting

        Dim dgv As DataGridView = CType(sender, DataGridView)
        Dim row As DataGridViewRow = dgv.Rows(e.RowIndex)
        Dim bolIsApproved As Boolean
        Dim bolIsWinner As Boolean
        Dim bolIsLocked As Boolean

        Try
            bolIsApproved = row.Cells("bidder_isapprove").Value
            bolIsWinner = row.Cells("bidder_iswinner").Value
            bolIsLocked = row.Cells("bidder_islocked").Value

            ' Colours follow a priority: approved (Thistle) before winner (LightBlue) before
            ' locked (Gainsboro), otherwise white; for example, a row that is both approved and
            ' locked shows Thistle. If a flag cannot convert to Boolean, the Catch leaves the row
            ' colour unchanged.
            If bolIsApproved = True Then
                row.DefaultCellStyle.BackColor = Color.Thistle
            ElseIf bolIsWinner = True Then
                row.DefaultCellStyle.BackColor = Color.LightBlue
            ElseIf bolIsLocked = True Then
                row.DefaultCellStyle.BackColor = Color.Gainsboro
            Else
                row.DefaultCellStyle.BackColor = Color.White
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub DgvTrnBidder_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DgvTrnBidder.DataError

    End Sub

    Private Sub lnkQueryBuilder_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkQueryBuilder.LinkClicked
        Dim db As New dlgQueryBuilder
        Dim strBuilder As String = ""
        db.ShowInTaskbar = False
        db.StartPosition = FormStartPosition.CenterParent
        ' The builder gets a clone of tbl_TrnBidder, which has the columns but no rows; the text
        ' it returns replaces the advanced search box, even when that text is empty.
        db.Init(Me.txtSearchAdv.Text, tbl_TrnBidder.Clone)
        strBuilder = db.OpenDialog(Me)
        Me.txtSearchAdv.Text = strBuilder
    End Sub

    Private Sub lnkClear_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkClear.LinkClicked
        Me.txtSearchAdv.Text = ""
    End Sub

    Private Sub obj_Rekanan_name_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles obj_Rekanan_name.TextChanged
        Dim txt As TextBox = Me.obj_Rekanan_id
        Dim strValue As String = ""
        Dim objRekananeval As New DataTable
        ' The reset raises lblRating_TextChanged. No rows leaves 0, which shows "Negative"; a
        ' failed lookup is reported and clears lblValue.
        Me.lblRating.Text = 0

        ' The rating lookup uses the id box obj_Rekanan_id, not the name box whose change raised
        ' this event, so the id must be set before the name, as btn_Rekanan_id_Click does.
        If Not txt.Text Is Nothing Then
            strValue = txt.Text.ToString
            'check rating rekanan
            Me.Cursor = Cursors.WaitCursor
            objRekananeval.Clear()
            Try

                Call DataFill(objRekananeval, "adm03_MstRekananevaluation_SelectForBidder", strValue, "", "")

            Catch ex As Exception
                Me.lblValue.Text = ""
                MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            If objRekananeval.Rows.Count > 0 Then
                ' Only the rating from the first returned row is used.
                Me.lblRating.Text = objRekananeval.Rows(0).Item("rekananevaluation_rating")
            End If
            Me.Cursor = Cursors.Arrow
        End If
    End Sub

    Private Sub lblRating_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblRating.TextChanged
        Dim lbl As Label = CType(sender, Label)
        ' IsEmptyText is given "0" as the fallback for empty text. Ratings from 0 to 5 map to a
        ' word and a colour, other numbers leave lblValue as it was, and text that is not numeric
        ' makes CInt throw.
        Select Case CInt(clsUtil.IsEmptyText(lbl.Text, CStr(0)))
            Case 0 : lblValue.Text = "Negative" : lblValue.ForeColor = Color.Gainsboro
            Case 1 : lblValue.Text = "Very Poor" : lblValue.ForeColor = Color.Red
            Case 2 : lblValue.Text = "Poor" : lblValue.ForeColor = Color.Orange
            Case 3 : lblValue.Text = "Average" : lblValue.ForeColor = Color.Gold
            Case 4 : lblValue.Text = "Good" : lblValue.ForeColor = Color.GreenYellow
            Case 5 : lblValue.Text = "Very Good" : lblValue.ForeColor = Color.Lime
        End Select
    End Sub

    Private Sub btnSearchTender_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchTender.Click
        Dim strID As String = ""
        Dim strName As String = ""

        ' The tender filter changes only when the dialog returns True, so cancelling keeps the
        ' previous filter; the tender pickers use dlg_Open, while the rekanan and project pickers
        ' use the paged dlgPage_Open.
        If Me.dlg_Open(strID, strName, "td03_MstTender_Select", "", "tender_id,ID|tender_name,Current Tender", "") = True Then

            Me.objSearchTender_id.Text = strID
            Me.objSearchTender_name.Text = strName
        End If


    End Sub

    Private Sub btnSearchRekanan_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearchRekanan.Click

        Dim strID As String = ""
        Dim strName As String = ""

        If Me.dlgPage_Open(strID, strName, "adm03_MstRekanan_SelectWPage", "", "rekanan_id,ID|rekanan_name,Rekanan", "") = True Then

            objSearchRekanan_id.Text = strID
            objSearchRekanan_name.Text = strName
        End If

    End Sub

    ''' <summary>
    ''' The project id and name are both set from the paged picker, and only on confirmation.
    ''' </summary>
    Private Sub btn_Project_id_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Project_id.Click
        Dim strID As String = ""
        Dim strName As String = ""

        If Me.dlgPage_Open(strID, strName, "bgt03_MstProject_SelectWPage", "", "project_id,ID|project_name,Project", "") = True Then

            obj_Project_id.Text = strID
            obj_Project_name.Text = strName
        End If
    End Sub

    Private Sub btn_Rekanan_id_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Rekanan_id.Click
        Dim strID As String = ""
        Dim strName As String = ""

        ' Setting the id before the name matters, because the name change runs the rating lookup
        ' on obj_Rekanan_id.
        If Me.dlgPage_Open(strID, strName, "adm03_MstRekanan_SelectWPage", "", "rekanan_id,ID|rekanan_name,Rekanan", "") = True Then

            obj_Rekanan_id.Text = strID
            obj_Rekanan_name.Text = strName
        End If
    End Sub

    Private Sub btn_Tender_id_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Tender_id.Click
        Dim strID As String = ""
        Dim strName As String = ""

        If Me.dlg_Open(strID, strName, "td03_MstTender_Select", "", "tender_id,ID|tender_name,Current Tender", "") = True Then

            obj_Tender_id.Text = strID
            obj_Tender_name.Text = strName
        End If
    End Sub

    Private Sub btn_Strukturunit_id_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Strukturunit_id.Click
        Dim strID As String = ""
        Dim strName As String = ""

        ' The strukturunit id and name are replaced only when the dialog returns True.
        If Me.dlg_Open(strID, strName, "adm03_MstStrukturunit_SelectComboDefault", "", "strukturunit_id,ID|strukturunit_name,Struktur Unit", "") = True Then

            obj_Strukturunit_id.Text = strID
            obj_Strukturunit_name.Text = strName
        End If
    End Sub

#End Region
End Class
