' Builds and drives the unposting screen's C1FlexGrid tree. uiTrnPayrollPosting_Retrieve rebuilds
' it from the top: it fills the years, then each year's months (recursive), then each month's
' departments (recursiveDept). For the one department picked with its column 0 button, it also
' adds the employees, with one column per payroll component (recursiveEmployee). The form field
' row is the shared insertion point: each NodeLoad helper inserts at row, and its caller then
' moves row on by one. DepID, BlnID and ThnID carry the picked department into the next rebuild.
' Paging, refresh and the column 6 unpost each end by rebuilding the tree.
Imports System.Data.OleDb

''' <summary>
''' The unposting screen's handlers and what they call, as uiTrnPayrollPosting has them on the
''' same designer: the year/month/department tree, its paging and search panel; the department's
''' button (column 6) unposts a posted department.
''' </summary>
Partial Public Class uiTrnPayrollUnposting
    ''' <summary>
    ''' Reloaded for each employee node; its rows, in name order, give the captions of the component
    ''' columns from 12 on.
    ''' </summary>
    Dim tbl_Component As New DataTable
    ''' <summary>
    ''' Holds the picked department's employee rows for one period.
    ''' </summary>
    Dim tbl_TrnPayrollEmployee As New DataTable
    ''' <summary>
    ''' Department, month and year picked with a column 0 button. recursiveDept expands only the row
    ''' that matches all three and then clears them, so the next rebuild shows no employees unless a
    ''' button is clicked again.
    ''' </summary>
    Dim DepID As String = ""
    Dim BlnID As String = ""
    Dim ThnID As String = ""

    Public Overrides Function btnLoad_Click() As Boolean
        ' The wait cursor covers the whole rebuild, and then MyBase.btnLoad_Click's result is
        ' returned.
        Me.Cursor = Cursors.WaitCursor

        ' Clearing DepID first means this reload expands no department's employees.
        DepID = ""
        uiTrnPayrollPosting_Retrieve()

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLoad_Click()
    End Function

    ''' <summary>
    ''' DataGridView Column Style Format - TrnPayrollPosting
    ''' </summary>
    ''' <param name="objDgv"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function FormatDgvTrnPayrollPosting(ByRef objDgv As DataGridView) As Boolean
        ' Clear drops any columns generated when Load first bound the grid. With
        ' AutoGenerateColumns then off, later DataSource swaps keep just these four columns.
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

        ' The list is view only: rows cannot be added, deleted or resized, and a click selects the
        ' whole row.
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False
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

        ' Only ID, department and posting status stay visible; the grey on the four audit columns
        ' shows only if they are made visible.
        objDgv.Columns("Payroll_year").Visible = False
        objDgv.Columns("Payroll_month").Visible = False
        objDgv.Columns("Payroll_createdate").Visible = False
        objDgv.Columns("Payroll_createby").Visible = False
        objDgv.Columns("Payroll_modifydate").Visible = False
        objDgv.Columns("Payroll_modifyby").Visible = False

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

        ' AnchorStyles is a flags enum with distinct bits, so adding the four values sets all
        ' sides, and the control stretches with the form.
        ftabMain.Anchor = AnchorStyles.Bottom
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
        ' The search panel starts hidden above the list, and the list fills the rest of the page.
        PnlDfSearch.Dock = DockStyle.Top
        PnlDfSearch.Visible = False
        PnlDfMain.Dock = DockStyle.Fill
        Me.DgvTrnPayrollPosting.Dock = DockStyle.Fill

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
        obj_Year.DataBindings.Clear()

        Return True
    End Function

    ''' <summary>
    ''' Load calls BindingStop just before this. Adding a second binding for the same property of a
    ''' control throws, so a repeated start needs the old bindings removed first.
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
        RaiseEvent FormBeforeNew()

        ' The header table and the old detail table are emptied before the detail is replaced by a
        ' new table from clsDataset.
        Call Me.tbl_TrnPayrollPosting_Temp.Clear()
        Call Me.tbl_TrnPayrollPostingDetil.Clear()

        'TrnPayrollPostingDetil
        tbl_TrnPayrollPostingDetil = clsDataset.CreateTblTrnPayrollDetil()


        'Enable Autoincrement
        tbl_TrnPayrollPostingDetil.Columns("payroll_id").DefaultValue = 0
        ' DefaultValue ends as DBNull before AutoIncrement is switched on, so new detail rows get
        ' generated ids. With seed 10 and step 10, these run 10, 20, 30 and so on.
        tbl_TrnPayrollPostingDetil.Columns("payroll_id").DefaultValue = System.DBNull.Value
        tbl_TrnPayrollPostingDetil.Columns("payroll_id").AutoIncrement = True
        tbl_TrnPayrollPostingDetil.Columns("payroll_id").AutoIncrementSeed = 10
        tbl_TrnPayrollPostingDetil.Columns("payroll_id").AutoIncrementStep = 10

        ' The grid is rebound because it still points at the table object that was just replaced.
        Me.DgvTrnPayrollPostingDetil.DataSource = tbl_TrnPayrollPostingDetil

        'End Current Edit
        BindingContext(tbl_TrnPayrollPosting_Temp).EndCurrentEdit()

        ' AddNew puts one blank header row in tbl_TrnPayrollPosting_Temp for the bound month and
        ' year controls to edit. If that fails, the pending row is cancelled and the error is
        ' shown.
        Try
            'TrnPayrollPosting - Add new blank line
            BindingContext(tbl_TrnPayrollPosting_Temp).AddNew()
            BindingContext(tbl_TrnPayrollPosting_Temp).EndCurrentEdit()
            BindingContext(tbl_TrnPayrollPostingDetil).EndCurrentEdit()

            're-get table size
            tbl_TrnPayrollPosting_Temp_Size = clsUtil.GetDataTableSize(tbl_TrnPayrollPosting_Temp)
            tbl_TrnPayrollPostingDetil_Size = clsUtil.GetDataTableSize(tbl_TrnPayrollPostingDetil)

        Catch exp As Exception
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
        _FilterStr = _tmpParam

        ' The department table is emptied even when Page is 0 and nothing else is reloaded.
        tbl_TrnPayrollPosting.Clear()

        Try

            ' Page comes from bnrow's text and goes, with the page number in bnpage, to every
            ' DataFillPage of the rebuild. Text that is not a number throws and ends in the
            ' message box below.
            Page = bnrow.Text

            If Page > 0 Then

                ' The tree is wiped and laid out again, with format_DgvTree keeping only the
                ' header row, so the row cursor restarts at 1 below.
                Call DgvMstProject.Clear()
                Call format_DgvTree()

                ' Years are fetched unfiltered, because _FilterStr is always empty here.
                Call DataFillPage(tbl_TrnPayrollPostingTahun, "TrnPayrollPostingTahun_SelectWS", _
                            _FilterStr, Me.bnpage.Text, _
                            Page, _CHANNEL)
                Me.DgvTrnPayrollPosting.DataSource = tbl_TrnPayrollPostingTahun
                'Tampilkan di Master


                Dv = tbl_TrnPayrollPostingTahun.DefaultView


                ' Example: with two years, the first goes to row 1 and its months and departments
                ' follow from row 2. The second year takes the first row after all of them, since
                ' row is the one cursor every level moves.
                row = 1
                For i = 0 To Dv.Count - 1
                    Call uiTrnMaster_Project_NodeLoadYear(Dv(i).Row, 0)
                    DgvMstProject.Rows(row).Height = 30

                    row = row + 1
                    recursive(CStr(Dv.Item(i).Item("payroll_year")), tbl_TrnPayrollPostingTahun, 0)

                Next

            End If
        Catch exp As Exception
            MsgBox(exp.Message)
        End Try

    End Function

    ''' <summary>
    ''' Inserts the month nodes one level below the current year, each followed at once by its
    ''' departments. A quote inside the year is written twice so the filter stays valid. The list
    ''' grid ends bound to whichever table was filled last.
    ''' </summary>
    Public Function recursive(ByVal parent As String, ByVal tbl As DataTable, ByVal level As Integer) As Boolean
        Dim FormId As String = ""

        Dim rnode As TreeNode
        Dim filter As String
        Dim dRow As DataRow
        Dim View As DataView
        Dim mLevel As Integer = 0
        rnode = New TreeNode

        'Filter parent node
        'Attach the list of child nodes to the parent node
        'Call this method recursive to create the child nodes of each child

        filter = "payroll_year='" & Replace(parent, "'", "''") & "' "
        DataFillPage(tbl_TrnPayrollPostingBulan, "TrnPayrollPostingBulan_SelectWS", filter, bnpage.Text, Page, _CHANNEL)
        DgvTrnPayrollPosting.DataSource = tbl_TrnPayrollPostingBulan
        View = tbl_TrnPayrollPostingBulan.DefaultView
        Dim i As Integer
        For i = 0 To View.Count - 1
            mLevel = level + 1
            dRow = View(i).Row
            Me.uiTrnMaster_Project_NodeLoadMonth(dRow, mLevel)

            DgvMstProject.Rows(Me.row).Height = 30
            Me.row = Me.row + 1


            ' tbl.Copy hands recursiveDept its own copy of the year table, which it passes on only
            ' to recursiveEmployee.
            recursiveDept(View(i)("payroll_month"), View(i)("payroll_year"), tbl.Copy, mLevel)

        Next
        Return True
    End Function

    ''' <summary>
    ''' Fills the departments of one month and year and inserts a node for each, with the posted
    ''' flag in column 5. It bolds posted departments through SetColorGroup and expands the one
    ''' department whose column 0 button was last clicked.
    ''' </summary>
    Public Function recursiveDept(ByVal parent As String, ByVal Year As String, ByVal tbl As DataTable, ByVal level As Integer) As Boolean
        Dim FormId As String = ""

        Dim rnode As TreeNode
        Dim filter As String
        Dim dRow As DataRow
        Dim View As DataView
        Dim mLevel As Integer = 0
        rnode = New TreeNode

        'Filter parent node
        'Attach the list of child nodes to the parent node
        'Call this method recursive to create the child nodes of each child

        filter = "payroll_month='" & Replace(parent, "'", "''") & "' and payroll_year='" & Replace(Year, "'", "''") & "' "
        DataFillPage(tbl_TrnPayrollPosting, "TrnPayrollPosting_SelectWS", filter, bnpage.Text, Page, _CHANNEL)
        DgvTrnPayrollPosting.DataSource = tbl_TrnPayrollPosting
        ' The view is narrowed again to the month, although the fill already filtered the rows by
        ' month and year.
        tbl_TrnPayrollPosting.DefaultView.RowFilter = "payroll_month='" & parent & "' "
        View = tbl_TrnPayrollPosting.DefaultView
        Dim i As Integer
        For i = 0 To View.Count - 1
            mLevel = level + 1
            dRow = View(i).Row
            Me.uiTrnMaster_Project_NodeLoad(dRow, mLevel)
            ' Each department row takes its font from the posted flag just written to its column
            ' 5.
            DgvMstProject.Rows(Me.row).Height = 30
            SetColorGroup(Me.row)
            Me.row = Me.row + 1


            ' All three values must match, so the same department in another period stays closed.
            ' Example: clicking D1 under month 3 of year Y expands D1 only under 3/Y.
            If DepID = (View(i)("department_id")) And BlnID = (View(i)("payroll_month")) And ThnID = (View(i)("payroll_year")) Then

                recursiveEmployee(View(i)("department_id"), tbl.Copy, mLevel, 0, View(i)("payroll_month"), View(i)("payroll_year"))
                ' These are cleared only after recursiveEmployee has run, because it reads DepID
                ' for its filter. Clearing them makes the expansion happen once per click.
                DepID = ""
                BlnID = ""
                ThnID = ""
            End If

        Next
        Return True
    End Function

    ''' <summary>
    ''' Loads page 1 of DepID's employees for the given month and year and inserts one leaf for each
    ''' employee below the department. Example filter: " department_id = 'D1' and payroll_month =
    ''' '3' and payroll_year = 'Y'". month and year are Integer, so a cell that is not numeric
    ''' throws where it is converted.
    ''' </summary>
    Public Function recursiveEmployee(ByVal parent As String, ByVal tbl As DataTable, ByVal level As Integer, ByVal row1 As Integer, ByVal month As Integer, ByVal year As Integer) As Boolean
        Dim FormId As String = ""

        Dim rnode As TreeNode
        Dim filter As String
        Dim dRow As DataRow
        Dim View As DataView
        Dim mLevel As Integer = 0
        rnode = New TreeNode

        filter = ""
        filter = " department_id = '" + DepID + "'"
        DataFillPage(tbl_TrnPayrollEmployee, "payemployeesalary_load", filter & " and payroll_month = '" & month & "' and payroll_year = '" & year & "'", 1, Page, _CHANNEL)
        DgvTrnPayrollPosting.DataSource = tbl_TrnPayrollEmployee
        View = tbl_TrnPayrollEmployee.DefaultView
        Dim i As Integer
        For i = 0 To View.Count - 1
            mLevel = level + 1
            dRow = View(i).Row
            Me.uiTrnMaster_Project_NodeLoadEmployee(dRow, mLevel)
            DgvMstProject.Rows(Me.row).Height = 30
            Me.row = Me.row + 1
            ' The tree is shown down to this level after each insert, so the new employee rows are
            ' visible.
            DgvMstProject.Tree.Show(mLevel)

        Next

        Return True
    End Function

    ''' <summary>
    ''' Posted departments (column 5 True) are bold and the others regular; the back colour is white
    ''' either way.
    ''' </summary>
    Public Overridable Sub SetColorGroup(ByVal mrow As Integer)
        If (DgvMstProject.Item(mrow, 5) = True) Then
            DgvMstProject.Rows(mrow).StyleNew.BackColor = Color.White
            DgvMstProject.Rows(mrow).Style.Font = New Font("Tahoma", 8, FontStyle.Bold)
        Else
            DgvMstProject.Rows(mrow).StyleNew.BackColor = Color.White
            DgvMstProject.Rows(mrow).Style.Font = New Font("Tahoma", 8, FontStyle.Regular)

        End If

    End Sub

    ''' <summary>
    ''' Writes the department node at the shared row. Year and month go into hidden columns 7 and 8
    ''' and the id into hidden column 3, which the cell button reads back; the name goes in 4 and
    ''' the posted flag in 5.
    ''' </summary>
    Function uiTrnMaster_Project_NodeLoad(ByVal drow As DataRow, ByVal level As Integer) As Boolean
        DgvMstProject.Rows.InsertNode(row, level)
        DgvMstProject.Item(row, 7) = drow("payroll_year")
        DgvMstProject.Item(row, 8) = drow("payroll_month")
        DgvMstProject.Item(row, 3) = drow("department_id")
        DgvMstProject.Item(row, 4) = drow("department_name")
        DgvMstProject.Item(row, 5) = drow("isposted")

    End Function

    ''' <summary>
    ''' Writes the employee id and name into columns 10 and 11, then one value per payroll component
    ''' from column 12 on.
    ''' </summary>
    Function uiTrnMaster_Project_NodeLoadEmployee(ByVal drow As DataRow, ByVal level As Integer) As Boolean
        DgvMstProject.Rows.InsertNode(row, level)
        DgvMstProject.Item(row, 10) = drow("employee_id")
        DgvMstProject.Item(row, 11) = drow("employee_name")

        DgvMstProject.Cols(10).Caption = "Employee ID"
        DgvMstProject.Cols(11).Caption = "Employee Name"


        Dim colIndex As Integer = 11
        Dim fieldIndex As Integer = 2

        Dim mView As DataView

        ' The component list is fetched again for each employee node, so the captions follow the
        ' current list.
        tbl_Component.Clear()
        DataFill(tbl_Component, "gcMstComponent_select", "component_name !='' order by component_name asc", "")
        mView = tbl_Component.DefaultView
        colIndex = 11
        fieldIndex = 2
        ' Component i goes to column 12 + i and takes field 3 + i of the employee row. The first
        ' component by name reads drow(3) into column 12, and the second reads drow(4) into column
        ' 13. The employee row's fields must follow that same order. format_DgvTree's 43 columns
        ' leave room for 31 components, in columns 12 to 42.
        For i As Integer = 0 To mView.Count - 1
            colIndex = colIndex + 1
            fieldIndex = fieldIndex + 1
            DgvMstProject.Cols(colIndex).Caption = mView(i).Item("Component_name")
            DgvMstProject.Item(row, colIndex) = drow(fieldIndex)
        Next

    End Function

    ''' <summary>
    ''' Year nodes fill only column 1 and month nodes only column 2. Their column 3 stays empty, so
    ''' a cell button click on them exits early.
    ''' </summary>
    Function uiTrnMaster_Project_NodeLoadYear(ByVal drow As DataRow, ByVal level As Integer) As Boolean
        DgvMstProject.Rows.InsertNode(row, level)
        DgvMstProject.Item(row, 1) = drow("payroll_year")


    End Function

    Function uiTrnMaster_Project_NodeLoadMonth(ByVal drow As DataRow, ByVal level As Integer) As Boolean
        DgvMstProject.Rows.InsertNode(row, level)
        DgvMstProject.Item(row, 2) = drow("payroll_month")


    End Function

    ''' <summary>
    ''' Raises FormBeforeOpenRow and FormAfterOpenRow with the selected row's month, under a wait
    ''' cursor.
    ''' </summary>
    Private Function uiTrnPayrollPosting_OpenRow(ByVal rowIndex As Integer) As Boolean
        Dim dbConn As New OleDbConnection(DSN)
        ' Month and year are read from the named cells of the list grid's row; these columns come
        ' from FormatDgvTrnPayrollPosting.
        Dim payroll_month As String = CStr(Me.DgvTrnPayrollPosting.Rows(rowIndex).Cells("payroll_month").Value)
        Dim payroll_year As String = CStr(Me.DgvTrnPayrollPosting.Rows(rowIndex).Cells("payroll_year").Value)

        Me.Cursor = Cursors.WaitCursor

        RaiseEvent FormBeforeOpenRow(payroll_month)

        Try
        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName & ": uiTrnPayrollPosting_OpenRow()", _
                        MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally

        End Try

        RaiseEvent FormAfterOpenRow(payroll_month)

        Me.Cursor = Cursors.Arrow

        Return True
    End Function

    ''' <summary>
    ''' The order matters: parameters and lookups come first, then the service address, the toolbar,
    ''' the page size, the layout and bindings, and last the tree columns. Any error stops the rest
    ''' and is shown with the screen's name.
    ''' </summary>
    Private Sub uiTrnPayrollPosting_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ftabMain.TabPages.Remove(ftabMain_Disabled)
        ftabMain.TabPages.Remove(ftabMain_Data)
        Dim parameterCollection As New Collection

        Try
            ' When run from the browser, the program id, session, company and the company's change
            ' and browse flags come from the passed parameter string.
            If Not Browser Is Nothing Then
                parameterCollection = GetParameterCollection(Parameter)
                _PROGID = GetValueFromParameter(parameterCollection, "PROGID")
                _SESSIONID = GetValueFromParameter(parameterCollection, "SESSIONID")
                _company = GetValueFromParameter(parameterCollection, "company")
                _company_CANBE_CHANGED = GetBolValueFromParameter(parameterCollection, "company_CANBE_CHANGED")
                _company_CANBE_BROWSED = GetBolValueFromParameter(parameterCollection, "company_CANBE_BROWSED")
            End If

            ' The list grid is bound to the department table before InitLayoutUI lays out its
            ' fixed columns.
            DgvTrnPayrollPosting.DataSource = tbl_TrnPayrollPosting

            ' Settings, the cached month and department lists and the month combo load only when
            ' this screen is the browser's MainControl or runs outside TransBrowser.
            If (Not Browser Is Nothing And Me.Name = "MainControl") Or (Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then
                MergeProgramSetting(_PROGID)
                DataFillFromCache(tbl_MstMonth, "gcMstGeneral_Select", "general_type = 'Month_name'", "")
                DataFillFromCache(tbl_Department, "gcMstDepartment_Select", "", "")
                ComboLink(obj_Month, "general_code", "general_name", tbl_MstMonth, True)
            End If

            obj_Year.Items.Clear()
            ' Years run from 2010 to next year: in year N the list holds 2010 to N+1.
            For i As Integer = 2010 To DateTime.Now.Year + 1
                obj_Year.Items.Add(i)
            Next

            ' The service address is set before any call on wsDataset.
            wsDataset.Url = ServiceUrl

            FormatToolbarList()
            bnList.Visible = False
            If (Not Browser Is Nothing And Me.Name = "MainControl") Or (Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then
                ' Page is taken from the "page" setting under the same condition and copied into
                ' bnrow, where uiTrnPayrollPosting_Retrieve reads it back.
                Page = GetSetting("page")
            End If
            bnrow.Text = Page
            InitLayoutUI()
            BindingStop()
            BindingStart()

            ' Until the tab changes, only Load Data and Query are usable.
            tbtnSave.Enabled = False
            tbtnDel.Enabled = False
            tbtnLoad.Enabled = True
            tbtnRowAdd.Enabled = False
            tbtnRowDel.Enabled = False
            tbtnQuery.Enabled = True

            PnlDfSearch.Visible = False
            PnlDfSearch.Visible = False
            PnlDfSearch.Visible = False

            ' The tree gets its 43 columns before the first Load Data fills it.
            format_DgvTree()
            If (Not Browser Is Nothing And Me.Name = "MainControl") Or (Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then
                CreateDataGridViewComboBinding(Me.DgvTrnPayrollPostingDetil, "department_id", "department_name", "department_name", Me.tbl_Department)
            End If


            PnlDfSearch.Visible = False

        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ftabMain.SelectedIndexChanged
        ' Tab 0 is browse mode, with load and query on and editing off. Tab 1 turns editing on and
        ' opens the selected list row or, if there is none, starts a new blank record.
        Select Case DirectCast(Me.ftabMain, TabControl).SelectedIndex
            Case 0
                tbtnSave.Enabled = False
                tbtnDel.Enabled = False
                tbtnLoad.Enabled = True
                tbtnQuery.Enabled = True
                tbtnRowAdd.Enabled = False
                tbtnRowDel.Enabled = False
                ftabMain.TabPages(0).BackColor = Color.WhiteSmoke
                ftabMain.TabPages(1).BackColor = Color.Gainsboro
            Case 1
                tbtnSave.Enabled = True
                tbtnDel.Enabled = True
                tbtnLoad.Enabled = False
                tbtnQuery.Enabled = False
                tbtnRowAdd.Enabled = True
                tbtnRowDel.Enabled = True
                ftabMain.TabPages(0).BackColor = Color.Gainsboro
                ftabMain.TabPages(1).BackColor = Color.WhiteSmoke
                If Not Me.DgvTrnPayrollPosting.CurrentRow Is Nothing Then
                    uiTrnPayrollPosting_OpenRow(Me.DgvTrnPayrollPosting.CurrentRow.Index)
                Else
                    uiTrnPayrollPosting_NewData()
                End If
        End Select
        Dim iTabIdx As Integer
    End Sub

    Private Sub ftabMain_Selecting(ByVal sender As Object, ByVal e As TabControlCancelEventArgs) Handles ftabMain.Selecting
        Select Case DirectCast(Me.ftabMain, TabControl).SelectedIndex
            Case 0
            Case 1
        End Select
        Dim iTabIdx As Integer
    End Sub

    Private Sub DgvMstEmployee_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DgvTrnPayrollPosting.CellDoubleClick
        ' Header clicks give index -1 and are ignored; a real cell switches to tab 1, whose
        ' SelectedIndexChanged opens the row.
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then Exit Sub
        If Not Me.DgvTrnPayrollPosting.CurrentRow Is Nothing Then
            DirectCast(Me.ftabMain, TabControl).SelectedIndex = 1
        End If
    End Sub

    Private Sub uiTrnPayrollPosting_FormBeforeOpenRow(ByRef id As Object) Handles Me.FormBeforeOpenRow
        Dim idx As Integer = DgvTrnPayrollPosting.CurrentRow.Index
    End Sub

    ''' <summary>
    ''' Enables the text box on white when value is True, and greys and disables it otherwise.
    ''' </summary>
    Private Function chkSearch(ByVal chk As CheckBox, ByVal value As Boolean, ByVal txt As TextBox) As Boolean

        If value Then
            txt.BackColor = Color.White
            txt.Enabled = True
        Else
            txt.BackColor = Color.Gainsboro
            txt.Enabled = False
        End If
    End Function

    Private Sub chkCheckedCmb(ByVal chk As CheckBox, ByVal cmb As ComboBox)
        If chk.Checked Then
            cmb.Enabled = True
            cmb.BackColor = Color.White
        Else
            cmb.Enabled = False
            cmb.BackColor = Color.Gainsboro
        End If
    End Sub

    Private Sub chkCheckedCmbTxt(ByVal chk As CheckBox, ByVal cmb As ComboBox, ByVal txt As TextBox)
        If chk.Checked Then
            txt.Enabled = True
            txt.BackColor = Color.White
            cmb.Enabled = True
            cmb.BackColor = Color.White
        Else
            txt.Enabled = False
            txt.BackColor = Color.Gainsboro
            cmb.Enabled = False
            cmb.BackColor = Color.Gainsboro
        End If
    End Sub

    Private Sub chkCategories_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCategories.CheckedChanged
        chkCheckedCmb(chkCategories, cboCategories)
    End Sub

    Private Sub chkOffice_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkOffice.CheckedChanged
        ' The final state follows the check box, because chkCheckedCmb sets Enabled from it right
        ' after.
        cboOffice.Enabled = True
        chkCheckedCmb(chkOffice, cboOffice)

    End Sub

    Private Sub chkDivision_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDivision.CheckedChanged
        cboDivision.Enabled = True
        chkCheckedCmb(chkDivision, cboDivision)

    End Sub

    Private Sub chkDepartment_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDepartment.CheckedChanged
        cboDepartment.Enabled = True
        chkCheckedCmb(chkDepartment, cboDepartment)

    End Sub

    Private Sub chkUnit_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUnit.CheckedChanged
        cboUnit.Enabled = True
        chkCheckedCmb(chkUnit, cboUnit)

    End Sub

    ''' <summary>
    ''' The list is refilled each time it opens.
    ''' </summary>
    Private Sub cboOffice_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboOffice.DropDown
        cboOffice.Enabled = True
        DataFillFromCache(Me.tbl_TrnPayrollPosting_office, "gc_MstOffice_SelectComboDefault", "", "")
        ComboLink(cboOffice, "office_id", "office_name", Me.tbl_TrnPayrollPosting_office, True)
    End Sub

    Private Sub cboDivision_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDivision.DropDown
        ' With an office ticked, divisions are limited to it: office '01' gives the filter
        ' office_id='01'. Otherwise all divisions are listed.
        If chkOffice.Checked = True Then
            cboDivision.Enabled = True

            DataFillFromCache(Me.tbl_TrnPayrollPosting_division, "gc_Mstdivision_SelectComboDefault", _
                      String.Format("office_id='{0}'", cboOffice.SelectedValue), "")
            ComboLink(cboDivision, "division_id", "division_name", Me.tbl_TrnPayrollPosting_division, True)

        Else

            cboDivision.Enabled = True
            DataFillFromCache(Me.tbl_TrnPayrollPosting_division, "gc_Mstdivision_SelectComboDefault", "", "")
            ComboLink(cboDivision, "division_id", "division_name", Me.tbl_TrnPayrollPosting_division, True)

        End If


    End Sub

    Private Sub cboDepartment_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDepartment.DropDown
        If chkDivision.Checked = True Then
            cboDepartment.Enabled = True

            DataFillFromCache(Me.tbl_TrnPayrollPosting_department, "gc_Mstdepartment_SelectComboDefault", _
                     String.Format("division_id='{0}'", cboDivision.SelectedValue), "")
            ComboLink(cboDepartment, "department_id", "department_name", Me.tbl_TrnPayrollPosting_department, True)

        Else

            cboDepartment.Enabled = True
            DataFillFromCache(Me.tbl_TrnPayrollPosting_department, "gc_Mstdepartment_SelectComboDefault", "", "")
            ComboLink(cboDepartment, "department_id", "department_name", Me.tbl_TrnPayrollPosting_department, True)

        End If

    End Sub

    Private Sub cboUnit_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboUnit.DropDown
        ' The same cascade one level down: units of the chosen department are listed when
        ' chkDepartment is ticked.
        If chkDepartment.Checked = True Then
            cboUnit.Enabled = True

            DataFillFromCache(Me.tbl_TrnPayrollPosting_unit, "gc_Mstunit_SelectComboDefault", _
                     String.Format("department_id='{0}'", cboDepartment.SelectedValue), "")
            ComboLink(cboUnit, "unit_id", "unit_name", Me.tbl_TrnPayrollPosting_unit, True)

        Else

            cboUnit.Enabled = True
            DataFillFromCache(Me.tbl_TrnPayrollPosting_unit, "gc_Mstunit_SelectComboDefault", "", "")
            ComboLink(cboUnit, "unit_id", "unit_name", Me.tbl_TrnPayrollPosting_unit, True)

        End If

    End Sub

    ''' <summary>
    ''' Picking an office ticks the division check box, which enables that combo. Division and
    ''' department pass the chain on the same way down to unit.
    ''' </summary>
    Private Sub cboOffice_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboOffice.SelectedValueChanged
        chkDivision.Checked = True
    End Sub

    Private Sub cboDivision_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDivision.SelectedValueChanged
        chkDepartment.Checked = True
    End Sub

    Private Sub cboDepartment_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDepartment.SelectedValueChanged
        chkUnit.Checked = True
    End Sub

    ''' <summary>
    ''' Choosing a category opens the search text box for typing.
    ''' </summary>
    Private Sub cboCategories_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCategories.SelectedValueChanged
        txtSearch.Enabled = True
        txtSearch.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' The advanced search box follows the check box.
    ''' </summary>
    Private Sub chkAdvSearch_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAdvSearch.CheckedChanged
        If chkAdvSearch.Checked = True Then
            chkSearch(chkAdvSearch, True, txtAdvSearch)
        Else
            chkSearch(chkAdvSearch, False, txtAdvSearch)
        End If
    End Sub

    Private Sub lnkBuilder_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkBuilder.LinkClicked
        Dim dlg As New dlgQueryBuilder
        Dim filter As String = ""
        ' The builder opens only when department rows are loaded, and it gets a schema-only Clone
        ' of them. Otherwise filter stays empty and the advanced search text is cleared.
        If Not tbl_TrnPayrollPosting.Rows.Count = 0 Then
            dlg.ShowInTaskbar = False
            dlg.StartPosition = FormStartPosition.CenterParent
            dlg.Init(Me.txtAdvSearch.Text, Me.tbl_TrnPayrollPosting.Clone())
            filter = dlg.OpenDialog(Me)
        End If
        Me.txtAdvSearch.Text = filter
    End Sub

    ''' <summary>
    ''' Runs from Load; the navigator strip bnList itself stays hidden.
    ''' </summary>
    Private Function FormatToolbarList() As Boolean
        bnList.Visible = False
        bnpage.Enabled = True
        bntotalPages.Enabled = True
        bnRefresh.Enabled = True

        ' Page 0 is shown as 1.
        If bnList.Items("bnpage").Text = 0 Then
            bnList.Items("bnpage").Text = 1
        End If
        ' Next and last turn off on the last page, and previous and first turn off on page 1.
        ' Example: page 3 of 3 leaves only previous and first on.
        If CInt(bntotalPages.Text) = CInt(bnpage.Text) Then
            bnMoveLastItem.Enabled = False
            bnMoveNextItem.Enabled = False
            bnMoveLastItem.Enabled = False
        Else
            bnMoveLastItem.Enabled = True
            bnMoveNextItem.Enabled = True
            bnMoveLastItem.Enabled = True
        End If
        If CInt(bnpage.Text) > 1 Then
            bnMovePreviousItem.Enabled = True
            bnMoveFirstItem.Enabled = True
        Else
            bnMovePreviousItem.Enabled = False
            bnMoveFirstItem.Enabled = False
        End If

    End Function

    Private Sub bnMoveNextItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveNextItem.Click
        ' The button stays off while the retrieve runs and comes back in Finally; any error is
        ' swallowed. Next moves only while the page is below the total.
        bnMoveNextItem.Enabled = False
        Try
            If CInt(bnpage.Text) < CInt(bntotalPages.Text) Then
                bnpage.Text = CStr(CInt(bnpage.Text) + 1)
                uiTrnPayrollPosting_Retrieve()
            End If
        Catch ex As Exception
        Finally
            bnMoveNextItem.Enabled = True
        End Try

    End Sub

    Private Sub bnMovePreviousItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMovePreviousItem.Click
        bnMovePreviousItem.Enabled = False
        Try
            If CInt(bnpage.Text) > 1 Then
                bnpage.Text = CStr(CInt(bnpage.Text) - 1)
                uiTrnPayrollPosting_Retrieve()
            End If
        Catch ex As Exception
        Finally
            bnMovePreviousItem.Enabled = True
        End Try

    End Sub

    Private Sub bnMoveLastItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveLastItem.Click
        bnMoveLastItem.Enabled = False
        Try
            ' Jumps straight to the total page count.
            bnpage.Text = CStr(CInt(bntotalPages.Text))
            uiTrnPayrollPosting_Retrieve()
        Catch ex As Exception
        Finally
            bnMoveLastItem.Enabled = True
        End Try

    End Sub

    Private Sub bnMoveFirstItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveFirstItem.Click
        bnMoveFirstItem.Enabled = False
        Try
            bnpage.Text = 1
            uiTrnPayrollPosting_Retrieve()
        Catch ex As Exception
        Finally
            bnMoveFirstItem.Enabled = True
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds with the current page and the stored DepID, if any.
    ''' </summary>
    Private Sub bnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnRefresh.Click
        uiTrnPayrollPosting_Retrieve()
    End Sub

    Public Overridable Sub format_DgvTree()

        With Me.DgvMstProject

            .Tree.Column = 0
            ' Rows.Count = 1 keeps only the header row and discards the whole previous tree.
            .Rows.Count = 1
            ' 43 columns: 1 year, 2 month, 3 department id, 4 name, 5 posted, 6 post button, 7 and
            ' 8 year and month, 10 and 11 employee, and 12 to 42 components.
            .Cols.Count = 43

            .Rows(0).Height = 30

            .Cols(1).Caption = "Year"
            .Cols(2).Caption = "Month"
            .Cols(3).Caption = "Department"
            .Cols(4).Caption = "Department"
            .Cols(5).Caption = "Is Posting"
            .Cols(6).Caption = "POST"

            .Cols(1).AllowEditing = False
            .Cols(2).AllowEditing = False
            .Cols(3).AllowEditing = False
            .Cols(4).AllowEditing = False
            .Cols(5).AllowEditing = False
            ' Boolean makes column 5 a check box, which SetColorGroup and the unpost button
            ' compare with True.
            .Cols(5).DataType = GetType(Boolean)

            ' These ComboLists give column 6 and the tree column a cell button that raises
            ' CellButtonClick.
            .Cols(6).ComboList = "|..."
            .Cols(0).ComboList = "|..."

            .Cols(1).Width = 40
            .Cols(2).Width = 40
            ' Width 0 hides columns 3, 7, 8 and 9 while keeping their values for the button
            ' handler.
            .Cols(3).Width = 0
            .Cols(4).Width = 200
            .Cols(5).Width = 70
            .Cols(6).Width = 40
            .Cols(7).Width = 0
            .Cols(8).Width = 0
            .Cols(9).Width = 0
            .Cols(10).Width = 70
            .Cols(11).Width = 200

            .Tree.Style = C1.Win.C1FlexGrid.TreeStyleFlags.CompleteLeaf
            .Tree.LineStyle = Drawing2D.DashStyle.Solid
            .Tree.LineColor = Color.DarkGray


            .BackColor = Color.White


            .Cols(0).StyleNew.BackColor = Color.Gainsboro


        End With

    End Sub
    ''' <summary>
    ''' Column 6 unposts the clicked posted department's payroll; column 0 shows that department's
    ''' employees.
    ''' </summary>
    Private Sub DgvMstProject_CellButtonClick(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles DgvMstProject.CellButtonClick
        ' Department id, year and month come from the hidden columns 3, 7 and 8 that NodeLoad
        ' filled.
        Dim vDepID As String = DgvMstProject.Item(e.Row, 3)
        Dim vThnID As String = DgvMstProject.Item(e.Row, 7)
        Dim vBlnID As String = DgvMstProject.Item(e.Row, 8)
        ' Empty cells read as Nothing, which compares equal to "" in VB, so year, month and
        ' employee rows end here.
        If vDepID = "" Then Exit Sub
        Select Case e.Col
            Case 6
                ' Only a posted department can be unposted.
                If Not DgvMstProject.Item(e.Row, 5) = True Then Exit Sub
                Try
                    ' Sends month, year, department and "0" to the service, then rebuilds the tree
                    ' so the posted column shows the new state.
                    wsDataset.uiTrnPayroll_Posting(vBlnID, vThnID, vDepID, "0")
                    MessageBox.Show("Payroll has been UNPOSTING", "UNPOSTING", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    uiTrnPayrollPosting_Retrieve()
                Catch ex As System.Exception
                    MessageBox.Show(ex.Message)
                End Try
            Case 0
                ' Stores the clicked department and period so the rebuild expands its employees.
                DepID = vDepID
                BlnID = vBlnID
                ThnID = vThnID
                uiTrnPayrollPosting_Retrieve()
        End Select
    End Sub
End Class
