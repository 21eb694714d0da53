' Handles the toolbar, grid layout, data binding, new-record setup and list loading for the
' payroll closing screen. Each toolbar override shows a wait cursor, hands the work to a
' uiTrnPayrollPosting_* routine and then returns the base class result. InitLayoutUI sets captions
' and anchors and formats both grids. The month and year controls are bound to
' tbl_TrnPayrollPosting_Temp, and NewData adds a fresh row to that table through its
' BindingContext. Retrieve fills the year table one page at a time and builds one tree node per
' year in DgvMstProject.
Partial Class uiTrnPayrollClosing
    Inherits PAY01HR.uiBase

#Region " Windows Form Designer generated code "
#End Region
#Region " Events Argument "
#End Region

#Region "Loading Indicator"
#End Region


#Region "Toolbar"
    ''' <summary>
    ''' Shows or hides the search panel and keeps FILTER_QUERY_MODE and the button's check state
    ''' matched to it. The first click shows the panel and checks the button, and the second click
    ''' hides it and clears both.
    ''' </summary>
    Public Overrides Function btnQuery_Click() As Boolean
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
    ''' Starting from the list tab (index 0) switches to the detail tab with no prompt. Starting
    ''' from any other tab asks to save first, and if the user declines, the cursor is restored and
    ''' the function leaves with the default False, so no new data is created and the base handler
    ''' is not called.
    ''' </summary>
    Public Overrides Function btnNew_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Dim msg As String
        Dim confirmed As Boolean
        If Me.ftabMain.SelectedIndex = 0 Then
            Me.ftabMain.SelectedIndex = 1
        Else
            msg = "Data has been changed. " & vbCrLf & _
                            "Save data changes ?"
            confirmed = uiTrnPayrollPosting_ConfirmSaveBeforeMove(msg)
            If confirmed = False Then
                Me.Cursor = Cursors.Arrow
                Exit Function
            End If
        End If
        uiTrnPayrollPosting_NewData()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNew_Click()
    End Function

    Public Overrides Function btnLoad_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiTrnPayrollPosting_Retrieve()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLoad_Click()
    End Function

    ''' <summary>
    ''' If validation reports an error, the method returns True straight away. Nothing is saved, the
    ''' cursor is not changed and the base handler is not called.
    ''' </summary>
    Public Overrides Function btnSave_Click() As Boolean
        If uiTrnPayrollPosting_FormError() = True Then Return True
        Me.Cursor = Cursors.WaitCursor
        uiTrnPayrollPosting_Save()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnSave_Click()
    End Function

    Public Overrides Function btnPrint_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiTrnPayrollPosting_Print(True)
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrint_Click()
    End Function

    Public Overrides Function btnDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiTrnPayrollPosting_Delete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnDel_Click()
    End Function

    ''' <summary>
    ''' Adds a detail row and then returns the result of the base First handler.
    ''' </summary>
    Public Overrides Function btnRowAdd_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiTrnPayrollPosting_RowDetilAdd()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    ''' <summary>
    ''' Deletes the selected detail row and then returns the result of the base First handler.
    ''' </summary>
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

#Region "Bisnis Process Spesific"

