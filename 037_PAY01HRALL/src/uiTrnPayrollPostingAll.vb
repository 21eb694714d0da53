' Posts a month's payroll for all employees in one action. The user picks a month and year, and
' three web service checks must pass before posting starts: the period must not already be posted,
' and the previous month must be closed. The form then asks the service for the list of employees
' to post and inserts one posting per employee, advancing a progress bar as it goes. On load, the
' form reads the launch parameters, fills the month list from cache, builds the year list and
' binds the month and year controls to a one-row header table. Tab changes decide which toolbar
' buttons are active.
Imports System.Data
Imports System.Data.SqlClient
Imports PAY01HRALL.ClsUIUtility
Imports PAY01HRALL.ClsUtility
Imports PAY01HRALL.ClsDBUtility
Public Class uiTrnPayrollPostingAll
    Inherits uiBase
#Region "Handler"
    ''' <summary>
    ''' Used as the caption of every validation and error message box on this form.
    ''' </summary>
    Const mUiName As String = "Master Employee Shift"
    Const SHOW_SAVE_CONFIRMATION As Boolean = True
    Private Event FormBeforeOpenRow(ByRef id As Object)
    Private Event FormAfterOpenRow(ByRef id As Object)
    Private Event FormBeforeSave(ByRef id As Object)
    Private Event FormAfterSave(ByRef id As Object, ByVal result As uiBase.FormSaveResult)
    Private Event FormBeforeNew()
    Private Event FormBeforeDelete(ByRef id As Object)
    Private Event FormAfterDelete(ByRef id As Object)
    Private FILTER_QUERY_MODE As Boolean
    Private DATA_ISLOCKED As Boolean
#End Region
#Region "Global Variables"
    Friend coorporate_id As String
    Friend List_Criteria As String

#End Region
#Region "Form Variables"

    ''' <summary>
    ''' Declared for field-level error markers, but the validation below reports problems through
    ''' message boxes instead.
    ''' </summary>
    Private objFormError As New ErrorProvider

    Dim tbl_TrnPayroll_Temp_Size As Long
    Dim tbl_TrnPayrollDetil_Size As Long
    ''' <summary>
    ''' Each table is created empty from its schema factory, so bindings and grids can attach to
    ''' these instances before any data arrives.
    ''' </summary>
    Private tbl_TrnPayroll_ As DataTable = clsDataset.CreateTblMstEmployee
    ''' <summary>
    ''' Header table that obj_Month and obj_Year are bound to; a new record adds a single row here,
    ''' and the combos read and write that row's payroll_month and payroll_year.
    ''' </summary>
    Private tbl_TrnPayroll_Temp As DataTable = clsDataset.CreateTblTrnPayroll
    Private tbl_TrnPayroll As DataTable = clsDataset.CreateTblTrnPayroll
    Private tbl_TrnPayrollDetil As DataTable = clsDataset.CreateTblTrnPayrollDetil
    Private tbl_TrnPayrollDetil_Temp As DataTable = clsDataset.CreateTblTrnPayrollDetil
    Private tbl_MstShift As DataTable = clsDataset.CreateTblMstShift
    Private tbl_TrnPayroll_office As New DataTable
    Private tbl_TrnPayroll_division As New DataTable
    Private tbl_TrnPayroll_department As New DataTable
    Private tbl_TrnPayroll_unit As New DataTable

    Private tbl_Department As New DataTable
    Private tbl_MstMonth As New DataTable
    ''' <summary>
    ''' Web service proxy used for every check and posting call; its Url is set in the load handler,
    ''' so calls made before Load would go to the proxy's default address.
    ''' </summary>
    Friend wsDataset As New WsHrms.wsPostingAll
    Public WithEvents fLoadingIndicator As New frmLoading
    Friend Page As Integer
    Private objThreadClass As clsThread_OpenRowPayroll
    Private objNewThread As System.Threading.Thread
    Private mdataset As DataSet
    Private worker As Boolean = True
    Private finish As Boolean = False
    Private MstShift_ID As String = ""
    Private _PROGID As String = ""
    Private _SESSIONID As String = ""
    ''' <summary>
    ''' Defaults used when the form runs without a browser host; when Browser is present, the load
    ''' handler overwrites them from the launch parameters.
    ''' </summary>
    Private _company As String = "Sample Company"
    Private _CHANNEL As String = "BR"
    Private _company_CANBE_CHANGED As Boolean = False
    Private _company_CANBE_BROWSED As Boolean = False
#End Region

#Region "Function Layouting"
    ''' <summary>
    ''' Builds a read-only, full-row-select grid showing only year and month; columns are added by
    ''' hand because AutoGenerateColumns is turned off.
    ''' </summary>
    Private Function FormatDgvTrnPayroll(ByRef objDgv As DataGridView) As Boolean
        objDgv.Columns.Clear()
        objDgv.Columns.AddRange( _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "payroll_year", "Tahun", "payroll_year", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "payroll_month", "Bulan", "payroll_month", 100))

        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False
        objDgv.AutoGenerateColumns = False
        objDgv.ReadOnly = True
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect

    End Function
    ''' <summary>
    ''' Lays out the detail grid with ID, department name and a posting checkbox visible. The
    ''' department id, year, month and audit columns stay bound but hidden, so their values remain
    ''' in the row for code to read.
    ''' </summary>
    Private Function FormatDgvTrnPayrollDetil(ByRef objDgv As DataGridView) As Boolean
        Dim hidden_id As DataGridViewColumn = _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Payroll_createby", "Payroll_createby", "Payroll_createby", 100)

        objDgv.Columns.Clear()
        objDgv.Columns.AddRange( _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Payroll_id", "ID", "Payroll_id", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Payroll_year", "Year", "Payroll_year", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Payroll_month", "Month", "Payroll_month", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "department_id", "Department", "department_id", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "department_name", "Department", "department_name", 100), _
         CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "isposted", "Posting", "isposted", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Payroll_createdate", "Create date", "Payroll_createdate", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Payroll_createby", "Create by", "Payroll_createby", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Payroll_modifydate", "Modify date", "Payroll_modifydate", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Payroll_modifyby", "Modify by", "Payroll_modifyby", 100))

        objDgv.Columns("department_id").Visible = False
        objDgv.Columns("Payroll_year").Visible = False
        objDgv.Columns("Payroll_month").Visible = False
        objDgv.Columns("Payroll_createdate").Visible = False
        objDgv.Columns("Payroll_createby").Visible = False
        objDgv.Columns("Payroll_modifydate").Visible = False
        objDgv.Columns("Payroll_modifyby").Visible = False

        ' The grey background marks the audit columns as system-filled; it only shows if those
        ' hidden columns are made visible.
        objDgv.Columns("Payroll_createdate").DefaultCellStyle.BackColor = Color.Gainsboro
        objDgv.Columns("Payroll_createby").DefaultCellStyle.BackColor = Color.Gainsboro
        objDgv.Columns("Payroll_modifydate").DefaultCellStyle.BackColor = Color.Gainsboro
        objDgv.Columns("Payroll_modifyby").DefaultCellStyle.BackColor = Color.Gainsboro

        objDgv.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False

    End Function
    ''' <summary>
    ''' Sets the toolbar captions and anchors the tab control on all four sides, so it stretches
    ''' with the form when the form is resized.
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

        ftabMain.Anchor = AnchorStyles.Bottom
        ftabMain.Anchor += AnchorStyles.Top
        ftabMain.Anchor += AnchorStyles.Right
        ftabMain.Anchor += AnchorStyles.Left

        'visibility of toolbars
        tbtnRowAdd.Visible = True
        tbtnRowDel.Visible = True
        ToolStripSeparator4.Visible = True
        tbtnPrint.Visible = True
    End Function
#End Region

#Region "Databinding Setup"
    ''' <summary>
    ''' Clears existing bindings first; adding a second binding to the same property of a control
    ''' throws, so BindingStart must only follow this call.
    ''' </summary>
    Private Function BindingStop() As Boolean
        obj_Month.DataBindings.Clear()
        obj_Year.DataBindings.Clear()
        Return True
    End Function
    Private Function BindingStart() As Boolean
        ' The month combo binds through SelectedValue, so a stored month code selects the matching
        ' entry from the month list linked in Load; the year combo binds through Text because its
        ' items are plain integers.
        obj_Month.DataBindings.Add(New Binding("SelectedValue", tbl_TrnPayroll_Temp, "payroll_month"))
        obj_Year.DataBindings.Add(New Binding("Text", tbl_TrnPayroll_Temp, "payroll_year"))

        Return True
    End Function
#End Region

#Region "Function New"
    ''' <summary>
    ''' Resets the form to a blank record: clears the header and detail tables, recreates the detail
    ''' table with a fresh auto-numbered key, and adds one empty header row for the bound combos to
    ''' edit.
    ''' </summary>
    Private Function uiTrnPayroll_NewData() As Boolean
        RaiseEvent FormBeforeNew()
        tbl_TrnPayroll_Temp.Clear()
        tbl_TrnPayrollDetil.Clear()

        ' Replacing the detail table creates a new instance, so anything still bound to the old
        ' detail table no longer sees the rows added after this.
        tbl_TrnPayrollDetil = clsDataset.CreateTblTrnPayrollDetil
        tbl_TrnPayrollDetil.Columns("payroll_id").DefaultValue = 0
        tbl_TrnPayrollDetil.Columns("payroll_id").DefaultValue = DBNull.Value

        ' New detail rows get payroll_id values 10, 20, 30 and so on, which keeps them unique
        ' inside the table before the server assigns real keys.
        tbl_TrnPayrollDetil.Columns("payroll_id").AutoIncrement = True
        tbl_TrnPayrollDetil.Columns("payroll_id").AutoIncrementSeed = 10
        tbl_TrnPayrollDetil.Columns("payroll_id").AutoIncrementStep = 10

        ' Commits any pending edit on the old header row before AddNew; AddNew followed by
        ' EndCurrentEdit then appends the blank row and moves the bound combos onto it.
        BindingContext(tbl_TrnPayroll_Temp).EndCurrentEdit()
        Try
            BindingContext(tbl_TrnPayroll_Temp).AddNew()
            BindingContext(tbl_TrnPayroll_Temp).EndCurrentEdit()
            BindingContext(Me.tbl_TrnPayrollDetil).EndCurrentEdit()

            tbl_TrnPayroll_Temp_Size = GetDataTableSize(tbl_TrnPayroll_Temp)
            tbl_TrnPayrollDetil_Size = GetDataTableSize(tbl_TrnPayrollDetil)
        Catch ex As Exception
            MessageBox.Show(ex.Source)
        End Try
    End Function


