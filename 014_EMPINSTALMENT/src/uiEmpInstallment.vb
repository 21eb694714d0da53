' Form class that manages employee instalment records: a list tab lets the user browse them and a
' data tab edits one record and its monthly loan lines. Each toolbar override sets a wait cursor,
' calls one uiMstEmployeeExit_ helper, restores the arrow cursor and returns the uiBase handler's
' result. ftabMain.SelectedIndex is state the handlers share: 0 is the list tab and 1 is the data
' tab, and New and Print act on it. InitLayoutUI sets up the captions, docking, both grid layouts
' and which toolbar buttons start enabled. BindingStop removes the data bindings from the editor
' controls.
Partial Public Class uiEmpInstallment
    Inherits uiBase

    ''' <summary>
    ''' WithEvents lets Handles clauses attach to these controls; the obj_ fields are data-entry
    ''' controls, some of which BindingStop unbinds, and the Label fields are captions.
    ''' </summary>
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents obj_Installment_amount As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Employee_name As System.Windows.Forms.Label
    Friend WithEvents obj_Installment_id As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Employeeexit_status As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents obj_Bank_interest As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents obj_Installment_amountyear As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents obj_Installment_number As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents obj_Installment_bank As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents obj_Installment_amountmonth As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents obj_position_id As System.Windows.Forms.ComboBox
    Friend WithEvents obj_department_id As System.Windows.Forms.ComboBox
    Friend WithEvents obj_employee_personalid As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label

    ''' <summary>
    ''' Declared Private, so only code inside this class can raise these events or subscribe to
    ''' them.
    ''' </summary>
    Private Event FormBeforeOpenRow As FormBeforeOpenRowEventHandler
    Private Event FormAfterOpenRow As FormAfterOpenRowEventHandler
    Private Event FormBeforeSave As FormBeforeSaveEventHandler
    Private Event FormAfterSave As FormAfterSaveEventHandler
    Private Event FormBeforeNew As FormBeforeNewEventHandler
    Private Event FormBeforeDelete As FormBeforeDeleteEventHandler
    Private Event FormAfterDelete As FormAfterDeleteEventHandler

    'internal object
    Public WithEvents fLoadingIndicator As frmLoading

    ''' <summary>
    ''' Each click flips the search panel, and FILTER_QUERY_MODE and the Query button's check state
    ''' follow the panel's visibility. Because the panel starts hidden, the first click shows it and
    ''' turns filter mode on, and the second click turns it off.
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
    ''' When the list tab (index 0) is showing, the form moves to the data tab without asking to
    ''' confirm. Only when the data tab is already open does it ask whether to save changes first.
    ''' </summary>
    Public Overrides Function btnNew_Click() As Boolean
        Cursor = Cursors.WaitCursor
        'jika halaman sedang di tab lis, maka pindah tab ke data
        'jika halaman data sudah ditampilkan, maka cek apakah ada perubahan data atau tidak
        'jika berubah, maka state menjadi newdata
        If ftabMain.SelectedIndex = 0 Then
            ftabMain.SelectedIndex = 1
        Else
            ' The prompt is passed to the confirm helper, and its Boolean result decides whether
            ' New continues.
            Dim str As String = "Data has been changed. " & ControlChars.NewLine & "Save data changes ?"
            Dim isafter As Boolean = uiMstEmployeeExit_ConfirmSaveBeforeMove(str)
            ' The cursor is reset here because Exit Function skips the reset at the end. In that
            ' case the function returns the default False and never reaches the new-data call or
            ' the base handler.
            If Not isafter Then
                Cursor = Cursors.Arrow
                Exit Function
            End If
        End If
        ' These calls come after the tab switch or the confirm step, so any unsaved edits are
        ' dealt with before the record is replaced.
        uiMstEmployeeExit_NewData()
        Load_Employee()
        Button1.Enabled = True
        Cursor = Cursors.Arrow
        Return MyBase.btnNew_Click()
    End Function

    Public Overrides Function btnLoad_Click() As Boolean
        ' If the helper throws, the line that resets the cursor never runs and the wait cursor
        ' stays. The same holds for every handler built this way.
        Cursor = Cursors.WaitCursor
        uiMstEmployeeExit_Retrieve()
        Cursor = Cursors.Arrow
        Return MyBase.btnLoad_Click()
    End Function

    Public Overrides Function btnSave_Click() As Boolean
        ' The check runs before the wait cursor is set. When the form has an error, the handler
        ' returns True straight away, with no save and no call to the base handler.
        If uiMstinstallment_FormError() = True Then
            Return True
        End If
        Cursor = Cursors.WaitCursor
        uiMstEmployeeExit_Save()
        Cursor = Cursors.Arrow
        Return MyBase.btnSave_Click()
    End Function

    Public Overrides Function btnPrint_Click() As Boolean
        Cursor = Cursors.WaitCursor
        ' The active tab decides what is printed: the list on tab 0, or the single record on tab
        ' 1. Any other index prints nothing, but the base handler is still called.
        Select Case ftabMain.SelectedIndex
            Case 0
                uiMstEmployeeExit_PrintList(True)
            Case 1
                uiMstEmployeeExit_PrintData(True)
        End Select
        Cursor = Cursors.Arrow
        Return MyBase.btnPrint_Click()
    End Function

    Public Overrides Function btnDel_Click() As Boolean
        Cursor = Cursors.WaitCursor
        uiMstEmployeeExit_Delete()
        Cursor = Cursors.Arrow
        Return MyBase.btnDel_Click()
    End Function

    Public Overrides Function btnRowAdd_Click() As Boolean
        Cursor = Cursors.WaitCursor
        uiMstEmployeeExit_RowDetilAdd()
        Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnRowDel_Click() As Boolean
        Cursor = Cursors.WaitCursor
        uiMstEmployeeExit_RowDetilDelete()
        Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    ''' <summary>
    ''' First, Prev, Next and Last have the same shape: the helper moves the record, and then the
    ''' matching base handler's result is returned.
    ''' </summary>
    Public Overrides Function btnFirst_Click() As Boolean
        Cursor = Cursors.WaitCursor
        uiMstEmployeeExit_First()
        Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnPrev_Click() As Boolean
        Cursor = Cursors.WaitCursor
        uiMstEmployeeExit_Prev()
        Cursor = Cursors.Arrow
        Return MyBase.btnPrev_Click()
    End Function

    Public Overrides Function btnNext_Click() As Boolean
        Cursor = Cursors.WaitCursor
        uiMstEmployeeExit_Next()
        Cursor = Cursors.Arrow
        Return MyBase.btnNext_Click()
    End Function

    Public Overrides Function btnLast_Click() As Boolean
        Cursor = Cursors.WaitCursor
        uiMstEmployeeExit_Last()
        Cursor = Cursors.Arrow
        Return MyBase.btnLast_Click()
    End Function

    Private Function FormatDgvMstInstallment(ByRef objDgv As DataGridView) As Boolean
        ' The columns are cleared first so that calling this again rebuilds the layout and does
        ' not add duplicate columns. All 16 columns are 100 pixels wide.
        objDgv.Columns.Clear()
        With objDgv.Columns
            ' AddRange order sets the display order. The third argument carries the visible header
            ' text, and installment_id is the only combo-box column in the list.
            .AddRange( _
                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                        "transaction_installmentid", _
                        "transaction_installmentid", "transaction_installmentid", _
                        100), _
                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                        "employee_id", _
                        "Employee ID", "employee_id", _
                        100), _
                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                        "employee_personalid", _
                        "NIK", "employee_personalid", _
                        100), _
                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                        "employee_name", _
                         "Name", "employee_name", _
                        100), _
                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                        "transaction_installmentdate", _
                        "Date Installment", "transaction_installmentdate", _
                        100), _
                    CreateDataGridViewColumn(New DataGridViewComboBoxColumn, _
                        "installment_id", _
                      "Installment Name", "installment_id", _
                        100), _
                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                        "installment_amount", _
                        "installment_amount", "installment_amount", _
                        100), _
                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                      "bank_interest", _
                      "Bank Interest", "bank_interest", _
                      100), _
                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                         "installment_amountyear", _
                         "installment_amountyear", "installment_amountyear", _
                         100), _
                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                        "installment_number", _
                        "installment_number", "installment_number", _
                        100), _
                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                        "installment_bank", _
                        "installment_bank", "installment_bank", _
                        100), _
                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                         "installment_amountmonth", _
                         "installment_amountmonth", "installment_amountmonth", _
                         100), _
                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                        "transaction_installmentcreateby", _
                        "transaction_installmentcreateby", "transaction_installmentcreateby", _
                        100), _
                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                        "transaction_installmentcreatedate", _
                        "transaction_installmentcreatedate", "transaction_installmentcreatedate", _
                        100), _
                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                        "transaction_installmentmodifyby", _
                        "transaction_installmentmodifyby", "transaction_installmentmodifyby", _
                        100), _
                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                        "transaction_installmentmodifydate", _
                        "transaction_installmentmodifydate", "transaction_installmentmodifydate", _
                        100))
        End With
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False
        ' With AutoGenerateColumns off, binding a data source fills only the columns defined
        ' above. No extra column is added for each other field in the source.
        objDgv.AutoGenerateColumns = False
        ' No cell in the list grid can be edited, so the grid only lets the user view and select
        ' rows.
        objDgv.ReadOnly = True
        ' The key column stays in the grid, so each row still carries its
        ' transaction_installmentid, but the user cannot see it.
        objDgv.Columns("transaction_installmentid").Visible = False
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
    End Function

    Private Function FormatDgvMstInstallmentdetil(ByRef objDgv As DataGridView) As Boolean
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                        "loan_modifydate", "loan_modifydate", "loan_modifydate", 100)

        ' The detail grid is rebuilt from scratch with nine columns. loan_date uses a calendar
        ' column and loan_paid uses a check-box column.
        objDgv.Columns.Clear()
        With objDgv.Columns
            .AddRange( _
                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                    "transaction_installmentid", "transaction_installmentid", "transaction_installmentid", 100), _
                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                    "transaction_installmentline", "Line", "payment_installmentline", 100), _
                CreateDataGridViewColumn(New DataGridViewCalendarColumn, _
                    "loan_date", "Date", "loan_date", 100), _
                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                    "loan_amount", "Monthly Installment", "loan_amount", 100), _
                CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, _
                "loan_paid", "Status Loan", "loan_paid", 100), _
                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                    "loan_createby", "loan_createby", "loan_createby", 100), _
                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                    "loan_createdate", "loan_createdate", "loan_createdate", 100), _
                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                    "loan_modifyby", "loan_modifyby", "loan_modifyby", 100), _
                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                    "loan_modifydate", "loan_modifydate", "loan_modifydate", 100))
        End With
        ' Users cannot add or delete rows in the grid itself, so rows change only through code
        ' such as the Add Row and Del Row toolbar handlers.
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        ' The key column and the four create/modify audit columns are hidden, which leaves line,
        ' date, amount and paid status visible.
        objDgv.Columns("transaction_installmentid").Visible = False
        objDgv.Columns("loan_createby").Visible = False
        objDgv.Columns("loan_createdate").Visible = False
        objDgv.Columns("loan_modifyby").Visible = False
        objDgv.Columns("loan_modifydate").Visible = False
        ' The grey background marks a column as read-only. After these blocks, every visible
        ' detail column is read-only.
        With objDgv.Columns("transaction_installmentline")
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .DefaultCellStyle.BackColor = Color.Gainsboro
        End With
        With objDgv.Columns("loan_modifyby")
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .DefaultCellStyle.BackColor = Color.Gainsboro
        End With
        With objDgv.Columns("loan_date")
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .DefaultCellStyle.BackColor = Color.Gainsboro
        End With
        With objDgv.Columns("loan_paid")
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .DefaultCellStyle.BackColor = Color.Gainsboro
        End With
        ' The format applies to numeric values, so 1234567.5 shows as 1,234,567.50. A value stored
        ' as a string is shown unchanged.
        With objDgv.Columns("loan_amount")
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = "#,##0.00"
        End With
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
    End Function

    ''' <summary>
    ''' Called to set up the screen. It sets the toolbar captions and layout, formats both grids and
    ''' sets the starting toolbar state.
    ''' </summary>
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

        ' AnchorStyles is a flag enum, and each += adds one distinct bit. The result equals Top Or
        ' Bottom Or Left Or Right, so the tab control stretches with the form. Adding the same
        ' flag twice would carry into another bit instead.
        ftabMain.Anchor = AnchorStyles.Bottom
        ftabMain.Anchor += AnchorStyles.Top
        ftabMain.Anchor += AnchorStyles.Right
        ftabMain.Anchor += AnchorStyles.Left
        ' TabPages(1) is the data tab that btnNew_Click and btnPrint_Click treat as index 1.
        ftabMain.TabPages(1).BackColor = Color.Gainsboro

        ' The search panel starts hidden, which matches the state btnQuery_Click expects on its
        ' first toggle.
        PnlDfSearch.Dock = DockStyle.Top
        PnlDfSearch.Visible = False
        PnlDfMain.Dock = DockStyle.Fill
        DgvMstInstallment.Dock = DockStyle.Fill

        Call FormatDgvMstInstallment(DgvMstInstallment)
        ' DgvMstAssetdetail gets the loan-line detail layout, not the list layout.
        Call FormatDgvMstInstallmentdetil(DgvMstAssetdetail)

        ' At the start, Save, Delete, Add Row, Del Row and Refresh are disabled, while New, Load,
        ' Print, Preview and Query are enabled.
        ToolStripSeparator4.Visible = False
        tbtnSave.Enabled = False
        tbtnDel.Enabled = False
        tbtnLoad.Enabled = True
        tbtnRowAdd.Enabled = False
        tbtnRowDel.Enabled = False
        tbtnNew.Enabled = True
        tbtnPrint.Enabled = True
        tbtnPrintPreview.Enabled = True
        tbtnQuery.Enabled = True
        tbtnRefresh.Enabled = False

        ToolStripSeparator4.Visible = False
    End Function

    ''' <summary>
    ''' Clearing DataBindings lets these controls be bound again. Adding a second binding to the
    ''' same control property raises an ArgumentException. The function always returns True.
    ''' </summary>
    Private Function BindingStop() As Boolean
        obj_Transaction_installmentid.DataBindings.Clear()
        obj_Employee_id.DataBindings.Clear()
        obj_employee_personalid.DataBindings.Clear()
        obj_Employee_name.DataBindings.Clear()
        obj_department_id.DataBindings.Clear()
        obj_position_id.DataBindings.Clear()
        obj_Transaction_installmentdate.DataBindings.Clear()
        obj_Installment_id.DataBindings.Clear()
        obj_Installment_amount.DataBindings.Clear()
        obj_Installment_bank.DataBindings.Clear()
        Return True
    End Function

End Class
