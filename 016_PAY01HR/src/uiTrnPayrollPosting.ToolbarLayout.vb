' Toolbar handlers and screen setup for posting payroll by year, month and department. Each
' toolbar override shows a wait cursor, calls one uiTrnPayrollPosting_ helper that does the work,
' restores the arrow cursor and passes control on to the uiBase handler. InitLayoutUI sets
' captions, anchoring and docking, and formats both grids. BindingStop and BindingStart detach and
' reattach the month and year controls on tbl_TrnPayrollPosting_Temp. uiTrnPayrollPosting_NewData
' resets both tables for a fresh entry. uiTrnPayrollPosting_Retrieve loads one page of posting
' years into the list grid and the tree grid.
Imports C1.Win.C1FlexGrid.C1FlexGridBase

Partial Public Class uiTrnPayrollPosting
    Inherits uiBase

#Region "Control Override"
    ''' <summary>
    ''' Toggle Filter Pane
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Function btnQuery_Click() As Boolean
        ' Each click flips the search panel. The lines below keep FILTER_QUERY_MODE and the
        ' toolbar button's check state in step with whether the panel is showing.
        PnlDfSearch.Visible = Not PnlDfSearch.Visible
        If PnlDfSearch.Visible = True Then
            FILTER_QUERY_MODE = True
            Me.tbtnQuery.CheckState = CheckState.Checked
        Else
            FILTER_QUERY_MODE = False
            Me.tbtnQuery.CheckState = CheckState.Unchecked
        End If

        Return MyBase.btnQuery_Click()
    End Function

    ''' <summary>
    ''' Reset Filter and Data
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Function btnNew_Click() As Boolean
        Dim _msg As String
        Dim _retval As Boolean

        Me.Cursor = Cursors.WaitCursor

        ' From the list tab (index 0) the screen just moves to the entry tab with no prompt. From
        ' any other tab the user is first asked whether to save changes. A False answer restores
        ' the cursor and returns False, skipping both the data reset and the base handler.
        If Me.ftabMain.SelectedIndex = 0 Then
            Me.ftabMain.SelectedIndex = 1
        Else
            _msg = "Data has been changed. " & vbCrLf & "Save data changes ?"
            _retval = uiTrnPayrollPosting_ConfirmSaveBeforeMove(_msg)

            If _retval = False Then
                Me.Cursor = Cursors.Arrow
                Return False
            End If
        End If

        uiTrnPayrollPosting_NewData()

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNew_Click()
    End Function

    Public Overrides Function btnLoad_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        DepID = ""
        uiTrnPayrollPosting_Retrieve()

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLoad_Click()
    End Function

    ''' <summary>
    ''' Save & validate data
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Function btnSave_Click() As Boolean
        Dim _retval As Boolean
        ' The error check returns True when the form has errors. In that case the click ends at
        ' once, returning True without saving, without a wait cursor and without calling the base
        ' handler.
        _retval = uiTrnPayrollPosting_FormError()

        If _retval = True Then Return True

        Me.Cursor = Cursors.WaitCursor

        Call uiTrnPayrollPosting_Save()

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnSave_Click()
    End Function

    Public Overrides Function btnPrint_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        uiTrnPayrollPosting_Print(True)

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrint_Click()
    End Function

    ''' <summary>
    ''' Delete current record
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Function btnDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        uiTrnPayrollPosting_Delete()

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnDel_Click()
    End Function

    Public Overrides Function btnRowAdd_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        uiTrnPayrollPosting_RowDetilAdd()

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnRowDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        uiTrnPayrollPosting_RowDetilDelete()

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnFirst_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        uiTrnPayrollPosting_First()

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnPrev_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        uiTrnPayrollPosting_Prev()

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrev_Click()
    End Function

    Public Overrides Function btnNext_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        uiTrnPayrollPosting_Next()

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNext_Click()
    End Function

    Public Overrides Function btnLast_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        uiTrnPayrollPosting_Last()

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLast_Click()
    End Function
