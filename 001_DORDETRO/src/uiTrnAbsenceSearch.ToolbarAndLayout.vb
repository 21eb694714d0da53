' Toolbar and layout code for the absence search form. Each toolbar override shows a wait cursor,
' runs the matching uiTrnOvertime_ routine, restores the arrow cursor and then returns whatever
' the base uiBase handler returns. The Query button toggles the search panel and keeps
' FILTER_QUERY_MODE and the button's check state in step with it. InitLayoutUI sets captions,
' docking and the starting enabled state of the toolbar, and builds the absence and overtime grid
' columns through the FormatDgv helpers, which later Columns("name") lookups depend on.
Partial Class uiTrnAbsenceSearch
    Inherits DORDETRO.uiBase

    Public Overrides Function btnQuery_Click() As Boolean
        ' The panel's own visibility is the toggle state, so each click flips it. InitLayoutUI
        ' starts the panel visible, which means the first click hides it.
        PnlDfSearch.Visible = IIf(PnlDfSearch.Visible, False, True)
        ' FILTER_QUERY_MODE and the button check state follow the new visibility, so all three
        ' stay in agreement after every click.
        If PnlDfSearch.Visible = True Then
            FILTER_QUERY_MODE = True
            tbtnQuery.CheckState = CheckState.Checked
        Else
            FILTER_QUERY_MODE = False

            tbtnQuery.CheckState = CheckState.Unchecked
        End If
        Return MyBase.btnQuery_Click()
    End Function

    Public Overrides Function btnNew_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        ' On the first tab, New only moves to the second tab and then falls through to the base
        ' handler with no save prompt.
        If CType(ftabMain, TabControl).SelectedIndex = 0 Then

            CType(ftabMain, TabControl).SelectedIndex = 1
        Else
            ' On any other tab the user is asked to confirm first. A False answer from the
            ' confirmation routine aborts New before the base handler runs.
            Dim Msg As String = "Data has been changed. " & vbNewLine & "Save data changes ?"
            If uiTrnOvertime_ConfirmSaveBeforeMove(Msg) = False Then
                ' The cursor has to be reset here because this early return skips the reset
                ' further down.
                Me.Cursor = Cursors.Arrow
                Return False
            End If
        End If
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNew_Click()
    End Function

    Public Overrides Function btnLoad_Click() As Boolean
        ' If the form check reports an error, Exit Function returns the default Boolean value
        ' False, so no cursor change, retrieval or base call takes place.
        If uiTrnOvertime_FormError() Then Exit Function

        ' Every handler below uses the same steps: wait cursor, the uiTrnOvertime_ action, arrow
        ' cursor, then the base handler's result as the return value.
        Me.Cursor = Cursors.WaitCursor


        uiTrnOvertime_Retrieve()

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLoad_Click()
    End Function


    Public Overrides Function btnSave_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        uiTrnOvertime_Save()

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnSave_Click()
    End Function

    Public Overrides Function btnPrint_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        uiTrnOvertime_Print()

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrint_Click()
    End Function

    Public Overrides Function btnDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor


        uiTrnOvertime_Delete()

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnDel_Click()
    End Function

    Public Overrides Function btnRowAdd_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        uiTrnOvertime_RowDetilAdd()

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnRowAdd_Click()
    End Function

    Public Overrides Function btnRowDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        uiTrnOvertime_RowDetilDelete()

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnRowDel_Click()
    End Function
    Public Overrides Function btnFirst_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        uiTrnOvertime_First()

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnPrev_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        uiTrnOvertime_Prev()

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrev_Click()
    End Function

    Public Overrides Function btnNext_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor


        uiTrnOvertime_Next()

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNext_Click()
    End Function
    Public Overrides Function btnLast_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        uiTrnOvertime_Last()

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLast_Click()
    End Function


    ''' <summary>
    ''' Clears the given grid and rebuilds it as a read-only employee and absence list. The column
    ''' keys passed here are the ones the Columns("...") lookups at the end of the method use, so
    ''' renaming one means changing its lookup too.
    ''' </summary>
    Private Function FormatDgvMstEmployee(ByRef objDgv As DataGridView) As Boolean
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_createby", "employee_createby", "employee_createby", 100)

        ' Clearing first lets the method run again on the same grid without adding a second set of
        ' columns with the same names.
        objDgv.Columns.Clear()

        With objDgv.Columns
            .AddRange(New DataGridViewColumn() { _
                            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_id", "ID", "employee_id", 100), _
                          CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_name", "Name", "employee_name", 100), _
                           CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_personalid", "NIK", "employee_personalid", 100), _
                           CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_fingerid", "Finger ID", "employee_fingerid", 100), _
                           CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_entrydate", "Entry Date", "employee_entrydate", 100), _
                            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "company_id", "Company", "company_id", 100), _
                            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "office_id", "Office", "office_id", 100), _
                            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "division_id", "Division", "division_id", 100), _
                            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "department_id", "Department", "department_id", 100), _
                            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "unit_id", "Unit", "unit_id", 100), _
                           CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "grade_id", "Grade", "grade_id", 100), _
                           CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "position_id", "Position", "position_id", 100), _
                   CreateDataGridViewColumn(New DataGridViewCalendarColumn, "absence_date", "Date", "absence_date", 100), _
                         CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "absence_tin", "Time In", "absence_tin", 100), _
                         CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "absence_tout", "Time Out", "absence_tout", 100), _
                          CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "absence_code", "Code", "absence_code", 100)})

        End With
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False

        ' With AutoGenerateColumns off, binding a data source shows only the columns defined above
        ' and adds none for the source's other fields.
        objDgv.AutoGenerateColumns = False
        objDgv.ReadOnly = True
        ' The entry date stays among the columns but is hidden, so its value is still reachable
        ' through the grid.
        objDgv.Columns("employee_entrydate").Visible = False
        objDgv.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
    End Function
    ''' <summary>
    ''' Builds the overtime detail grid. Unlike the employee grid it is not set read-only, so cells
    ''' stay editable apart from the two computed columns locked below.
    ''' </summary>
    Private Function FormatDgvAbsenceovertime(ByRef objDgv As DataGridView) As Boolean

        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "absenceovertime_durationovertime", "absenceovertime_durationovertime", "absenceovertime_durationovertime", 100)
        objDgv.Columns.Clear()
        With objDgv.Columns
            ' The three flag columns use check box cells, so their bound values display as ticks.
            ' The key and link fields are created here but hidden below.
            .AddRange(New DataGridViewColumn() { _
                            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "absenceovertime_id", "ID", "absenceovertime_id", 100), _
                          CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "absence_id", "Absence ID", "absence_id", 100), _
                           CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_fingerid", "Finger ID", "employee_fingerid", 100), _
                           CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "absenceovertime_date", "Date", "absenceovertime_date", 100), _
                          CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "absenceovertime_tin", "Time In", "absenceovertime_tin", 100), _
                          CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "absenceovertime_tout", "Time Out", "absenceovertime_tout", 100), _
                          CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "absenceovertime_isholiday", "Is Holiday", "absenceovertime_isholiday", 100), _
                          CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "absenceovertime_ismanual", "Is Manual", "absenceovertime_ismanual", 100), _
                            CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "absenceovertime_isverify", "Verified", "absenceovertime_isverify", 100), _
                         CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "absenceovertime_totalovertime", "Total Overtime", "absenceovertime_totalovertime", 100), _
                           CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "absenceovertime_durationovertime", "Duration Overtime", "absenceovertime_durationovertime", 100), _
                          CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "absenceovertime_amountovertime", "Amount", "absenceovertime_amountovertime", 100)})


        End With
        ' Users cannot add or remove rows directly, so row changes happen only through code such
        ' as the Add Row and Del Row actions.
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        ' The ID, link, finger and amount columns stay in the grid so code can read them, but the
        ' user never sees them.
        objDgv.Columns("absenceovertime_id").Visible = False
        objDgv.Columns("absence_id").Visible = False

        objDgv.Columns("employee_fingerid").Visible = False
        objDgv.Columns("absenceovertime_amountovertime").Visible = False

        ' Total and duration are shaded and made read-only to mark them as values the user cannot
        ' type in.
        objDgv.Columns("absenceovertime_totalovertime").DefaultCellStyle.BackColor = Color.Gainsboro
        objDgv.Columns("absenceovertime_durationovertime").DefaultCellStyle.BackColor = Color.Gainsboro

        objDgv.Columns("absenceovertime_totalovertime").ReadOnly = True
        objDgv.Columns("absenceovertime_durationovertime").ReadOnly = True
    End Function

    ''' <summary>
    ''' Builds the main absence grid, with widths set column by column so the employee name (200)
    ''' gets the most room.
    ''' </summary>
    Private Function FormatDgvAbsence(ByRef objDgv As DataGridView) As Boolean

        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "absence_tout", "absence_tout", "absence_tout", 100)
        objDgv.Columns.Clear()
        With objDgv.Columns
            ' The row, rows, overtime and organisational ID columns are helper fields that code
            ' can reach by name but that are hidden below.
            .AddRange(New DataGridViewColumn() { _
                          CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "absence_id", "Absen ID", "absence_id", 65), _
                          CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_personalid", "NIK", "employee_personalid", 65), _
                          CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_id", "employee_id", "employee_id", 65), _
                         CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_fingerid", "Finger ID", "employee_fingerid", 65), _
                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_name", "Employee Name", "employee_name", 200), _
                             CreateDataGridViewColumn(New DataGridViewCalendarColumn, "absence_date", "Date", "absence_date", 80), _
                       CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "absence_tin", "Time In", "absence_tin", 80), _
                       CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "absence_tout", "Time Out", "absence_tout", 80), _
                         CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "row", "row", "row", 100), _
                         CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "rows", "rows", "rows", 100), _
                         CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "overtime", "overtime", "overtime", 100), _
                         CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "division_id", "division_id", "division_id", 100), _
                         CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "office_id", "office_id", "office_id", 100), _
                         CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "position_id", "position_id", "position_id", 100), _
                         CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "unit_id", "unit_id", "unit_id", 100), _
                         CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "department_id", "department_id", "department_id", 100), _
                       CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "absence_code", "Code", "absence_code", 50)})

        End With
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.Columns("absence_id").Visible = False
        ' Finger ID and name are set visible explicitly, so only NIK, finger ID, name, date, times
        ' and code show to the user.
        objDgv.Columns("employee_fingerid").Visible = True
        objDgv.Columns("employee_name").Visible = True
        objDgv.Columns("row").Visible = False
        objDgv.Columns("rows").Visible = False
        objDgv.Columns("overtime").Visible = False
        objDgv.Columns("division_id").Visible = False
        objDgv.Columns("position_id").Visible = False
        objDgv.Columns("office_id").Visible = False
        objDgv.Columns("unit_id").Visible = False
        objDgv.Columns("department_id").Visible = False
        objDgv.Columns("employee_id").Visible = False
        objDgv.Columns("overtime").Visible = False
        objDgv.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

    End Function
    ''' <summary>
    ''' Sets up the form once: toolbar captions, docking, grid columns and which toolbar buttons
    ''' start enabled.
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

        ' Each += adds one anchor flag. Bottom, Top, Right and Left are 2, 1, 8 and 4, so the
        ' result is 15, all four edges, and the tab control stretches with the form in both
        ' directions. Adding a flag that is already set would carry into another bit, so each one
        ' must appear only once.
        ftabMain.Anchor = AnchorStyles.Bottom
        ftabMain.Anchor += AnchorStyles.Top
        ftabMain.Anchor += AnchorStyles.Right
        ftabMain.Anchor += AnchorStyles.Left

        ' The search panel sits docked at the top, and the main panel fills whatever space is left
        ' below it, so hiding the search panel through Query makes the main area larger.
        PnlDfSearch.Dock = DockStyle.Top
        PnlDfSearch.Visible = True

        PnlDfMain.Dock = DockStyle.Fill

        ' The absence grid fills its container, so its size follows the form.
        DgvMstAbsence.Dock = DockStyle.Fill


        ' Both grids get their columns here, before any data is loaded into them.
        FormatDgvAbsence(DgvMstAbsence)
        FormatDgvAbsenceovertime(DgvAbsenceovertime)


        ' Of the buttons set in this method, only Load starts enabled. First, Previous, Next and
        ' Last are left in whatever state they already have.
        tbtnSave.Enabled = False
        tbtnDel.Enabled = False
        tbtnLoad.Enabled = True

        tbtnRowAdd.Enabled = False

        tbtnRowDel.Enabled = False

        tbtnNew.Enabled = False

        tbtnPrint.Enabled = False
        tbtnPrintPreview.Enabled = False

        tbtnQuery.Enabled = False

        tbtnRefresh.Enabled = False

        ' Hides the separator next to the buttons that start disabled.
        ToolStripSeparator4.Visible = False

    End Function
End Class
