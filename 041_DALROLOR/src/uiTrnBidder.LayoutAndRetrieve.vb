Partial Public Class uiTrnBidder
    Inherits uiBase

#Region " Toolbar "

    Private Sub bnMovePreviousItem_Click( _
        ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles bnMovePreviousItem.Click
        ' The button is disabled while the retrieve runs so a second click cannot start another
        ' one. Finally turns it back on whether or not an error occurs.
        bnMovePreviousItem.Enabled = False
        Try
            Dim rowPos As Integer
            ' CInt throws on a blank or non-numeric page box, and the catch below shows that
            ' message instead of retrieving.
            rowPos = CInt(bnpage.Text)
            If rowPos > 1 Then
                ' The Integer is converted to text implicitly. Example: page 3 becomes "2", and
                ' the retrieve then loads that page.
                bnpage.Text = rowPos - 1
                Call uiTrnBidder_Retrieve()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            bnMovePreviousItem.Enabled = True
        End Try
    End Sub

    Private Sub bnMoveFirstItem_Click( _
        ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles bnMoveFirstItem.Click
        bnMoveFirstItem.Enabled = False
        ' Unlike Previous and Next, any exception here is dropped without a message.
        Try
            bnpage.Text = 1
            Call uiTrnBidder_Retrieve()
        Catch ex As Exception
        Finally
            bnMoveFirstItem.Enabled = True
        End Try
    End Sub

    Private Sub bnMoveNextItem_Click( _
        ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles bnMoveNextItem.Click
        bnMoveNextItem.Enabled = False
        Try
            Dim rowPos, totPage As Integer
            rowPos = CInt(bnpage.Text)
            totPage = CInt(bntotalPages.Text)
            ' Moves only while the current page is below the total. Example: on page 4 of 4
            ' nothing is retrieved.
            If rowPos < totPage Then
                bnpage.Text = rowPos + 1
                Call uiTrnBidder_Retrieve()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            bnMoveNextItem.Enabled = True
        End Try
    End Sub

    Private Sub bnMoveLastItem_Click( _
        ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles bnMoveLastItem.Click
        bnMoveLastItem.Enabled = False
        Try
            Dim totPage As Integer
            ' A non-numeric total-pages box throws here, and the empty catch leaves the page
            ' unchanged.
            totPage = CInt(bntotalPages.Text)
            bnpage.Text = totPage
            Call uiTrnBidder_Retrieve()
        Catch ex As Exception
        Finally
            bnMoveLastItem.Enabled = True
        End Try
    End Sub

    Private Sub bnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnRefresh.Click
        ' Reloads the page number already shown, with the current filters and row limit.
        Call uiTrnBidder_Retrieve()
    End Sub

#End Region

#Region " Format Grid "

    ''' <summary>
    ''' Rebuilds the list grid from scratch. The names used with Columns(...) below are the same
    ''' strings passed as the second argument in the column list.
    ''' </summary>
    Private Function FormatDgvTrnBidder(ByRef objDgv As DataGridView) As Boolean
        With objDgv
            ' Clearing first means a repeat call does not add a second set of columns.
            .Columns.Clear()
            .Columns.AddRange(New DataGridViewColumn() _
            {CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "bidder_id", "ID", "bidder_id", 85), _
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "bidder_date", "Date", "bidder_date", 70), _
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "tender_name", "Tender", "tender_name", 115), _
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "rekanan_name", "Rekanan", "rekanan_name", 135), _
             CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "bidder_iswinner", "Win", "bidder_iswinner", 35), _
             CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "bidder_isapprove", "Appr", "bidder_isapprove", 35), _
             CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "bidder_islocked", "Lock", "bidder_islocked", 35), _
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "rating_value", "Rate", "rating_value", 35), _
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "rating_name", " ", "rating_name", 100), _
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "project_name", "Project", "project_name", 125), _
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "bidder_descr", "Descr", "bidder_descr", 255), _
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "project_id", "Project", "project_id", 100), _
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "rekanan_id", "Rekanan", "rekanan_id", 100), _
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "strukturunit_id", "Struktur Unit", "strukturunit_id", 100), _
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "strukturunit_name", "Struktur Unit", "strukturunit_name", 100), _
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "tender_id", "Tender", "tender_id", 100)})

            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeRows = False
            ' With auto-generation off, binding tbl_TrnBidder in uiTrnBidder_Retrieve shows only
            ' the columns defined here.
            .AutoGenerateColumns = False
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect

            ' bidder_date is column index 1. The record navigation sets CurrentCell to column 1,
            ' so this column must stay visible.
            .Columns("bidder_date").DefaultCellStyle.Format = "dd/MM/yyyy"
            ' The id columns stay in the grid, hidden, so their values can still be read from the
            ' cells.
            .Columns("project_id").Visible = False
            .Columns("rekanan_id").Visible = False
            .Columns("strukturunit_id").Visible = False
            .Columns("tender_id").Visible = False
        End With
    End Function

    ''' <summary>
    ''' Unlike the other two grids, this grid is not made read-only here. FormAfterOpenRow switches
    ''' it depending on the lock flag.
    ''' </summary>
    Private Function FormatDgvTrnBidderdetil(ByRef objDgv As DataGridView) As Boolean
        With objDgv
            .Columns.Clear()
            .Columns.AddRange(New DataGridViewColumn() _
            {CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "bidderdetil_line", "Line", "bidderdetil_line", 35), _
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "bidder_id", "ID", "bidder_id", 100), _
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "bidderdetil_descr", "Descr", "bidderdetil_descr", 200), _
             CreateDataGridViewColumn(New DataGridViewButtonColumn, "btn_iteminventory_id", "", "btn_iteminventory_id", 20), _
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "bidderdetil_qty", "Qty", "bidderdetil_qty", 100), _
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "bidderdetil_idr", "IDR", "bidderdetil_idr", 100), _
             CreateDataGridViewColumn(New DataGridViewComboBoxColumn, "currency_id", "Curr", "currency_id", 50), _
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "bidderdetil_foreign", "Foreign", "bidderdetil_foreign", 100), _
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "bidderdetil_foreignrate", "Rate", "bidderdetil_foreignrate", 100), _
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "bidderdetil_subtotal", "Subtotal", "bidderdetil_subtotal", 100), _
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "bidderdetil_top", "T.O.P", "bidderdetil_top", 100), _
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "bidderdetil_delivery", "Delivery", "bidderdetil_delivery", 100)})

            ' Line numbers are produced by the table's AutoIncrement setup, so the column is
            ' greyed and made read-only below.
            With .Columns("bidderdetil_line")
                .DefaultCellStyle.BackColor = Color.Gainsboro
            End With
            With .Columns("bidderdetil_qty")
                ' Example: a value of 1234.5 is shown as 1,234.50. The format applies only when
                ' the cell holds a numeric value.
                .DefaultCellStyle.Format = "#,##0.00"
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End With
            With .Columns("bidderdetil_subtotal")
                .DefaultCellStyle.Format = "#,##0.00"
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End With
            With .Columns("bidderdetil_idr")
                .DefaultCellStyle.Format = "#,##0.00"
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End With
            With .Columns("bidderdetil_foreign")
                .DefaultCellStyle.Format = "#,##0.00"
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End With
            With .Columns("bidderdetil_foreignrate")
                .DefaultCellStyle.Format = "#,##0.00"
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End With
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AutoGenerateColumns = False
            ' bidder_id is hidden because the save code fills it for added rows from the master
            ' record.
            .Columns("bidder_id").Visible = False
            .Columns("bidderdetil_line").ReadOnly = True

        End With
    End Function

    ''' <summary>
    ''' Approval rows are display-only. The whole grid is read-only, and rows cannot be added or
    ''' deleted.
    ''' </summary>
    Private Function FormatDgvTrnBidderapproval(ByRef objDgv As DataGridView) As Boolean
        With objDgv
            .Columns.Clear()
            .Columns.AddRange(New DataGridViewColumn() _
            {CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "bidderapproval_line", "Line", "bidderapproval_line", 40), _
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "bidder_id", "ID", "bidder_id", 100), _
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "bidderapproval_seq", "Seq", "bidderapproval_seq", 54), _
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "bidderapproval_action", "Action", "bidderapproval_action", 116), _
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "bidderapproval_header", "Header", "bidderapproval_header", 116), _
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "bidderapproval_name", "Name", "bidderapproval_name", 146), _
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "bidderapproval_position", "Position", "bidderapproval_position", 116), _
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "bidderapproval_username", "User Name", "bidderapproval_username", 100), _
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "bidderapproval_date", "Approval Date", "bidderapproval_date", 100), _
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "bidderapproval_value", "App Value", "bidderapproval_value", 103), _
             CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "bidderapproval_iscommited", "Commit", "bidderapproval_iscommited", 103)})

            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AutoGenerateColumns = False
            .ReadOnly = True
            With objDgv
                With .Columns("bidder_id")
                    .Visible = False
                End With

                With .Columns("bidderapproval_line")
                    .ReadOnly = True
                    .DefaultCellStyle.BackColor = Color.Gainsboro
                End With

                With .Columns("bidderapproval_date")
                    ' This column is shown as dd-MM-yyyy, while the list grid uses dd/MM/yyyy.
                    .DefaultCellStyle.Format = "dd-MM-yyyy"
                End With

            End With
        End With
    End Function