#End Region
    ''' <summary>
    ''' DataGridView Column Style Format - TrnPayrollPosting
    ''' </summary>
    ''' <param name="objDgv"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function FormatDgvTrnPayrollPosting(ByRef objDgv As DataGridView) As Boolean
        ' The columns are cleared first so that running the formatter again rebuilds the four
        ' columns instead of adding duplicates.
        objDgv.Columns.Clear()

        objDgv.Columns.AddRange( _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                     "payroll_year", "Tahun", "payroll_year", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                     "payroll_month", "Bulan", "payroll_month", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                     "department_id", "Department", "department_id", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                     "isposted", "Posting", "isposted", 100)
            )

        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False
        ' With auto-generation off, binding tbl_TrnPayrollPostingTahun in
        ' uiTrnPayrollPosting_Retrieve shows only these four columns, whatever else the table
        ' holds.
        objDgv.AutoGenerateColumns = False
        objDgv.ReadOnly = True
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
    End Function

    ''' <summary>
    ''' DataGridView Column Style Format - TrnPayrollPostingDetil
    ''' </summary>
    ''' <param name="objDgv"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function FormatDgvTrnPayrollPostingDetil(ByRef objDgv As DataGridView) As Boolean

        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Payroll_createby", "Payroll_createby", _
                                 "Payroll_createby", 100)

        ' The column set is rebuilt from scratch so that repeated calls, such as one from
        ' InitLayoutUI, do not stack columns.
        objDgv.Columns.Clear()

        objDgv.Columns.AddRange( _
                 CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Payroll_id", "ID", "Payroll_id", 100), _
                 CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Payroll_year", "Year", "Payroll_year", 100), _
                 CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Payroll_month", "Month", "Payroll_month", 100), _
                 CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "department_id", "Department", "department_id", 100), _
                 CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "isposted", "Posting", "isposted", 100), _
                 CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Payroll_createdate", "Create date", "Payroll_createdate", 100), _
                 CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Payroll_createby", "Create by", "Payroll_createby", 100), _
                 CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Payroll_modifydate", "Modify date", "Payroll_modifydate", 100), _
                 CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Payroll_modifyby", "Modify by", "Payroll_modifyby", 100)
            )

        ' Only ID, Department and Posting stay visible. The year, month and audit columns remain
        ' in the grid, so their values can still be read from the rows.
        objDgv.Columns("Payroll_year").Visible = False
        objDgv.Columns("Payroll_month").Visible = False
        objDgv.Columns("Payroll_createdate").Visible = False
        objDgv.Columns("Payroll_createby").Visible = False
        objDgv.Columns("Payroll_modifydate").Visible = False
        objDgv.Columns("Payroll_modifyby").Visible = False

        ' The grey back color on the audit columns only shows if those hidden columns are made
        ' visible again.
        objDgv.Columns("Payroll_createdate").DefaultCellStyle.BackColor = Color.Gainsboro
        objDgv.Columns("Payroll_createby").DefaultCellStyle.BackColor = Color.Gainsboro
        objDgv.Columns("Payroll_modifydate").DefaultCellStyle.BackColor = Color.Gainsboro
        objDgv.Columns("Payroll_modifyby").DefaultCellStyle.BackColor = Color.Gainsboro


        objDgv.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
    End Function

    ''' <summary>
    ''' Assign UI Layout & Format
    ''' </summary>
    ''' <remarks></remarks>
    Private Function InitLayoutUI() As Boolean
        'Set caption toolbar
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

        ftabMain.Anchor = AnchorStyles.Bottom
        ' AnchorStyles is a flag set, and each flag is added only once, so the sums equal Or-ing
        ' all four sides. The tab control therefore stretches with the form in both directions,
        ' and the same pattern follows for the detail tab and both grids.
        ftabMain.Anchor += AnchorStyles.Top
        ftabMain.Anchor += AnchorStyles.Right
        ftabMain.Anchor += AnchorStyles.Left

        ftabDataDetil.Anchor = AnchorStyles.Bottom
        ftabDataDetil.Anchor += AnchorStyles.Top
        ftabDataDetil.Anchor += AnchorStyles.Right
        ftabDataDetil.Anchor += AnchorStyles.Left

        DgvTrnPayrollPosting.Anchor = AnchorStyles.Bottom
        DgvTrnPayrollPosting.Anchor += AnchorStyles.Top
        DgvTrnPayrollPosting.Anchor += AnchorStyles.Right
        DgvTrnPayrollPosting.Anchor += AnchorStyles.Left

        DgvTrnPayrollPostingDetil.Anchor = AnchorStyles.Bottom
        DgvTrnPayrollPostingDetil.Anchor += AnchorStyles.Top
        DgvTrnPayrollPostingDetil.Anchor += AnchorStyles.Right
        DgvTrnPayrollPostingDetil.Anchor += AnchorStyles.Left

        ' Load leaves ftabMain with the list page only.
        If Me.ftabMain.TabPages.Count > 1 Then Me.ftabMain.TabPages(1).BackColor = Color.Gainsboro
        ' The search panel docks to the top and starts hidden; btnQuery_Click toggles it. The main
        ' panel and the list grid fill whatever space is left.
        PnlDfSearch.Dock = DockStyle.Top
        PnlDfSearch.Visible = False
        PnlDfMain.Dock = DockStyle.Fill
        Me.DgvTrnPayrollPosting.Dock = DockStyle.Fill

        ' Both grids are formatted here, once, during layout setup, before any data source is
        ' attached.
        Call FormatDgvTrnPayrollPosting(DgvTrnPayrollPosting)
        Call FormatDgvTrnPayrollPostingDetil(DgvTrnPayrollPostingDetil)

        'Optional, Show/Hide ToolBar's Tombol
        Me.tbtnRowAdd.Visible = True
        Me.tbtnRowDel.Visible = True
        Me.ToolStripSeparator4.Visible = True
        Me.tbtnPrint.Visible = True
    End Function

    ''' <summary>
    ''' Stop component Binding 
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function BindingStop() As Boolean
        'Action object Binding
        obj_Month.DataBindings.Clear()
        ' WinForms rejects a second binding to the same control property, so these bindings must
        ' be cleared before BindingStart is called again.
        obj_Year.DataBindings.Clear()

        Return True
    End Function

    ''' <summary>
    ''' Binds the month selector's SelectedValue and the year control's Text to the current row of
    ''' tbl_TrnPayrollPosting_Temp. The controls therefore follow whichever row that table's
    ''' BindingContext currently points at, such as the blank row added by
    ''' uiTrnPayrollPosting_NewData.
    ''' </summary>
    Private Function BindingStart() As Boolean
        'Action object Binding
        obj_Month.DataBindings.Add(New Binding("SelectedValue", _
                                               Me.tbl_TrnPayrollPosting_Temp, "payroll_month"))
        obj_Year.DataBindings.Add(New Binding("Text", _
                                               Me.tbl_TrnPayrollPosting_Temp, "payroll_year"))

        Return True
    End Function

    ''' <summary>
    ''' Clear Binding, Create & Refresh New Binding
    ''' </summary>
    ''' <remarks></remarks>
    Private Function uiTrnPayrollPosting_NewData() As Boolean
        ' The event is raised before the tables are cleared, so handlers still see the previous
        ' data.
        RaiseEvent FormBeforeNew()

        Call Me.tbl_TrnPayrollPosting_Temp.Clear()
        Call Me.tbl_TrnPayrollPostingDetil.Clear()

        'TrnPayrollPostingDetil
        tbl_TrnPayrollPostingDetil = clsDataset.CreateTblTrnPayrollDetil()


        'Enable Autoincrement
        tbl_TrnPayrollPostingDetil.Columns("payroll_id").DefaultValue = 0
        ' A DataColumn cannot switch on AutoIncrement while it has a non-null default, so the
        ' default is reset to DBNull first. With seed 10 and step 10, new detail rows receive
        ' payroll_id values 10, 20, 30 and so on.
        tbl_TrnPayrollPostingDetil.Columns("payroll_id").DefaultValue = System.DBNull.Value
        tbl_TrnPayrollPostingDetil.Columns("payroll_id").AutoIncrement = True
        tbl_TrnPayrollPostingDetil.Columns("payroll_id").AutoIncrementSeed = 10
        tbl_TrnPayrollPostingDetil.Columns("payroll_id").AutoIncrementStep = 10

        ' The detail table variable was replaced by a new table object above, so the grid must be
        ' pointed at that new object or it would keep showing the old one.
        Me.DgvTrnPayrollPostingDetil.DataSource = tbl_TrnPayrollPostingDetil

        'End Current Edit
        BindingContext(tbl_TrnPayrollPosting_Temp).EndCurrentEdit()

        Try
            'TrnPayrollPosting - Add new blank line
            BindingContext(tbl_TrnPayrollPosting_Temp).AddNew()
            ' Committing the row just created by AddNew makes it the current row, so the month and
            ' year controls bound through BindingStart edit that blank row.
            BindingContext(tbl_TrnPayrollPosting_Temp).EndCurrentEdit()
            BindingContext(tbl_TrnPayrollPostingDetil).EndCurrentEdit()

            're-get table size
            tbl_TrnPayrollPosting_Temp_Size = clsUtil.GetDataTableSize(tbl_TrnPayrollPosting_Temp)
            ' The stored sizes are refreshed after the new row exists, so they describe the reset
            ' tables.
            tbl_TrnPayrollPostingDetil_Size = clsUtil.GetDataTableSize(tbl_TrnPayrollPostingDetil)

        Catch exp As Exception
            ' If adding the blank row fails, the pending row is cancelled so no half-built row
            ' remains in the table before the message is shown.
            BindingContext(tbl_TrnPayrollPosting_Temp).CancelCurrentEdit()
            MessageBox.Show(exp.Message)
        End Try
    End Function

    ''' <summary>
    ''' Load default/all record from database
    ''' </summary>
    ''' <remarks></remarks>
    Private Function uiTrnPayrollPosting_Retrieve() As Boolean

        Dim _FilterStr As String = ""
        Dim _tmpParam As String = ""
        Dim Dv As DataView
        Dim i As Integer
        Dv = New DataView
        ' The filter string stays empty here, so DataFillPage receives no filter condition.
        _FilterStr = _tmpParam

        tbl_TrnPayrollPosting.Clear()

        Try

            ' The page-size text is converted to a number implicitly. Non-numeric text raises an
            ' exception that is reported by the Catch below. Zero or a negative value skips
            ' loading entirely, leaving only the cleared table.
            Page = bnrow.Text

            If Page > 0 Then

                ' The tree grid is emptied and re-formatted before it is refilled, so year nodes
                ' from an earlier load are not left in place.
                Call DgvMstProject.Clear()
                Call format_DgvTree()

                Call DataFillPage(tbl_TrnPayrollPostingTahun, "TrnPayrollPostingTahun_SelectWS", _
                            _FilterStr, Me.bnpage.Text, _
                            Page, _CHANNEL)
                ' The list grid is rebound to the freshly filled year table; its four preset
                ' columns come from FormatDgvTrnPayrollPosting.
                Me.DgvTrnPayrollPosting.DataSource = tbl_TrnPayrollPostingTahun
                'Tampilkan di Master


                Dv = tbl_TrnPayrollPostingTahun.DefaultView


                ' The row counter starts at 1 and advances by one for each year row in the view.
                ' Each loaded year node gets a height of 30, and recursive is then called with
                ' that year's payroll_year text and the same table.
                row = 1
                For i = 0 To Dv.Count - 1
                    Call uiTrnMaster_Project_NodeLoadYear(Dv(i).Row, 0)
                    DgvMstProject.Rows(row).Height = 30

                    row = row + 1
                    recursive(CStr(Dv.Item(i).Item("payroll_year")), tbl_TrnPayrollPostingTahun, 0)

                Next

            End If
        Catch exp As Exception
            ' Failures from the page conversion, the data fill or tree building are shown to the
            ' user and the method returns, leaving whatever was loaded up to that point.
            MsgBox(exp.Message)
        End Try

    End Function

End Class