#Region "Format DataGrid"
    ''' <summary>
    ''' Sets up the master list grid with year, month, department and posting columns, each 100
    ''' wide. The grid is read-only and selects whole rows, and AutoGenerateColumns is off, so only
    ''' these four columns show when a table is bound to it.
    ''' </summary>
    Private Function FormatDgvTrnPayrollPosting(ByRef objDgv As Windows.Forms.DataGridView) As Boolean
        objDgv.Columns.Clear()
        objDgv.Columns.AddRange( _
           CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "payroll_year", "Tahun", "payroll_year", 100), _
           CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "payroll_month", "Bulan", "payroll_month", 100), _
           CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "department_id", "Department", "department_id", 100), _
           CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "isposted", "Posting", "isposted", 100) _
           )
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False
        objDgv.AutoGenerateColumns = False
        objDgv.ReadOnly = True
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
    End Function

    ''' <summary>
    ''' Format AutoGrid kolom untuk tampilan standart
    ''' detil posting payroll
    ''' </summary>
    ''' <param name="objDgv">Object AutoGrid</param>
    ''' <returns>Boolean</returns>
    ''' <remarks></remarks>
    Private Function FormatDgvTrnPayrollPostingDetil(ByRef objDgv As Windows.Forms.DataGridView) As Boolean
        Dim objCol As DataGridViewColumn
        objCol = CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Payroll_createby", "Payroll_createby", "Payroll_createby", 100)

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
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Payroll_modifyby", "Modify by", "Payroll_modifyby", 100) _
        )
        ' The year, month and audit columns stay in the grid for data access but are hidden. Only
        ' the ID, department and posting columns are visible.
        objDgv.Columns("Payroll_year").Visible = False
        objDgv.Columns("Payroll_month").Visible = False
        objDgv.Columns("Payroll_createdate").Visible = False
        objDgv.Columns("Payroll_createby").Visible = False
        objDgv.Columns("Payroll_modifydate").Visible = False
        objDgv.Columns("Payroll_modifyby").Visible = False

        ' These colours only show if the audit columns are made visible again.
        objDgv.Columns("Payroll_createdate").DefaultCellStyle.BackColor = Color.Gainsboro
        objDgv.Columns("Payroll_createby").DefaultCellStyle.BackColor = Color.Gainsboro
        objDgv.Columns("Payroll_modifydate").DefaultCellStyle.BackColor = Color.Gainsboro
        objDgv.Columns("Payroll_modifyby").DefaultCellStyle.BackColor = Color.Gainsboro

        objDgv.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
    End Function
    