#End Region

#Region " Layout UI "

    Private Function InitLayoutUI() As Boolean
        ' Each AnchorStyles flag is a separate bit and is added only once, so the sum equals all
        ' four sides combined. Adding the same flag twice would carry into another bit.
        ftabMain.Anchor = AnchorStyles.Bottom
        ftabMain.Anchor += AnchorStyles.Top
        ftabMain.Anchor += AnchorStyles.Right
        ftabMain.Anchor += AnchorStyles.Left
        ftabDataDetil.Anchor = AnchorStyles.Bottom
        ftabDataDetil.Anchor += AnchorStyles.Top
        ftabDataDetil.Anchor += AnchorStyles.Right
        ftabDataDetil.Anchor += AnchorStyles.Left

        ' Tab page 1 is the one the navigation code treats as the open-record page, where it
        ' checks SelectedIndex = 1.
        ftabMain.TabPages(1).BackColor = Color.Gainsboro
        PnlDfSearch.Dock = DockStyle.Top
        ' The search panel is docked at the top but hidden, so the list grid fills the main panel.
        PnlDfSearch.Visible = False
        PnlDfMain.Dock = DockStyle.Fill
        DgvTrnBidder.Dock = DockStyle.Fill

        DgvTrnBidderdetil.Anchor = AnchorStyles.Bottom
        DgvTrnBidderdetil.Anchor += AnchorStyles.Top
        DgvTrnBidderdetil.Anchor += AnchorStyles.Right
        DgvTrnBidderdetil.Anchor += AnchorStyles.Left

        DgvTrnBidderapproval.Anchor = AnchorStyles.Bottom
        DgvTrnBidderapproval.Anchor += AnchorStyles.Top
        DgvTrnBidderapproval.Anchor += AnchorStyles.Right
        DgvTrnBidderapproval.Anchor += AnchorStyles.Left

        ' The grids are formatted before any data is bound, so later DataSource assignments use
        ' these columns.
        Call FormatDgvTrnBidder(DgvTrnBidder)
        Call FormatDgvTrnBidderdetil(DgvTrnBidderdetil)
        Call FormatDgvTrnBidderapproval(DgvTrnBidderapproval)

        tbtnRowAdd.Visible = True
        tbtnRowDel.Visible = True
        ToolStripSeparator4.Visible = True
    End Function