#End Region

#Region "Function FormError"
    ''' <summary>
    ''' Returns True when validation fails and False otherwise; with an empty Try block it always
    ''' returns False.
    ''' </summary>
    Private Function uiTrnPayroll_FormError() As Boolean
        Try


        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return True
        End Try
        Return False
    End Function

#End Region

#Region "Form Load + Start"
    ''' <summary>
    ''' The order here matters: parameters first, then the cached lookup lists, then the service
    ''' URL, and finally the bindings. Binding obj_Month needs its item list from ComboLink to
    ''' already exist.
    ''' </summary>
    Private Sub uiTrnPayroll_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim ParamList As New Collection
        Try
            ' Launch parameters are only available when a browser host supplies them; otherwise
            ' the default field values stay in force.
            If Not (Browser Is Nothing) Then
                ParamList = GetParameterCollection(Parameter)
                _PROGID = GetValueFromParameter(ParamList, "PROGID")
                _SESSIONID = GetValueFromParameter(ParamList, "SESSIONID")
                _company = GetValueFromParameter(ParamList, "company")
                _company_CANBE_CHANGED = GetBolValueFromParameter(ParamList, "company_CANBE_CHANGED")
                _company_CANBE_BROWSED = GetBolValueFromParameter(ParamList, "company_CANBE_BROWSED")

            End If

            ' Cache loading runs when the form is the browser's MainControl, or when it runs
            ' outside the TransBrowser host without a browser; embedded copies skip it.
            If (Not (Browser Is Nothing) And Me.Name = "MainControl") Or (Browser Is Nothing And Not (Application.ProductName = "TransBrowser")) Then
                'GLOBAL VARIABLES
                MergeProgramSetting(_PROGID)
                DataFillFromCache(tbl_MstMonth, "gcMstGeneral_Select", "general_type = 'Month_name'", "")
                DataFillFromCache(tbl_Department, "gcMstDepartment_Select", "", "")
                ComboLink(obj_Month, "general_code", "general_name", tbl_MstMonth, True)
            End If
            obj_Year.Items.Clear()
            ' The year list runs from 2016 to one year past the current one; in 2025, for example,
            ' it offers 2016 through 2026.
            For intLoop As Integer = 2016 To Date.Now.Year + 1
                obj_Year.Items.Add(intLoop)
            Next

            wsDataset.Url = ServiceUrl

            'Layouting GUI
            FormatToolbarList()
            bnList.Visible = False
            If (Not (Browser Is Nothing) And Me.Name = "MainControl") Or (Browser Is Nothing And Not (Application.ProductName = "TransBrowser")) Then

                Page = GetSetting("page")
            End If

            ' Page is only read from settings in the hosted cases above; otherwise it keeps its
            ' default of 0, which is shown here.
            bnrow.Text = Page

            InitLayoutUI()

            'Initialize databinding
            BindingStop()
            BindingStart()

            'set button for headerform

            tbtnSave.Enabled = False
            tbtnDel.Enabled = False
            tbtnLoad.Enabled = True
            tbtnRowAdd.Enabled = False
            tbtnRowDel.Enabled = False
            tbtnQuery.Enabled = True

            If (Not (Browser Is Nothing) And Me.Name = "MainControl") Or (Browser Is Nothing And Not (Application.ProductName = "TransBrowser")) Then
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub


    ''' <summary>
    ''' Tab 0 allows Load and Query only; tab 1 allows editing (Save, Delete, Add Row, Del Row). The
    ''' background colours mark the active tab.
    ''' </summary>
    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged
        Select Case ftabMain.SelectedIndex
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

        End Select
    End Sub
    Private Sub ftabMain_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles ftabMain.Selecting
        Select Case ftabMain.SelectedIndex
            Case 0
            Case 1

        End Select

    End Sub
#End Region

    ''' <summary>
    ''' Opens the employee picker centred on this form, with the current employee_id passed in as
    ''' the starting requirement, and returns whatever OpenDialog returns.
    ''' </summary>
    Friend Function Open_Employee(ByRef employee_id As String)
        Dim dlg As New dlgSelect_Employee
        Dim old_employee_id As String = employee_id
        With dlg
            .ShowInTaskbar = False
            .StartPosition = FormStartPosition.CenterParent
            .MinimizeBox = False
            .MaximizeBox = False
            .dlgSetDataRequirementEmployee(employee_id)
            Return .OpenDialog(Me, Me, "")
        End With

    End Function

    ''' <summary>
    ''' Enables the text box and makes it white when value is True; otherwise it disables the box
    ''' and greys it out. The function always returns False.
    ''' </summary>
    Private Function chkSearch(ByVal chk As CheckBox, ByVal value As Boolean, ByVal txt As TextBox) As Boolean

        If value = True Then
            txt.BackColor = Color.White
            txt.Enabled = True
        Else
            txt.BackColor = Color.Gainsboro
            txt.Enabled = False
        End If
    End Function

    ''' <summary>
    ''' Makes the combo's enabled state and colour follow the checkbox, so a filter field is only
    ''' editable while its checkbox is ticked.
    ''' </summary>
    Private Sub chkCheckedCmb(ByVal chk As CheckBox, ByVal cmb As ComboBox)
        If chk.Checked = True Then
            cmb.Enabled = True
            cmb.BackColor = Color.White
        Else
            cmb.Enabled = False
            cmb.BackColor = Color.Gainsboro
        End If
    End Sub
    Private Sub chkCheckedCmbTxt(ByVal chk As CheckBox, ByVal cmb As ComboBox, ByVal txt As TextBox)
        If chk.Checked = True Then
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

#Region "ReceiveThread"
    ''' <summary>
    ''' Public entry point through which other code hands back a dataset and its finish and worker
    ''' flags; this method only stores them in the form's fields.
    ''' </summary>
    Public Sub receiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        mdataset = mds
        finish = mfinish
        worker = mworker
    End Sub

#End Region

    ''' <summary>
    ''' Sets the navigator buttons from the page text boxes. A page of 0 becomes 1; on the last page
    ''' Next and Last are disabled, and First and Previous are enabled only past page 1. On page 3
    ''' of 3, for example, First and Previous are on and Next and Last are off.
    ''' </summary>
    Private Function FormatToolbarList() As Boolean
        bnList.Visible = False
        bnpage.Enabled = True
        bntotalPages.Enabled = True
        bnRefresh.Enabled = True
        If bnList.Items("bnpage").Text = 0 Then
            bnList.Items("bnpage").Text = 1
        End If
        ' CInt throws on non-numeric page text; when called from Load, that exception is caught by
        ' Load's handler.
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

    Private Sub obj_Year_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Year.DropDown

    End Sub

    Private Sub obj_Year_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Year.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Runs the whole posting. It validates first, then fetches the employee list, then posts
    ''' employees one at a time; any failure ends the run with a message box.
    ''' </summary>
    Private Sub obj_generate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles obj_generate.Click
        Dim bulan, step_name, employee_id As String
        Dim dsPosting As DataSet
        Dim tahun As String
        Dim xint, total_row As Integer
        Dim intStatus As Boolean
        Dim tbl_Payroll As New DataTable
        dsPosting = New DataSet
        xint = 0
        bulan = obj_Month.SelectedValue
        tahun = obj_Year.Text

        ' The posted-status check runs before the payroll and previous-month checks, and the first
        ' failing check shows its message and cancels the run.
        If uipostingpayroll_FormError() Then
            Exit Sub
        End If
        If uiposting_FormError() Then
            Exit Sub

        End If

        tbl_Payroll.Clear()

        Try
            fLoadingIndicator.SetMessage("Posting Payroll")
            fLoadingIndicator.Refresh()

            ' The service fills dsPosting; the rows of its tbl_payrollposting table are the
            ' employees to post for this month and year.
            wsDataset.uiTrn03Payroll_PostingAll(dsPosting, bulan, tahun)
            tbl_Payroll = dsPosting.Tables("tbl_payrollposting")

            ' The progress bar maximum equals the row count, so after the last successful insert
            ' the value reaches the maximum exactly.
            djieprogressbar.Maximum = tbl_Payroll.Rows.Count
            djieprogressbar.Value = 0


            For intLoop As Integer = 0 To tbl_Payroll.Rows.Count - 1
                xint += 1
                employee_id = tbl_Payroll.Rows(intLoop)("employee_id").ToString

                ' The integer result becomes a Boolean, so only a zero result counts as failure.
                ' The exception below jumps to the Catch, and the remaining employees are not
                ' posted by this run.
                intStatus = wsDataset.uiTrnPayroll_PostingInsert(bulan, tahun, employee_id)

                If (intStatus = 0) Then
                    Throw New Exception("Cannot Posting Data")
                End If

                djieprogressbar.Value += 1
                ' Progress label text, for example "Loading Data 3 dari 10" after the third of ten
                ' employees.
                Label1.Text = "Loading Data " + CStr(djieprogressbar.Value) + " dari " + CStr(tbl_Payroll.Rows.Count)

            Next

            MessageBox.Show("Payroll has been Posting", "Salary Posting", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Me.Cursor = Cursors.Default
        Catch ex As OleDb.OleDbException
            MessageBox.Show(ex.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Cursor = Cursors.Default
            Exit Sub
        Catch ex As Exception

            MessageBox.Show(ex.Message)
            Me.Cursor = Cursors.Default
            Exit Sub

        Finally

        End Try


    End Sub
    ''' <summary>
    ''' Checks the period against the payroll and closing status through the web service. It returns
    ''' True, after showing the reason, when posting must not go ahead.
    ''' </summary>
    Private Function uiposting_FormError() As Boolean
        Dim strErrorMessage As String
        Dim step_name As System.Windows.Forms.DataGridViewSelectedRowCollection = Nothing
        Dim bulan_lalu, bulan_sekarang, tahun_lalu, tahun_sekarang As Integer
        Dim close_status As Boolean
        Try
            strErrorMessage = ""

            close_status = False

            ' The period values are converted to integers here, because the previous-month
            ' arithmetic below needs numbers.
            bulan_sekarang = obj_Month.SelectedValue
            tahun_sekarang = (obj_Year.Text)

            ' Previous period wraps across the year boundary: month 1 of 2024 gives month 12 of
            ' 2023, while month 5 of 2024 gives month 4 of 2024.
            If (bulan_sekarang = 1) Then
                bulan_lalu = 12
                tahun_lalu = tahun_sekarang - 1

            Else
                bulan_lalu = bulan_sekarang - 1
                tahun_lalu = tahun_sekarang

            End If



            If obj_Month.SelectedValue = "0" Or obj_Month.SelectedValue = "" Then
                strErrorMessage = "Bulan Tahun Posting" & vbNewLine
                Throw New Exception(strErrorMessage)
            End If

            If obj_Year.Text = "0" Or obj_Year.Text = "" Then
                strErrorMessage = "Bulan Tahun Posting" & vbNewLine

                Throw New Exception(strErrorMessage)
            End If

            ' Any nonzero service result becomes True, and True is not equal to 0, so every
            ' nonzero answer blocks posting with the already-posted message.
            close_status = Getpayroll(tahun_sekarang, bulan_sekarang)
            If close_status <> 0 Then
                strErrorMessage = "Data sudah Posting" & vbNewLine
                Throw New Exception(strErrorMessage)
            End If


            ' The same nonzero rule applies to the previous period: a nonzero result from
            ' Getclosing stops posting with a message naming that month and year.
            close_status = Getclosing(tahun_lalu, bulan_lalu)
            If close_status <> 0 Then
                'closing dulu
                strErrorMessage = "Data payroll  " & bulan_lalu & " - " & tahun_lalu & " belum Closing !!! " & vbNewLine
                Throw New Exception(strErrorMessage)
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return True
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Rejects a missing month or year, then blocks the run when Getposting reports the chosen
    ''' period. It returns True after showing the reason.
    ''' </summary>
    Private Function uipostingpayroll_FormError() As Boolean
        Dim strErrorMessage As String
        Dim step_name As System.Windows.Forms.DataGridViewSelectedRowCollection = Nothing
        Dim close_status As Boolean
        Dim tahun, bulan As String
        Try
            strErrorMessage = ""


            bulan = obj_Month.SelectedValue
            tahun = (obj_Year.Text)

            If obj_Month.SelectedValue = "0" Or obj_Month.SelectedValue = "" Then
                strErrorMessage = "Bulan Tahun Posting" & vbNewLine
                Throw New Exception(strErrorMessage)
            End If

            If obj_Year.Text = "0" Or obj_Year.Text = "" Then
                strErrorMessage = "Bulan Tahun Posting" & vbNewLine

                Throw New Exception(strErrorMessage)
            End If

            close_status = Getposting(tahun, bulan)
            If close_status <> 0 Then
                strErrorMessage = "Data sudah Posting" & vbNewLine
                Throw New Exception(strErrorMessage)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return True
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Each of these three wrappers turns the service's integer status into a Boolean: 0 becomes
    ''' False and any other value becomes True. The callers rely on this, since they treat True as a
    ''' reason to stop.
    ''' </summary>
    Private Function Getpayroll(ByVal tahun As String, ByVal bulan As String) As Boolean

        Dim bolstatus As Boolean
        Dim intStatus As Integer
        intStatus = wsDataset.Getpayroll(tahun, bulan)
        bolstatus = intStatus
        Return bolstatus
    End Function

    ''' <summary>
    ''' Called with the previous period worked out in uiposting_FormError, not with the period being
    ''' posted.
    ''' </summary>
    Private Function Getclosing(ByVal tahun_lalu As String, ByVal bulan_lalu As String) As Boolean

        Dim bolstatus As Boolean
        Dim intStatus As Integer
        intStatus = wsDataset.Getclosing(tahun_lalu, bulan_lalu)
        bolstatus = intStatus
        Return bolstatus
    End Function

    ''' <summary>
    ''' Called with the month and year exactly as the controls hold them, as strings, before any
    ''' conversion to integers.
    ''' </summary>
    Private Function Getposting(ByVal tahun As String, ByVal bulan As String) As Boolean

        Dim bolstatus As Boolean
        Dim intStatus As Integer
        intStatus = wsDataset.Getposting(tahun, bulan)
        bolstatus = intStatus
        Return bolstatus
    End Function

End Class
