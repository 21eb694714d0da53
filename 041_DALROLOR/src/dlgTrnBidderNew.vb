''' <summary>
''' A dialog that lists tenders in a read-only grid and lets the user pick one by double-clicking a
''' row. On load, the paging buttons are set from the page text boxes, the grid gets its fixed
''' column layout, and then the grid is bound to tbl_MstTender. The Load and Refresh buttons refill
''' that table through DataFill. A double-click copies the clicked row's project, structure unit and
''' tender fields into a new row of tbl_BillingNew, returns that table through myRetObj inside a
''' Collection under the key "tender", and closes the dialog.
''' </summary>
Public Class dlgTrnBidderNew

#Region " Create the tables "
    ''' <summary>
    ''' Result table for the picked tender; the caller receives this same object through myRetObj,
    ''' so the rows it sees are the ones the double-click handler adds here.
    ''' </summary>
    Friend WithEvents tbl_BillingNew As DataTable = CreateTblTrnBidderNew()
    ''' <summary>
    ''' The table the grid is bound to; it starts with the same seven string columns as
    ''' tbl_BillingNew, and DataFill loads the tender rows into it.
    ''' </summary>
    Friend WithEvents tbl_MstTender As DataTable = CreateTblTrnBidderNew()
    ''' <summary>
    ''' Builds the seven-column, all-string schema used by both fields; every column defaults to an
    ''' empty string, so a row that never sets a column, such as rekanan_id, holds "" rather than
    ''' DBNull.
    ''' </summary>
    Shared Function CreateTblTrnBidderNew() As DataTable
        '--- create table ---
        Dim table As New DataTable
        '--- clear table ---
        table.Columns.Clear()
        '--- add list of column ---
        table.Columns.Add(New DataColumn("project_id", GetType(String)))
        table.Columns.Add(New DataColumn("project_name", GetType(String)))
        table.Columns.Add(New DataColumn("rekanan_id", GetType(String)))
        table.Columns.Add(New DataColumn("strukturunit_id", GetType(String)))
        table.Columns.Add(New DataColumn("strukturunit_name", GetType(String)))
        table.Columns.Add(New DataColumn("tender_id", GetType(String)))
        table.Columns.Add(New DataColumn("tender_name", GetType(String)))


        table.Columns("project_id").DefaultValue = ""
        table.Columns("project_name").DefaultValue = ""
        table.Columns("rekanan_id").DefaultValue = ""
        table.Columns("strukturunit_id").DefaultValue = ""
        table.Columns("strukturunit_name").DefaultValue = ""
        table.Columns("tender_id").DefaultValue = ""
        table.Columns("tender_name").DefaultValue = ""

        Return table
    End Function

    ''' <summary>
    ''' Builds a fuller tender schema with typed date, amount and flag columns, where the id columns
    ''' default to "0" rather than to an empty string.
    ''' </summary>
    Shared Function CreateTblMstTender() As DataTable
        '--- create table ---
        Dim table As New DataTable
        '--- clear table ---
        table.Columns.Clear()
        '--- add list of column ---
        table.Columns.Add(New DataColumn("tender_id", GetType(String)))
        table.Columns.Add(New DataColumn("tender_name", GetType(String)))
        table.Columns.Add(New DataColumn("tender_descr", GetType(String)))
        table.Columns.Add(New DataColumn("tender_date", GetType(Date)))
        table.Columns.Add(New DataColumn("tender_idr", GetType(Decimal)))
        table.Columns.Add(New DataColumn("tender_foreign", GetType(Decimal)))
        table.Columns.Add(New DataColumn("tender_foreignrate", GetType(Decimal)))
        table.Columns.Add(New DataColumn("tender_isclosed", GetType(Boolean)))
        table.Columns.Add(New DataColumn("tender_isposted", GetType(Boolean)))
        table.Columns.Add(New DataColumn("tender_createby", GetType(String)))
        table.Columns.Add(New DataColumn("tender_createdate", GetType(Date)))
        table.Columns.Add(New DataColumn("tender_modifyby", GetType(String)))
        table.Columns.Add(New DataColumn("tender_modifydate", GetType(Date)))
        table.Columns.Add(New DataColumn("project_id", GetType(String)))
        table.Columns.Add(New DataColumn("strukturunit_id", GetType(String)))
        table.Columns.Add(New DataColumn("currency_id", GetType(String)))


        table.Columns("tender_id").DefaultValue = "0"
        table.Columns("tender_name").DefaultValue = ""
        table.Columns("tender_descr").DefaultValue = ""
        ' Now.Date() is read once when the table is built, so rows added later, even on a
        ' following day, still default to the build day's date.
        table.Columns("tender_date").DefaultValue = Now.Date()
        table.Columns("tender_idr").DefaultValue = 0
        table.Columns("tender_foreign").DefaultValue = 0
        table.Columns("tender_foreignrate").DefaultValue = 0
        ' The flag columns are Boolean, so the default of 0 is converted by the column and new
        ' rows start as False.
        table.Columns("tender_isclosed").DefaultValue = 0
        table.Columns("tender_isposted").DefaultValue = 0
        table.Columns("tender_createby").DefaultValue = ""
        table.Columns("tender_createdate").DefaultValue = Now.Date()
        table.Columns("tender_modifyby").DefaultValue = ""
        table.Columns("tender_modifydate").DefaultValue = Now.Date()
        table.Columns("project_id").DefaultValue = "0"
        table.Columns("strukturunit_id").DefaultValue = "0"
        table.Columns("currency_id").DefaultValue = "0"
        Return table
    End Function
#End Region

#Region " Forms Designer "
    ''' <summary>
    ''' Replaces every grid column with a fixed list of fourteen, each made by
    ''' CreateDataGridViewColumn from a name, a header, a bound field name and a width, then sets
    ''' formats, colours, read-only mode and full-row selection.
    ''' </summary>
    Private Function FormatDgvMstTender(ByRef objDgv As DataGridView) As Boolean

        ' Amounts show two decimals with group separators, so 1234567.5 appears as 1,234,567.50
        ' under a culture that uses a comma and a dot.
        Dim strFormatNumber As String = "#,##0.00"
        Dim intAlignNumber As Integer = DataGridViewContentAlignment.MiddleRight
        Dim intAlignCenter As Integer = DataGridViewContentAlignment.MiddleCenter
        ' Dates are shown day first, then month, then a four-digit year, all zero-padded.
        Dim strFormatDate As String = "dd/MM/yyyy"
        Dim intAlignLeft As Integer = DataGridViewContentAlignment.MiddleLeft
        objDgv.Columns.Clear()
        objDgv.Columns.AddRange(CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                                         "tender_id", "ID", "tender_id", 85), _
                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                                         "tender_name", "Title", "tender_name", 125), _
                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                                         "tender_date", "Date", "tender_date", 75), _
                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                                         "tender_idr", "IDR", "tender_idr", 100), _
                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                                         "tender_foreign", "Frg", "tender_foreign", 100), _
                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                                         "tender_foreignrate", "Rate", "tender_foreignrate", 100), _
                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                                         "tender_descr", "Descr", "tender_descr", 125), _
                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                                         "project_id", "Project", "project_id", 125), _
                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                                         "project_name", "Project", "project_name", 125), _
                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                                         "strukturunit_id", "Struktur Unit", "strukturunit_id", 100), _
                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                                         "strukturunit_name", "Struktur Unit", "strukturunit_name", 100), _
                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                                         "currency_id", "Curr", "currency_id", 35), _
                                CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, _
                                                         "tender_isclosed", "Clost", "tender_isclosed", 35), _
                                CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, _
                                                         "tender_isposted", "Post", "tender_isposted", 35))


        With objDgv.Columns("project_name")
            .DefaultCellStyle.Alignment = intAlignLeft
        End With
        With objDgv.Columns("tender_date")
            .DefaultCellStyle.Alignment = intAlignCenter
            .DefaultCellStyle.Format = strFormatDate
        End With
        With objDgv.Columns("tender_idr")
            .DefaultCellStyle.Alignment = intAlignNumber
            .DefaultCellStyle.Format = strFormatNumber
        End With
        With objDgv.Columns("tender_foreign")
            .DefaultCellStyle.Alignment = intAlignNumber
            .DefaultCellStyle.Format = strFormatNumber
        End With
        With objDgv.Columns("tender_foreignrate")
            .DefaultCellStyle.Alignment = intAlignNumber
            .DefaultCellStyle.Format = strFormatNumber
        End With


        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        ' Turning off automatic columns keeps the grid to the fourteen columns above when a
        ' DataSource is bound; this must be set before binding, which is why the Load handler
        ' calls InitLayoutUI first.
        objDgv.AutoGenerateColumns = False
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        ' Freezing tender_name also freezes every column to its left, so ID and Title stay in view
        ' while the other columns scroll sideways.
        objDgv.Columns("tender_name").Frozen = True
        objDgv.ReadOnly = True
        objDgv.Columns("tender_id").DefaultCellStyle.BackColor = Color.Gainsboro
        objDgv.Columns("tender_name").DefaultCellStyle.BackColor = Color.Gainsboro
        objDgv.Columns("tender_date").DefaultCellStyle.BackColor = Color.Gainsboro
        objDgv.Columns("tender_idr").DefaultCellStyle.BackColor = Color.Azure
        objDgv.Columns("tender_foreign").DefaultCellStyle.BackColor = Color.Azure
        objDgv.Columns("tender_foreignrate").DefaultCellStyle.BackColor = Color.Azure
        objDgv.Columns("tender_descr").DefaultCellStyle.BackColor = Color.Gainsboro
        objDgv.Columns("project_id").DefaultCellStyle.BackColor = Color.Gainsboro
        objDgv.Columns("project_name").DefaultCellStyle.BackColor = Color.Gainsboro
        objDgv.Columns("strukturunit_id").DefaultCellStyle.BackColor = Color.Gainsboro
        objDgv.Columns("strukturunit_name").DefaultCellStyle.BackColor = Color.Gainsboro
        objDgv.Columns("currency_id").DefaultCellStyle.BackColor = Color.Gainsboro
        objDgv.Columns("tender_isclosed").DefaultCellStyle.BackColor = Color.Gainsboro
        objDgv.Columns("tender_isposted").DefaultCellStyle.BackColor = Color.Gainsboro

        ' The two id columns are hidden, not removed, because the double-click handler reads their
        ' cell values by name.
        objDgv.Columns("project_id").Visible = False
        objDgv.Columns("strukturunit_id").Visible = False
    End Function

    ''' <summary>
    ''' Fills the form with the grid and applies the column layout; it has to run before the grid
    ''' gets its DataSource.
    ''' </summary>
    Private Function InitLayoutUI() As Boolean
        DgvMstTender.Dock = DockStyle.Fill
        FormatDgvMstTender(DgvMstTender)

    End Function
    ''' <summary>
    ''' Sets which paging buttons are enabled from the page text boxes; both bnpage and bntotalPages
    ''' must hold whole numbers, or CInt throws.
    ''' </summary>
    Private Function FormatToolbarList() As Boolean
        bnList.Visible = True

        bnpage.Enabled = True
        '--- total page ---
        bntotalPages.Enabled = True

        bnRefresh.Enabled = True
        ' A page of 0 is shown as 1, so the checks below treat an unset page as the first page.
        If bnList.Items("bnpage").Text = 0 Then
            bnList.Items("bnpage").Text = 1
        End If
        ' On the last page, the next and last buttons are disabled; with 3 total pages they are
        ' off at page 3 and on at page 1.
        If CInt(bntotalPages.Text) = CInt(bnpage.Text) Then
            bnMoveLastItem.Enabled = False
            bnMoveNextItem.Enabled = False
            bnMoveLastItem.Enabled = False
        Else
            bnMoveLastItem.Enabled = True
            bnMoveNextItem.Enabled = True
            bnMoveLastItem.Enabled = True
        End If

        ' Previous and first are enabled only past page 1, so page 1 of 3 enables next and last
        ' but disables previous and first.
        If CInt(bnpage.Text) > 1 Then
            bnMovePreviousItem.Enabled = True
            bnMoveFirstItem.Enabled = True
        Else
            bnMovePreviousItem.Enabled = False
            bnMoveFirstItem.Enabled = False
        End If

    End Function