#End Region

#Region " Custom "

    ''' <summary>
    ''' Clearing every binding lets BindingStart add them again. Adding a second binding to the same
    ''' control property raises an exception.
    ''' </summary>
    Private Function BindingStop() As Boolean
        obj_Bidder_id.DataBindings.Clear()
        obj_Bidder_date.DataBindings.Clear()
        obj_Bidder_descr.DataBindings.Clear()
        obj_Bidder_iswinner.DataBindings.Clear()
        obj_Bidder_isapprove.DataBindings.Clear()
        obj_Bidder_islocked.DataBindings.Clear()
        obj_Bidder_createby.DataBindings.Clear()
        obj_Bidder_createdate.DataBindings.Clear()
        obj_Bidder_modifyby.DataBindings.Clear()
        obj_Bidder_modifydate.DataBindings.Clear()
        obj_Project_id.DataBindings.Clear()
        obj_Project_name.DataBindings.Clear()
        obj_Rekanan_id.DataBindings.Clear()
        obj_Rekanan_name.DataBindings.Clear()
        obj_Tender_id.DataBindings.Clear()
        obj_Tender_name.DataBindings.Clear()
        obj_Strukturunit_id.DataBindings.Clear()
        obj_Strukturunit_name.DataBindings.Clear()
        ' The two Enabled bindings to search checkboxes are cleared too, because BindingStart
        ' re-adds them.
        txtSearchAdv.DataBindings.Clear()
        objSearchRekanan_name.DataBindings.Clear()

        Return True
    End Function

    ''' <summary>
    ''' Every binding uses tbl_TrnBidder_Temp as its source, so all controls follow that table's
    ''' currency manager and show its current row.
    ''' </summary>
    Private Function BindingStart() As Boolean
        obj_Bidder_id.DataBindings.Add(New Binding("Text", tbl_TrnBidder_Temp, "bidder_id"))
        obj_Bidder_date.DataBindings.Add(New Binding("Text", tbl_TrnBidder_Temp, "bidder_date"))
        obj_Bidder_descr.DataBindings.Add(New Binding("Text", tbl_TrnBidder_Temp, "bidder_descr"))
        obj_Bidder_iswinner.DataBindings.Add(New Binding("Checked", tbl_TrnBidder_Temp, "bidder_iswinner"))
        obj_Bidder_isapprove.DataBindings.Add(New Binding("Checked", tbl_TrnBidder_Temp, "bidder_isapprove"))
        obj_Bidder_islocked.DataBindings.Add(New Binding("Checked", tbl_TrnBidder_Temp, "bidder_islocked"))
        obj_Bidder_createby.DataBindings.Add(New Binding("Text", tbl_TrnBidder_Temp, "bidder_createby"))
        obj_Bidder_createdate.DataBindings.Add(New Binding("Text", tbl_TrnBidder_Temp, "bidder_createdate"))
        obj_Bidder_modifyby.DataBindings.Add(New Binding("Text", tbl_TrnBidder_Temp, "bidder_modifyby"))
        obj_Bidder_modifydate.DataBindings.Add(New Binding("Text", tbl_TrnBidder_Temp, "bidder_modifydate"))
        obj_Project_id.DataBindings.Add(New Binding("Text", tbl_TrnBidder_Temp, "project_id"))
        obj_Project_name.DataBindings.Add(New Binding("Text", tbl_TrnBidder_Temp, "project_name"))
        obj_Rekanan_id.DataBindings.Add(New Binding("Text", tbl_TrnBidder_Temp, "rekanan_id"))
        obj_Rekanan_name.DataBindings.Add(New Binding("Text", tbl_TrnBidder_Temp, "rekanan_name"))
        obj_Tender_id.DataBindings.Add(New Binding("Text", tbl_TrnBidder_Temp, "tender_id"))
        obj_Tender_name.DataBindings.Add(New Binding("Text", tbl_TrnBidder_Temp, "tender_name"))
        obj_Strukturunit_id.DataBindings.Add(New Binding("Text", tbl_TrnBidder_Temp, "strukturunit_id"))
        obj_Strukturunit_name.DataBindings.Add(New Binding("Text", tbl_TrnBidder_Temp, "strukturunit_name"))
        ' The advanced search box is editable only while its checkbox is ticked.
        ' uiTrnBidder_Retrieve also ignores the text unless the box is checked.
        txtSearchAdv.DataBindings.Add(New Binding("Enabled", chkSearchAdv, "Checked"))
        objSearchRekanan_name.DataBindings.Add(New Binding("Enabled", chkSearchRekanan, "Checked"))
        Return True
    End Function

    ''' <summary>
    ''' Declared without a return type, so this returns Object. It is whatever the dialog's
    ''' OpenDialog returns.
    ''' </summary>
    Friend Function Open_BidderNew()
        Dim dlgBidderNew As New dlgTrnBidderNew()
        dlgBidderNew.StartPosition = FormStartPosition.CenterScreen
        dlgBidderNew.ShowInTaskbar = False
        Return dlgBidderNew.OpenDialog(Me, Me, "")
    End Function

    Friend Function Open_Prod_Item()
        Dim dlgBidderNew As New dlgSelect_ItemInventory()
        dlgBidderNew.StartPosition = FormStartPosition.CenterScreen
        dlgBidderNew.ShowInTaskbar = False

        ' The item dialog is given the two item inventory type values before it opens.
        dlgBidderNew.dlgSetData(_ITEMINVENTORYTYPE, _ITEMINVENTORYSUBTYPE)

        Return dlgBidderNew.OpenDialog(Me, Me, "")
    End Function

