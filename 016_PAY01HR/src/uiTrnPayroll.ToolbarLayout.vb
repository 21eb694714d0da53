' Implements the payroll form's toolbar behaviour, grid layout and data binding. Most toolbar
' overrides show a wait cursor, run the matching uiTrnPayroll_ routine, restore the arrow cursor
' and then return the base class handler's result. InitLayoutUI sets captions, anchoring and
' docking, and it calls both grid formatters, which fix the columns that the bound tables can
' show. uiTrnPayroll_NewData rebuilds the detail table, rebinds its grid and appends a header row
' through the form's BindingContext. uiTrnPayroll_Retrieve refills tbl_TrnPayroll from the
' navigator text boxes, and BindingStart and BindingStop attach and detach the month and year
' controls on tbl_TrnPayroll_Temp.
Imports System.Data
Imports System.Data.SqlClient


Partial Public Class uiTrnPayroll
    Inherits uiBase

#Region "Data Member"
    'DECLARE EVENTS

#End Region

#Region "Query Cretia Mode"

    ''' <summary>
    ''' Toggles the search panel and keeps FILTER_QUERY_MODE and the button's check state in step
    ''' with its visibility, so a second click hides the panel and clears both before the base
    ''' handler runs.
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

#End Region

#Region "Sub Main ToolBar"
    Public Overrides Function btnNew_Click() As Boolean
        Dim ls_dialog As String
        Dim ls_signal As Boolean

        Cursor = Cursors.WaitCursor

        '' Post data jika modif.berbeda dgn data di bind
        If ftabMain.SelectedIndex = 0 Then
            ' When the first tab is showing, the form switches to tab 1 without asking. On any
            ' other tab the user is asked whether to save before the new record is started.
            ftabMain.SelectedIndex = 1
        Else
            ls_dialog = "Data has been changed. " & vbCrLf & _
                        "Save data changes ?"
            ls_signal = uiTrnPayroll_ConfirmSaveBeforeMove(ls_dialog)

            ' A refused confirmation leaves through Exit Function, so the Boolean result is the
            ' default False and neither the new-data routine nor the base handler runs.
            If Not ls_signal Then
                Cursor = Cursors.Arrow
                Exit Function
            End If
        End If

        ' If the new row could not be added, return False before the base handler, with the cursor
        ' already restored.
        If Not uiTrnPayroll_NewData() Then
            Cursor = Cursors.Arrow
            Return False
        End If

        Cursor = Cursors.Arrow
        Return MyBase.btnNew_Click()
    End Function

    Public Overrides Function btnLoad_Click() As Boolean
        Cursor = Cursors.WaitCursor
        uiTrnPayroll_Retrieve()
        Cursor = Cursors.Arrow
        Return MyBase.btnLoad_Click()
    End Function

    Public Overrides Function btnSave_Click() As Boolean
        ' When uiTrnPayroll_FormError reports True, the handler returns True at once, skipping the
        ' save, the cursor change and the base handler.
        If uiTrnPayroll_FormError() Then
            Return True
        End If
        Cursor = Cursors.WaitCursor
        uiTrnPayroll_Save()
        Cursor = Cursors.Arrow
        Return MyBase.btnSave_Click()
    End Function

    ''---20080831---''
    Public Overrides Function btnPrint_Click() As Boolean
        Cursor = Cursors.WaitCursor
        uiTrnPayroll_Print(True)
        Cursor = Cursors.Arrow
        Return MyBase.btnPrint_Click()
    End Function
    ''---End 20080831---''

    Public Overrides Function btnDel_Click() As Boolean
        Cursor = Cursors.WaitCursor
        uiTrnPayroll_Delete()
        Cursor = Cursors.Arrow
        Return MyBase.btnDel_Click()
    End Function

#End Region

#Region "Row Add/Delete Detil ToolBar"

    Public Overrides Function btnRowAdd_Click() As Boolean
        ' The row add and row delete handlers wrap the detail-row routines in the same wait-cursor
        ' pattern as the main toolbar.
        Cursor = Cursors.WaitCursor
        uiTrnPayroll_RowDetilAdd()
        Cursor = Cursors.Arrow

        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnRowDel_Click() As Boolean
        Cursor = Cursors.WaitCursor
        uiTrnPayroll_RowDetilDelete()
        Cursor = Cursors.Arrow

        Return MyBase.btnFirst_Click()
    End Function
#End Region

#Region "Move Record in Grid ToolBar"

    Public Overrides Function btnFirst_Click() As Boolean
        ' Each navigation handler moves the current record through its uiTrnPayroll_ routine
        ' before the base handler runs, so the base sees the new position.
        Cursor = Cursors.WaitCursor
        uiTrnPayroll_First()
        Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnPrev_Click() As Boolean
        Cursor = Cursors.WaitCursor
        uiTrnPayroll_Prev()
        Cursor = Cursors.Arrow
        Return MyBase.btnPrev_Click()
    End Function

    Public Overrides Function btnNext_Click() As Boolean
        Cursor = Cursors.WaitCursor
        uiTrnPayroll_Next()
        Cursor = Cursors.Arrow
        Return MyBase.btnNext_Click()
    End Function

    Public Overrides Function btnLast_Click() As Boolean
        Cursor = Cursors.WaitCursor
        uiTrnPayroll_Last()
        Cursor = Cursors.Arrow
        Return MyBase.btnLast_Click()
    End Function