#End Region
#Region " UI "
    ''' <summary>
    ''' Clears tbl_MstTender and refills it from the td03_TrnBidder_SelectTender procedure, then
    ''' rebinds the grid; any error is shown in a message box, and because the clear comes first,
    ''' the old rows are gone either way.
    ''' </summary>
    Private Function dlgTrnBidderNew_LoadTender() As Boolean
        Dim stsFind As Boolean
        Dim strFind As String = ""

        Dim intCnt As Integer = 0
        Dim strWhere As String = ""
        ' The filter passed on is always the empty strWhere, so no condition narrows the tender
        ' list.
        strFind = strWhere
        '--- load DataTable ---
        tbl_MstTender.Clear()
        Try
            Dim dt As DataTable = tbl_MstTender
            DataFill(dt, "td03_TrnBidder_SelectTender", strFind, "")
            ' dt refers to the same table object as the field; writing it back changes something
            ' only if DataFill hands back a different table through a ByRef parameter.
            tbl_MstTender = dt
            DgvMstTender.DataSource = tbl_MstTender
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
#End Region

#Region " Events Handle "

    ''' <summary>
    ''' Serves both the Load button and the toolbar's Refresh button.
    ''' </summary>
    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad.Click, bnRefresh.Click
        Call dlgTrnBidderNew_LoadTender()
        ' Binds the grid to the table again when it holds no rows, which also covers an exception
        ' in LoadTender that skipped its own binding.
        If tbl_MstTender.Rows.Count = 0 Then
            DgvMstTender.DataSource = tbl_MstTender
        End If
    End Sub

    ''' <summary>
    ''' The order matters: toolbar state first, then the layout with automatic columns turned off,
    ''' and only then the binding, so the grid shows just the designed columns.
    ''' </summary>
    Private Sub dlgTrnBidderNew_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FormatToolbarList()
        Call InitLayoutUI()
        DgvMstTender.DataSource = tbl_MstTender
    End Sub


    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Turns a double-click on a data row into the dialog's result and closes the dialog.
    ''' </summary>
    Private Sub DgvMstTender_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstTender.CellDoubleClick

        Dim myDG As DataGridView = CType(sender, DataGridView)
        Dim myCol As New Collection

        ' Clicks on a header report an index of -1; they are ignored, and the dialog stays open.
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then Exit Sub
        If Me.DgvMstTender.SelectedRows Is Nothing Then
        Else
            ' The new row takes its defaults from the schema, so rekanan_id, which is not copied,
            ' stays "".
            Dim drNew As DataRow = tbl_BillingNew.NewRow
            ' Each value is read by column name from the clicked grid row, including the hidden id
            ' columns, and passed through clsUtil.IsDbNull with 0 as the second argument.
            drNew.Item("project_id") = clsUtil.IsDbNull(Me.DgvMstTender.Rows(e.RowIndex).Cells("project_id").Value, 0)
            drNew.Item("project_name") = clsUtil.IsDbNull(Me.DgvMstTender.Rows(e.RowIndex).Cells("project_name").Value, 0)
            drNew.Item("strukturunit_id") = clsUtil.IsDbNull(Me.DgvMstTender.Rows(e.RowIndex).Cells("strukturunit_id").Value, 0)
            drNew.Item("strukturunit_name") = clsUtil.IsDbNull(Me.DgvMstTender.Rows(e.RowIndex).Cells("strukturunit_name").Value, 0)
            drNew.Item("tender_id") = clsUtil.IsDbNull(Me.DgvMstTender.Rows(e.RowIndex).Cells("tender_id").Value, 0)
            drNew.Item("tender_name") = clsUtil.IsDbNull(Me.DgvMstTender.Rows(e.RowIndex).Cells("tender_name").Value, 0)
            tbl_BillingNew.Rows.Add(drNew)
        End If

        ' The caller finds the table under the key "tender" in the Collection stored in myRetObj,
        ' and it must read it there after the dialog closes.
        myCol.Add(tbl_BillingNew, "tender", Nothing, Nothing)
        myRetObj = myCol
        Me.Close()

    End Sub

    Private Sub DgvMstTender_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstTender.CellContentClick

    End Sub
#End Region

End Class