#End Region

#Region " Retrieve "

    ''' <summary>
    ''' Prepares an empty record. The master temp table gets one added row, the detail table is
    ''' rebuilt, and the approval grid is emptied.
    ''' </summary>
    Private Function uiTrnBidder_NewData() As Boolean
        Dim IsCancel As Boolean

        Dim dataSmallest As New Object
        ' The same dataSmallest object is passed to FormAfterNew. Its handler in this class treats
        ' Nothing as a cancelled dialog and anything else as a Collection.
        RaiseEvent FormBeforeNew(dataSmallest, IsCancel)

        ' A cancel leaves every table untouched and returns False.
        If IsCancel = True Then
            Exit Function
        End If

        tbl_TrnBidder_Temp.Clear()

        tbl_TrnBidderdetil.Clear()
        ' The variable now points to a new table, so the grid is rebound at the end of this block.
        ' BindingContext(tbl_TrnBidderdetil) also refers to the new table from here on.
        tbl_TrnBidderdetil = CreateTblTrnBidderdetil()
        ' Added detail rows carry 0 until the save code copies the master's id into them.
        tbl_TrnBidderdetil.Columns("bidder_id").DefaultValue = 0
        ' DefaultValue must be DBNull before AutoIncrement is switched on, because a DataColumn
        ' refuses AutoIncrement while a default value is set.
        tbl_TrnBidderdetil.Columns("bidderdetil_line").DefaultValue = DBNull.Value
        tbl_TrnBidderdetil.Columns("bidderdetil_line").AutoIncrement = True
        ' Lines are numbered 10, 20, 30 and so on.
        tbl_TrnBidderdetil.Columns("bidderdetil_line").AutoIncrementSeed = 10
        tbl_TrnBidderdetil.Columns("bidderdetil_line").AutoIncrementStep = 10
        DgvTrnBidderdetil.DataSource = tbl_TrnBidderdetil

        tbl_TrnBidderapproval.Clear()
        DgvTrnBidderapproval.DataSource = tbl_TrnBidderapproval

        ' Commits any pending edit on the previous record before the new row is added.
        Me.BindingContext(tbl_TrnBidder_Temp).EndCurrentEdit()
        Try
            ' AddNew appends a row to the temp table and moves the bound controls onto it. The
            ' EndCurrentEdit below commits it as an Added row.
            Me.BindingContext(tbl_TrnBidder_Temp).AddNew()

            Me.BindingContext(tbl_TrnBidder_Temp).EndCurrentEdit()
            Me.BindingContext(tbl_TrnBidderdetil).EndCurrentEdit()

            ' These sizes are the baseline that uiTrnBidder_ConfirmSaveBeforeMove compares against
            ' to detect edits. FormAfterNew measures the master size again after it fills in the
            ' tender fields.
            tbl_TrnBidder_Temp_Size = clsUtil.GetDataTableSize(tbl_TrnBidder_Temp)
            tbl_TrnBidderdetil_Size = clsUtil.GetDataTableSize(tbl_TrnBidderdetil)
        Catch ex As Exception
            MessageBox.Show(ex.Source)
        End Try

        ' This is raised even if the block above failed. The handler then writes into row 0 of the
        ' temp table.
        RaiseEvent FormAfterNew(dataSmallest)
    End Function

    ''' <summary>
    ''' Filters are joined with AND, each in parentheses. Example: with an empty List_Criteria and
    ''' tender and rekanan both ticked, the result is " (t) " followed by " AND  (r) ".
    ''' </summary>
    Friend Function uiTrnBidder_Retrieve() As Boolean
        Dim vl_criteria As String = ""
        Dim rowcount As Integer
        Dim vl_where As String = ""
        Dim vl_where_str As String = ""
        Dim xLimit As Integer

        'prepare filter
        xLimit = 0
        vl_where_str = ""
        vl_where = List_Criteria
        ' With query mode off, only List_Criteria is used and the search checkboxes are ignored.
        If FILTER_QUERY_MODE = True Then
            If chkSearchTender.Checked Then
                vl_where_str = clsUtil.RefParser("tender_id", Me.objSearchTender_id)
                If vl_where = "" Then
                    vl_where = " (" & vl_where_str & ") "
                Else
                    vl_where = vl_where & " AND  (" & vl_where_str & ") "
                End If
            End If
            If chkSearchRekanan.Checked Then
                vl_where_str = clsUtil.RefParser("rekanan_id", Me.objSearchRekanan_id)
                If vl_where = "" Then
                    vl_where = " (" & vl_where_str & ") "
                Else
                    vl_where = vl_where & " AND  (" & vl_where_str & ") "
                End If
            End If
            If chkSearchAdv.Checked Then
                ' A ticked advanced search with blank text adds nothing. Non-blank text is
                ' inserted into the criteria exactly as typed.
                If Trim(txtSearchAdv.Text) <> "" Then
                    vl_where_str = " " & Me.txtSearchAdv.Text & " "
                    If vl_where = "" Then
                        vl_where = " (" & vl_where_str & ") "
                    Else
                        vl_where = vl_where & " AND  (" & vl_where_str & ") "
                    End If
                End If
            End If
        End If
        vl_criteria = vl_where

        Try
            ' A non-numeric row box shows the message, and xLimit stays 0.
            If (CInt(bnrow.Text) > 0) Then
                xLimit = CInt(bnrow.Text)
            Else
                xLimit = 0
            End If
        Catch exc As Exception
            MessageBox.Show("Batasan hanya bisa diisi bilangan bulat. Misalnya 1 s/d 1000" & vbCrLf & exc.Message, _
            mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        'clear grid
        tbl_TrnBidder.Clear()

        'retrieve
        Try

            ' When the limit is 0 or invalid, Page keeps its previous value.
            If xLimit > 0 Then
                Me.Page = xLimit
            End If
            ' Fills one page of results. It passes the criteria, the page number from bnpage and
            ' Me.Page.
            Me.DataFillPage(tbl_TrnBidder, "td03_TrnBidder_SelectBYWS", vl_criteria, CInt(bnpage.Text), Me.Page, Me._CHANNEL)
            If tbl_TrnBidder.Rows.Count > 0 Then
                ' The total match count is read from the "rows" column of the first returned row.
                ' If nothing is returned it stays 0.
                rowcount = tbl_TrnBidder.Rows(0)("rows")
            End If

            'do simple formatting
            DgvTrnBidder.DataSource = tbl_TrnBidder
            ' Total pages is rounded up. Example: 45 rows with a page size of 20 gives 45 Mod 20 =
            ' 5, so Floor(2.25) + 1 = 3. 40 rows gives 2, and 0 rows gives 0.
            bntotalPages.Text = IIf((rowcount Mod Me.Page) > 0, (Math.Floor(rowcount / Me.Page) + 1), rowcount / Me.Page)

            ' Runs after the total is set, because it compares the current page with the total to
            ' decide which navigation buttons are enabled.
            Call FormatToolbarList()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Function

#End Region

End Class