#End Region

#Region "DGV Format"
    Private Function FormatDgvTrnPayroll(ByRef objDgv As DataGridView) As Boolean

        ' Columns are cleared first so repeated calls do not duplicate them. Together with
        ' AutoGenerateColumns = False, the grid shows only these two columns whatever else the
        ' bound table holds.
        objDgv.Columns.Clear()
        objDgv.Columns.AddRange(New DataGridViewColumn() _
                                {
                                 CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "payroll_year", "Tahun", "payroll_year", 100),
                                 CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "payroll_month", "Bulan", "payroll_month", 100)
                                 })

        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False

        objDgv.AutoGenerateColumns = False
        ' The grid is read-only with full-row selection, so it serves for picking a record and not
        ' for editing.
        objDgv.ReadOnly = True
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
    End Function

    Private Function FormatDgvTrnPayrollDetil(ByRef objDgv As DataGridView) As Boolean
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "Payroll_createby", "Payroll_createby", "Payroll_createby", 100)
        ' Ten columns are added and seven are hidden below, leaving ID, department name and the
        ' posting check box visible.
        objDgv.Columns.Clear()
        objDgv.Columns.AddRange(New DataGridViewColumn() _
                                {
                                 CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "Payroll_id", "ID", "Payroll_id", 100),
                                 CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "Payroll_year", "Year", "Payroll_year", 100),
                                 CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "Payroll_month", "Month", "Payroll_month", 100),
                                 CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "department_id", "Department", "department_id", 100),
                                 CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "department_name", "Department", "department_name", 100),
                                 CreateDataGridViewColumn(New DataGridViewCheckBoxColumn(), "isposted", "Posting", "isposted", 100),
                                 CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "Payroll_createdate", "Create date", "Payroll_createdate", 100),
                                 CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "Payroll_createby", "Create by", "Payroll_createby", 100),
                                 CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "Payroll_modifydate", "Modify date", "Payroll_modifydate", 100),
                                 CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "Payroll_modifyby", "Modify by", "Payroll_modifyby", 100)
                                 })

        ' These lookups use column names, so they depend on the names given to
        ' CreateDataGridViewColumn matching the strings used here.
        objDgv.Columns("department_id").Visible = False
        objDgv.Columns("Payroll_year").Visible = False
        objDgv.Columns("Payroll_month").Visible = False
        objDgv.Columns("Payroll_createdate").Visible = False
        objDgv.Columns("Payroll_createby").Visible = False
        objDgv.Columns("Payroll_modifydate").Visible = False
        objDgv.Columns("Payroll_modifyby").Visible = False

        ' The audit columns get a grey back colour even though they are hidden, so the style
        ' already applies if they are made visible.
        objDgv.Columns("Payroll_createdate").DefaultCellStyle.BackColor = Color.Gainsboro
        objDgv.Columns("Payroll_createby").DefaultCellStyle.BackColor = Color.Gainsboro
        objDgv.Columns("Payroll_modifydate").DefaultCellStyle.BackColor = Color.Gainsboro
        objDgv.Columns("Payroll_modifyby").DefaultCellStyle.BackColor = Color.Gainsboro

        objDgv.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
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

        ' AnchorStyles values are separate bit flags (Top 1, Bottom 2, Left 4, Right 8), so adding
        ' each one once gives 15, the same as Or-ing all four. The control then stretches with
        ' every edge of its container.
        ftabMain.Anchor = AnchorStyles.Bottom
        ftabMain.Anchor += AnchorStyles.Top
        ftabMain.Anchor += AnchorStyles.Right
        ftabMain.Anchor += AnchorStyles.Left

        ftabDataDetil.Anchor = AnchorStyles.Bottom
        ftabDataDetil.Anchor += AnchorStyles.Top
        ftabDataDetil.Anchor += AnchorStyles.Right
        ftabDataDetil.Anchor += AnchorStyles.Left

        DgvTrnPayroll.Anchor = AnchorStyles.Bottom
        DgvTrnPayroll.Anchor += AnchorStyles.Top
        DgvTrnPayroll.Anchor += AnchorStyles.Right
        DgvTrnPayroll.Anchor += AnchorStyles.Left

        DgvTrnPayrollDetil.Anchor = AnchorStyles.Bottom
        DgvTrnPayrollDetil.Anchor += AnchorStyles.Top
        DgvTrnPayrollDetil.Anchor += AnchorStyles.Right
        DgvTrnPayrollDetil.Anchor += AnchorStyles.Left

        ftabMain.TabPages(1).BackColor = Color.Gainsboro

        ' The search panel docks at the top and starts hidden until btnQuery_Click shows it.
        ' PnlDfMain and the header grid fill the remaining space.
        PnlDfSearch.Dock = DockStyle.Top
        PnlDfSearch.Visible = False
        PnlDfMain.Dock = DockStyle.Fill
        DgvTrnPayroll.Dock = DockStyle.Fill
        FormatDgvTrnPayroll(DgvTrnPayroll)
        FormatDgvTrnPayrollDetil(DgvTrnPayrollDetil)

        tbtnRowAdd.Visible = True
        tbtnRowDel.Visible = True
        ToolStripSeparator4.Visible = True
        tbtnPrint.Visible = True

    End Function