#End Region

    ''' <summary>
    ''' Inisialisasi property-property standart pada tampilan standart 
    ''' </summary>
    ''' <returns>Boolean</returns>
    ''' <remarks></remarks>
    Private Function InitLayoutUI() As Boolean
        Me.tbtnNew.Text = "New Data"
        Me.tbtnSave.Text = "Save"
        Me.tbtnPrint.Text = "Print"
        Me.tbtnPrintPreview.Text = "Preview"
        Me.tbtnDel.Text = "Delete"
        Me.tbtnLoad.Text = "Load Data"
        Me.tbtnQuery.Text = "Query"
        Me.tbtnRefresh.Text = "Refresh"
        Me.tbtnRowAdd.Text = "Add Row"
        Me.tbtnRowDel.Text = "Del Row"
        Me.tbtnFirst.Text = "First"
        Me.tbtnLast.Text = "Last"
        Me.tbtnNext.Text = "Next"
        Me.tbtnPrev.Text = "Previous"


        'property anchor grpmain
        Me.ftabMain.Anchor = AnchorStyles.Bottom
        ' AnchorStyles is a flags enum (Top=1, Bottom=2, Left=4, Right=8), so adding the distinct
        ' flags gives 2+1+8+4 = 15, all four edges. The control then stretches with the form.
        ' Adding a flag that is already set would give a different value.
        Me.ftabMain.Anchor += AnchorStyles.Top
        Me.ftabMain.Anchor += AnchorStyles.Right
        Me.ftabMain.Anchor += AnchorStyles.Left

        'property anchor grpdata
        Me.ftabDataDetil.Anchor = AnchorStyles.Bottom
        Me.ftabDataDetil.Anchor += AnchorStyles.Top
        Me.ftabDataDetil.Anchor += AnchorStyles.Right
        Me.ftabDataDetil.Anchor += AnchorStyles.Left


        Me.DgvTrnPayrollPosting.Anchor = AnchorStyles.Bottom
        Me.DgvTrnPayrollPosting.Anchor += AnchorStyles.Top
        Me.DgvTrnPayrollPosting.Anchor += AnchorStyles.Right
        Me.DgvTrnPayrollPosting.Anchor += AnchorStyles.Left

        'grid detil
        Me.DgvTrnPayrollPostingDetil.Anchor = AnchorStyles.Bottom
        Me.DgvTrnPayrollPostingDetil.Anchor += AnchorStyles.Top
        Me.DgvTrnPayrollPostingDetil.Anchor += AnchorStyles.Right
        Me.DgvTrnPayrollPostingDetil.Anchor += AnchorStyles.Left
        ' Load leaves ftabMain with the list page only.
        If ftabMain.TabPages.Count > 1 Then ftabMain.TabPages(1).BackColor = Color.Gainsboro
        ' The search panel docks to the top and starts hidden, and btnQuery_Click shows or hides
        ' it. The main panel and the list grid fill the rest of the space.
        Me.PnlDfSearch.Dock = DockStyle.Top
        Me.PnlDfSearch.Visible = False
        Me.PnlDfMain.Dock = DockStyle.Fill
        Me.DgvTrnPayrollPosting.Dock = DockStyle.Fill

        ' Both grid formatters clear their columns first, so calling InitLayoutUI again rebuilds
        ' the columns rather than adding duplicates.
        Me.FormatDgvTrnPayrollPosting(Me.DgvTrnPayrollPosting) ' DONE DATAGRID STYLING 

        Me.FormatDgvTrnPayrollPostingDetil(Me.DgvTrnPayrollPostingDetil) ' DONE DATAGRID STYLING 

        Me.tbtnRowAdd.Visible = True
        Me.tbtnRowDel.Visible = True
        Me.ToolStripSeparator4.Visible = True ' ROW BUTTON
        Me.tbtnPrint.Visible = True
    End Function

#Region "Binding Object to Table"

    ''' <summary>
    ''' Stop Data Binding
    ''' </summary>
    ''' <returns>TRUE = berhasil; FALSE = gagal</returns>
    Private Function BindingStop() As Boolean
        ' Clears the month and year bindings. A control property can hold only one binding, so
        ' this must run before BindingStart is called again, or adding the same property binding a
        ' second time raises an exception.
        Me.obj_Month.DataBindings.Clear()
        Me.obj_Year.DataBindings.Clear()
        Return True
    End Function

    ''' <summary>
    ''' Mulai Data Binding
    ''' </summary>
    ''' <returns>TRUE = berhasil; FALSE = gagal</returns>
    Private Function BindingStart() As Boolean
        ' The month combo binds SelectedValue, so the stored payroll_month must match the combo's
        ' value member. The year control binds its Text instead.
        Me.obj_Month.DataBindings.Add(New Binding("SelectedValue", Me.tbl_TrnPayrollPosting_Temp, "payroll_month"))
        Me.obj_Year.DataBindings.Add(New Binding("Text", Me.tbl_TrnPayrollPosting_Temp, "payroll_year"))
        Return True
    End Function

#End Region

#Region "Form Operation & Data Manipulation"
    ''' <summary>
    ''' Membuat Data Baru
    ''' </summary>
    ''' <returns>TRUE = berhasil; FALSE = gagal</returns>
    Private Function uiTrnPayrollPosting_NewData() As Boolean
        ' Listeners to FormBeforeNew run before any table is cleared.
        RaiseEvent FormBeforeNew()
        Me.tbl_TrnPayrollPosting_Temp.Clear()
        Me.tbl_TrnPayrollPostingDetil.Clear()
        ' Replaces the detail table with a fresh one from clsDataset, so the grid has to be bound
        ' again afterwards.
        Me.tbl_TrnPayrollPostingDetil = clsDataset.CreateTblTrnPayrollDetil()
        Me.tbl_TrnPayrollPostingDetil.Columns("payroll_id").DefaultValue = 0
        ' The later assignment wins, so payroll_id defaults to DBNull and not 0.
        Me.tbl_TrnPayrollPostingDetil.Columns("payroll_id").DefaultValue = System.DBNull.Value
        ' Gives new detail rows temporary IDs of 10, 20, 30 and so on (seed 10, step 10).
        Me.tbl_TrnPayrollPostingDetil.Columns("payroll_id").AutoIncrement = True
        Me.tbl_TrnPayrollPostingDetil.Columns("payroll_id").AutoIncrementSeed = 10
        Me.tbl_TrnPayrollPostingDetil.Columns("payroll_id").AutoIncrementStep = 10

        Me.DgvTrnPayrollPostingDetil.DataSource = Me.tbl_TrnPayrollPostingDetil
        ' Commits any pending edit on the temp table before the blank row is added, so that edit
        ' is not lost.
        Me.BindingContext(Me.tbl_TrnPayrollPosting_Temp).EndCurrentEdit()
        Try
            ' Adds a blank master row and commits it at once, so the month and year controls bound
            ' to the table show an empty record.
            Me.BindingContext(Me.tbl_TrnPayrollPosting_Temp).AddNew()
            Me.BindingContext(Me.tbl_TrnPayrollPosting_Temp).EndCurrentEdit()
            Me.BindingContext(Me.tbl_TrnPayrollPostingDetil).EndCurrentEdit()
            ' Stores the size of both tables right after setup.
            Me.tbl_TrnPayrollPosting_Temp_Size = clsUtil.GetDataTableSize(Me.tbl_TrnPayrollPosting_Temp)
            Me.tbl_TrnPayrollPostingDetil_Size = clsUtil.GetDataTableSize(Me.tbl_TrnPayrollPostingDetil)
        Catch ex As Exception
            ' If setup fails, the pending new row is cancelled and the message is shown, and the
            ' function returns False.
            Me.BindingContext(Me.tbl_TrnPayrollPosting_Temp).CancelCurrentEdit()
            MessageBox.Show(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Retrieve Master Posting Payroll
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function uiTrnPayrollPosting_Retrieve() As Boolean
        Dim SCRIPT As String = ""
        Dim objrow As DataRow
        Dim objView As New DataView
        Dim i As Integer = 0
        Dim nilai As String = ""
        Dim REP As String = ""
        ' SCRIPT is always empty here, so the stored procedure gets no extra filter text.
        SCRIPT = REP
        Me.tbl_TrnPayrollPosting.Clear()


        Try
            ' The page size comes from the bnrow text box. A value of zero or less skips loading
            ' completely, which leaves the master table cleared and the grids unchanged.
            Page = Me.bnrow.Text
            If Page <= 0 Then
                Exit Try
            End If

            Me.DgvMstProject.Clear()
            Me.format_DgvTree() 'FORMATING COLLUM TREE GRID
            ' Loads one page of year rows into tbl_TrnPayrollPostingTahun through the
            ' TrnPayrollClosingTahun_SelectWS procedure, using the page number in bnpage and the
            ' page size from bnrow.
            Me.DataFillPage(tbl_TrnPayrollPostingTahun, "TrnPayrollClosingTahun_SelectWS", SCRIPT, Me.bnpage.Text, Page, _CHANNEL)

            Me.DgvTrnPayrollPosting.DataSource = tbl_TrnPayrollPostingTahun

            objView = tbl_TrnPayrollPostingTahun.DefaultView
            ' Tree rows are counted from 1. For each year in the default view, a year node is
            ' added and its row is set to height 30. The row counter then moves on before
            ' recursive fills in the children for that year.
            row = 1
            For i = 0 To objView.Count - 1 Step 1
                objrow = objView(i).Row
                uiTrnMaster_Project_NodeLoadYear(objrow, 0)
                Me.DgvMstProject.Rows(row).Height = 30
                row = row + 1
                recursive(objView(i)("payroll_year"), tbl_TrnPayrollPostingTahun, 0)
                Me.DgvMstProject.Tree.Show(0)
            Next
        Catch ex As Exception
            ' Any failure while loading or building the tree is shown in a message box, and the
            ' grids may then be only partly filled.
            MsgBox(ex.Message)
        End Try
    End Function

#End Region


#End Region


End Class