#End Region

#Region "Binding For Text Box"
    ''' <summary>
    ''' Clears the month and year bindings. It must run before BindingStart is called again, because
    ''' adding a second binding for the same property on a control raises an exception.
    ''' </summary>
    Private Function BindingStop() As Boolean

        obj_Month.DataBindings.Clear()
        obj_Year.DataBindings.Clear()

        Return True

    End Function

    Private Function BindingStart() As Boolean

        ' Month binds through SelectedValue, so the list control's value member must match the
        ' stored payroll_month values. Year binds directly to Text.
        obj_Month.DataBindings.Add(New Binding("SelectedValue", tbl_TrnPayroll_Temp, "payroll_month"))
        obj_Year.DataBindings.Add(New Binding("Text", tbl_TrnPayroll_Temp, "payroll_year"))

        Return True
    End Function

#End Region

#Region "UI Sub Row Table Method"

    Private Function uiTrnPayroll_NewData() As Boolean

        RaiseEvent FormBeforeNew() '' New Before

        ' Both tables are emptied. The detail table is then replaced by a fresh instance from
        ' clsDataset, so any earlier binding to the old instance is stale.
        tbl_TrnPayroll_Temp.Clear()
        tbl_TrnPayrollDetil.Clear()

        '' Detil Recreate
        tbl_TrnPayrollDetil = clsDataset.CreateTblTrnPayrollDetil()

        tbl_TrnPayrollDetil.Columns("payroll_id").DefaultValue = 0
        tbl_TrnPayrollDetil.Columns("payroll_id").DefaultValue = DBNull.Value
        ' With seed 10 and step 10, the detail rows added after this get payroll_id 10, 20, 30 and
        ' so on.
        tbl_TrnPayrollDetil.Columns("payroll_id").AutoIncrement = True
        tbl_TrnPayrollDetil.Columns("payroll_id").AutoIncrementSeed = 10
        tbl_TrnPayrollDetil.Columns("payroll_id").AutoIncrementStep = 10

        ' The detail grid is pointed at the new table instance, because it would otherwise stay on
        ' the discarded one.
        DgvTrnPayrollDetil.DataSource = tbl_TrnPayrollDetil

        ' Commits any pending edit on the header table before AddNew, so an unfinished edit is not
        ' lost when the new row becomes current.
        Me.BindingContext(tbl_TrnPayroll_Temp).EndCurrentEdit() ''Move Record

        Try
            Me.BindingContext(tbl_TrnPayroll_Temp).AddNew()

            ' Ending the edits right after AddNew commits the blank header row into the table
            ' before the sizes are measured.
            Me.BindingContext(tbl_TrnPayroll_Temp).EndCurrentEdit() ''Move Record
            Me.BindingContext(tbl_TrnPayrollDetil).EndCurrentEdit() ''Move Record

            tbl_TrnPayroll_Temp_Size = clsUtil.GetDataTableSize(tbl_TrnPayroll_Temp)
            tbl_TrnPayrollDetil_Size = clsUtil.GetDataTableSize(tbl_TrnPayrollDetil)

        Catch ex As Exception
            ' On failure, the pending added row is cancelled, the stored sizes are refreshed to
            ' match the tables as they are now, and False is returned so btnNew_Click stops.
            Me.BindingContext(tbl_TrnPayroll_Temp).CancelCurrentEdit()
            tbl_TrnPayroll_Temp_Size = clsUtil.GetDataTableSize(tbl_TrnPayroll_Temp)
            tbl_TrnPayrollDetil_Size = clsUtil.GetDataTableSize(tbl_TrnPayrollDetil)
            MessageBox.Show(ex.Message)
            Return False
        End Try

        Return True


    End Function

    Private Function uiTrnPayroll_Retrieve() As Boolean

        Dim where As String = ""
        Dim pagenumber As Integer = 0

        Dim employment_id As String = ""
        Dim employee_name As String = ""

        where = employee_name

        tbl_TrnPayroll.Clear()

        Try

            ' CInt on the navigator text throws for non-numeric input. That exception is caught
            ' below and shown, and the cleared table is left empty.
            Page = CInt(bnrow.Text)

            ' A page value of zero or less skips the fetch, leaving tbl_TrnPayroll cleared and the
            ' grid binding unchanged.
            If Page > 0 Then
                DataFillPage(tbl_TrnPayroll, "TrnPayroll_SelectWS", where, CInt(bnpage.Text), Page, _CHANNEL)

                DgvTrnPayroll.DataSource = tbl_TrnPayroll
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Function

#End Region
End Class
