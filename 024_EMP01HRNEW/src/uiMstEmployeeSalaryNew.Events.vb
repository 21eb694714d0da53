' Runs the employee salary master screen: a paged employee list on tab 0 and a detail editor on
' tab 1 for one employee's salary components and bank accounts. Picking a list row switches tabs,
' and that switch opens the row. Dialogs (employee, component, bank) and the group-schema
' generator add rows to the in-memory salary and account tables. The save confirmation checks
' those tables before the form moves away. ForObjName turns stored ids into display names through
' cached lookups, and the navigator buttons change the page number and retrieve again.
Imports System.Data.OleDb

Partial Public Class uiMstEmployeeSalaryNew
    Inherits uiBase

#Region "=================== Form Custom Event Handler ==================="
    ''' <summary>
    ''' Returns True when the form may leave the current record and False to keep the user on it.
    ''' The Message argument is the prompt text shown to the user.
    ''' </summary>
    Private Function uiMstEmployeeSalary_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean
        
        Dim cn As New OleDbConnection(dsn)
        Dim trans As OleDbTransaction
        Dim DeleteOK As Boolean
        Dim i As Integer = 0
        Dim changedRecord As Object = New Object
        Dim masterState As DataRowState
        Dim moveState As Boolean = True
        Dim requery As Boolean = False
        Dim DoSave As Boolean
        Dim SaveResult As uiBase.FormSaveResult
        
        '!!! Update Dataset yang kena update
        '!!! Before Update
        '!!! After Update
        
        'Added
        BindingContext.Item(tbl_MstEmployee_Temp).EndCurrentEdit()
        BindingContext.Item(tbl_MstEmployeesalary).EndCurrentEdit()

        '!!! Jika data dalam keadaan sudah tersimpan, dilarang melakukan perintah Save
        If clsUtil.GetDataTableSize(tbl_MstEmployee_Temp) = tbl_MstEmployee_Temp_Size And tbl_MstEmployee_Temp.GetChanges(DataRowState.Modified) Is Nothing _
            And clsUtil.GetDataTableSize(tbl_MstEmployeesalary) = tbl_MstEmployeesalary_Size And tbl_MstEmployeesalary.GetChanges(DataRowState.Modified) Is Nothing Then
            'Do Nothing
            requery = False
            Return True
        Else
            requery = True
        End If

        ' When this line is reached, requery is always True, so the block always runs.
        If DgvMstEmployee.CurrentCell IsNot Nothing Or requery Then
            BindingContext.Item(tbl_MstEmployee_Temp).EndCurrentEdit()
            Dim tbl_MstEmployee_TempChanged As DataTable = tbl_MstEmployee_Temp.GetChanges
            
            With tbl_MstEmployeesalary
                DgvMstEmployeesalary.EndEdit()
                BindingContext.Item(tbl_MstEmployeesalary).EndCurrentEdit()
                Dim tbl_MstEmployeesalaryChanged As DataTable = tbl_MstEmployeesalary.GetChanges
                
                DgvMstEmployeeRekening.EndEdit()
                BindingContext.Item(tbl_MstEmployeerekening).EndCurrentEdit()
                ' Any pending change in the employee, salary or account table triggers the prompt.
                ' With no changes, the move is allowed.
                If Not tbl_MstEmployee_TempChanged Is Nothing Or Not tbl_MstEmployeesalaryChanged Is Nothing Or Not tbl_MstEmployeerekening.GetChanges Is Nothing Then
                    'Confirm save
                    Select Case MessageBox.Show( _
                        Message, _
                        mUiName, _
                        MessageBoxButtons.YesNoCancel, _
                        MessageBoxIcon.Question)
                        ' MessageBox.Show returns a DialogResult, and MsgBoxResult.Yes, No and
                        ' Cancel have the same numeric values, so these cases match.
                        Case MsgBoxResult.Yes
                            ' The save goes through the service; the move goes on only when it succeeded.
                            moveState = uiMstEmployeeSalary_Save()
                        ' The move goes ahead, and the pending changes are left in the tables as
                        ' they are.
                        Case MsgBoxResult.No
                            'Nothing To Do
                            moveState = True

                        ' Cancel keeps the user on the current record.
                        Case MsgBoxResult.Cancel
                            moveState = False
                    End Select
                Else
                    'Nothing To Do
                    moveState = True
                End If
            End With
        End If

        Return moveState
        
    End Function
    
    ''' <summary>
    ''' True means an error was found, and the exception message has already been shown as a
    ''' warning.
    ''' </summary>
    Private Function uiMstEmployeeSalary_FormError() As Boolean
        
        'Added
        Try
            'All Checking Stuff

            'Error Handling
        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return True

        End Try

        'False means there's no error
        Return False

    End Function

    ''' <summary>
    ''' Reads the organisation ids from the current list row and fills each name text box with
    ''' ForObjName. This needs DgvMstEmployee.CurrentRow to be set. The id argument is not used.
    ''' </summary>
    Private Sub uiMstEmployeeSalary_FormBeforeOpenRow(ByRef id As Object) Handles Me.FormBeforeOpenRow

        Dim i_sql As Integer
        Dim sql As String
        Dim company_id, Office_id, Division_id, Department_id, Unit_id, Grade_id, Position_id As String


        i_sql = DgvMstEmployee.CurrentRow.Index

        company_id = DgvMstEmployee.Rows(i_sql).Cells("company_id").Value
        Office_id = DgvMstEmployee.Rows(i_sql).Cells("office_id").Value
        Division_id = DgvMstEmployee.Rows(i_sql).Cells("division_id").Value
        Department_id = DgvMstEmployee.Rows(i_sql).Cells("department_id").Value
        Unit_id = DgvMstEmployee.Rows(i_sql).Cells("unit_id").Value
        Grade_id = DgvMstEmployee.Rows(i_sql).Cells("grade_id").Value
        Position_id = DgvMstEmployee.Rows(i_sql).Cells("position_id").Value


        ForObjName(company_id, obj_company_name, "company_id", "company_name", "gc_MstCompany_SelectComboDefault")



        ForObjName(Office_id, obj_office_name, "office_id", "office_name", "gc_MstOffice_SelectComboDefault")

        ForObjName(Division_id, obj_Division_name, "division_id", "division_name", "gc_MstDivision_SelectComboDefault")

        ForObjName(Department_id, obj_Department_name, "department_id", "department_name", "gc_Mstdepartment_SelectComboDefault")

        ForObjName(Unit_id, obj_Unit_name, "unit_id", "unit_name", "gc_Mstunit_SelectComboDefault")

        ForObjName(Grade_id, obj_Grade_name, "grade_id", "grade_name", "gc_Mstgrade_SelectComboDefault")

        ForObjName(Position_id, obj_Position_name, "position_id", "position_name", "gc_Mstposition_SelectComboDefault")


    End Sub

    Private Sub uiMstEmployeeSalary_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim col As New Collection

        ' When hosted in a browser, the program and session ids come from the Parameter string.
        If Not Browser Is Nothing Then
            col = GetParameterCollection(Parameter)
            _PROGID = GetValueFromParameter(col, "PROGID")
            _SESSIONID = GetValueFromParameter(col, "SESSIONID")
        End If

        ' Setup runs only when hosted as "MainControl" or when running standalone outside
        ' TransBrowser. The same test guards the page setting and the salary-type combo below.
        If (Not Browser Is Nothing And Me.Name = "MainControl") Or (Browser Is Nothing And Application.ProductName <> "TransBrowser") Then
            Call MergeProgramSetting(_PROGID)
            ' Salary types are loaded here because the grid combo column built at the end of Load
            ' binds to tbl_Salarytype.
            DataFillFromCache(tbl_Salarytype, "gcMstGeneral_Select", "general_type = 'Salary_type'", "")
            DataFillFromCache(tbl_GroupSchema, "gcMstGroupSchema_Select", "", "")
            ComboLink(obj_GroupSchema, "groupschema_id", "groupschema_name", tbl_GroupSchema, True)

        End If
       
        ' The web service URL is set before any retrieve can run.
        wsDataset.Url = ServiceUrl
        FormatToolbarList()

        If (Not Browser Is Nothing And Me.Name = "MainControl") Or (Browser Is Nothing And Application.ProductName <> "TransBrowser") Then
            Me.Page = GetSetting("page")
        End If

        bnrow.Text = Page

        Call InitLayoutUI()

        DgvMstEmployee.DataSource = tbl_MstEmployee
        BindingStop()
        BindingStart()

        ' The starting buttons match the list tab: only Load and Query are usable.
        tbtnSave.Enabled = False
        tbtnDel.Enabled = False
        tbtnLoad.Enabled = True
        tbtnRowAdd.Enabled = False
        tbtnRowDel.Enabled = False
        tbtnQuery.Enabled = True
        tbtnNew.Enabled = False
        If (Not Browser Is Nothing And Me.Name = "MainControl") Or (Browser Is Nothing And Application.ProductName <> "TransBrowser") Then
            CreateDataGridViewComboBinding(DgvMstEmployeesalary, "employeesalary_type", "general_name", "general_name", tbl_Salarytype)
        End If

    End Sub

    ''' <summary>
    ''' Tab 0 is the list and tab 1 the detail editor. Each switch sets the toolbar and highlights
    ''' the active page.
    ''' </summary>
    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged
        Select Case ftabMain.SelectedIndex
            Case 0
                '!!! Ganti Tombol Untuk Index 0
                tbtnSave.Enabled = False
                tbtnDel.Enabled = False
                tbtnLoad.Enabled = True
                tbtnQuery.Enabled = True
                tbtnRowAdd.Enabled = False
                tbtnRowDel.Enabled = False
                ftabMain.TabPages.Item(0).BackColor = Color.WhiteSmoke
                ftabMain.TabPages.Item(1).BackColor = Color.Gainsboro
                '!!! Ganti Tombol Untuk Index 0

            Case 1
                '!!! Ganti Tombol Untuk Index 1
                tbtnSave.Enabled = True
                tbtnDel.Enabled = False
                tbtnLoad.Enabled = False
                tbtnQuery.Enabled = False
                tbtnRowAdd.Enabled = True
                tbtnRowDel.Enabled = True
                ftabMain.TabPages.Item(0).BackColor = Color.Gainsboro
                ftabMain.TabPages.Item(1).BackColor = Color.WhiteSmoke
                ' Opens the selected employee by row index. With no current row, tab 1 starts a
                ' new record instead.
                If DgvMstEmployee.CurrentRow IsNot Nothing Then
                    uiMstEmployeeSalary_OpenRow(DgvMstEmployee.CurrentRow.Index)
                Else
                    uiMstEmployeeSalary_NewData()
                End If
                '!!! Ganti Tombol Untuk Index 1

        End Select
    End Sub

    ''' <summary>
    ''' Has no effect; the cases hold only comments.
    ''' </summary>
    Private Sub ftabMain_Selecting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles ftabMain.Selecting
        Select Case ftabMain.SelectedIndex
            Case 0
                '!!! Ganti Tombol Untuk Index 0
                '!!! Ganti Tombol Untuk Index 0

            Case 1
                '!!! Ganti Tombol Untuk Index 1
                '!!! Ganti Tombol Untuk Index 1

        End Select
    End Sub

    ''' <summary>
    ''' A negative index means a header cell was double-clicked, so nothing happens. A data cell
    ''' switches to tab 1, and SelectedIndexChanged then opens the row.
    ''' </summary>
    Private Sub DgvMstEmployee_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstEmployee.CellDoubleClick
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then
            'Back ColumnHeader
        Else
            If Not DgvMstEmployee.CurrentRow Is Nothing Then
                ftabMain.SelectedIndex = 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lets the user pick an employee, copies the returned fields into the header boxes, resolves
    ''' the names, and then loads the salary detail. It returns True even when the dialog is
    ''' cancelled. In that case the header stays as it was and the detail reloads for the id already
    ''' in obj_Employee_id.
    ''' </summary>
    Public Overridable Function Load_Employee() As Boolean
        
        Dim cn As OleDbConnection
        Dim company_id, Division_id, Department_id, Unit_id, Grade_id, Position_id, Office_id As String
        Dim dt As DataTable
        Dim Response As Collection
        Dim obj As Object
        Dim Msg As String


        obj = Me.Open_Employee(obj_Employee_id.Text)

        'Added
        If Not obj Is Nothing Then
            ' The dialog result is used as a Collection keyed by column name.
            Response = obj
            company_id = Response.Item("company_id")
            Office_id = Response.Item("office_id")
            Division_id = Response.Item("division_id")
            Department_id = Response.Item("department_id")
            Unit_id = Response.Item("unit_id")
            Grade_id = Response.Item("grade_id")
            Position_id = Response.Item("position_id")


            obj_Employee_id.Text = Response.Item("employee_id")
            obj_Employee_name.Text = Response.Item("employee_name")
            obj_Employee_personalid.Text = Response.Item("employee_personalid")
            obj_Employee_entrydate.Text = Response.Item("employee_entrydate")
            obj_Company_id.Text = company_id
            obj_Office_id.Text = Office_id
            obj_Division_id.Text = Division_id
            obj_Department_id.Text = Department_id
            obj_Unit_id.Text = Unit_id
            obj_Grade_id.Text = Grade_id
            obj_Position_id.Text = Position_id


            ForObjName(company_id, obj_company_name, "company_id", "company_name", "gc_MstCompany_SelectComboDefault")

            ForObjName(Office_id, obj_office_name, "office_id", "office_name", "gc_MstOffice_SelectComboDefault")

            ForObjName(Division_id, obj_Division_name, "division_id", "division_name", "gc_MstDivision_SelectComboDefault")

            ForObjName(Department_id, obj_Department_name, "department_id", "department_name", "gc_Mstdepartment_SelectComboDefault")

            ForObjName(Unit_id, obj_Unit_name, "unit_id", "unit_name", "gc_Mstunit_SelectComboDefault")

            ForObjName(Grade_id, obj_Grade_name, "grade_id", "grade_name", "gc_Mstgrade_SelectComboDefault")

            ForObjName(Position_id, obj_Position_name, "position_id", "position_name", "gc_Mstposition_SelectComboDefault")

        End If
        
        ' The connection is created here but not opened. It is handed to
        ' uiMstEmployeeSalary_OpenRowDetil.
        cn = New OleDbConnection(dsn)

        Cursor = Cursors.WaitCursor

        ' A failure while loading the detail is reported in a message box and does not stop the
        ' method.
        Try
            uiMstEmployeeSalary_OpenRowDetil(obj_Employee_id.Text, cn)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Master Employee Salary: uiMstEmployeeSalary_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally

        End Try

        ' The arrow cursor comes back whether the detail load worked or failed, because the
        ' exception is caught above.
        Cursor = Cursors.Arrow

        Return True

    End Function

    'Added 19 Sep 2017
    Friend Function Open_Employee(ByRef employee_id As String) As Object

        Dim objDialog As dlgSelect_Employee
        Dim myemployee_id As String
        Dim obj As Object

        objDialog = New dlgSelect_Employee
        myemployee_id = employee_id
        With objDialog
            .ShowInTaskbar = False
            .StartPosition = FormStartPosition.CenterParent
            .MinimizeBox = False
            .MaximizeBox = False
            .dlgSetDataRequirementEmployee(employee_id)
            obj = .OpenDialog(Me, Me, "")
        End With
        Return obj
    End Function
    'End Added

    Public Overridable Function Load_Component() As Boolean
        
        Dim i, j As Integer
        Dim obj As Object
        Dim Response As Collection
        Dim drTemp As DataRow
        Dim tblComp As New DataTable
        Dim tblbank As New DataTable
        Dim tblDetail As DataTable

        tblDetail = clsDataset.CreateTblMstEmployeesalary()
        
        j = 1

        obj = Me.Open_Component

        If Not obj Is Nothing Then
            Response = obj
            If tbl_MstEmployeesalary.Rows.Count = 0 Then
            End If
            ' The picked component becomes a new Added row with an empty type. The salary save
            ' check then sees it as a change and prompts on the next move.
                drTemp = tbl_MstEmployeesalary.NewRow
                drTemp.Item("component_id") = clsUtil.IsDbNull(Response.Item("Component_id"), "")
                drTemp.Item("component_name") = clsUtil.IsDbNull(Response.Item("Component_name"), "")
                drTemp.Item("employeesalary_type") = ""
                tbl_MstEmployeesalary.Rows.Add(drTemp)
            tbtnSave.Enabled = True
            tbtnDel.Enabled = False
        Else
            ' Marks the pick as cancelled. FormBeforeNew clears this flag again.
            bolCancelNewDialog = True
        End If

        ' Row Add and Save are enabled whether or not a component was picked.
        tbtnRowAdd.Enabled = True
        tbtnSave.Enabled = True
        tbtnDel.Enabled = False
    End Function

    ''' <summary>
    ''' Opens the bank picker and adds one account row for each row of the "tblbank" table it
    ''' returns. The account number and branch start empty for the user to fill in. An empty table
    ''' adds nothing but still enables Save.
    ''' </summary>
    Public Overridable Function Load_Bank() As Boolean

        Dim i, j As Integer
        Dim obj As Object
        Dim Response As Collection
        Dim drTemp As DataRow
        Dim tblComp As New DataTable
        Dim tblbank As New DataTable
        Dim tblDetail As DataTable

        tblDetail = clsDataset.CreateTblMstEmployeerekening()

        j = 1

        obj = Me.Open_Bank

        If Not obj Is Nothing Then
            Response = obj
            ' The bank dialog returns a Collection whose "tblbank" item is a DataTable.
            tblbank = Response.Item("tblbank")
            If tbl_MstEmployeerekening.Rows.Count = 0 Then
            End If
            For i = 0 To tblbank.Rows.Count - 1
                drTemp = tbl_MstEmployeerekening.NewRow
                drTemp.Item("bank_id") = clsUtil.IsDbNull(tblbank.Rows(i).Item("bank_id"), "")
                drTemp.Item("bank_name") = clsUtil.IsDbNull(tblbank.Rows(i).Item("bank_name"), "")
                drTemp.Item("employeerekening_no") = ""
                drTemp.Item("employeerekening_cabangbank") = ""
                tbl_MstEmployeerekening.Rows.Add(drTemp)
            Next
            tbtnSave.Enabled = True
            tbtnDel.Enabled = False
        Else
            bolCancelNewDialog = True
        End If

        tbtnRowAdd.Enabled = True
        tbtnSave.Enabled = True
        tbtnDel.Enabled = False
    End Function

    'Added
    Friend Function Open_Component() As Object

        Dim objDialog As dlgSelect_Component
        Dim obj As Object
        
        objDialog = New dlgSelect_Component
        With objDialog
            'Showing And Return the Selection
            .StartPosition = FormStartPosition.CenterScreen
            .ShowInTaskbar = False
            obj = .OpenDialog(Me, Me, "")
        End With

        Return obj

    End Function

    'Added
    Friend Function Open_Bank() As Object

        Dim objDialog As dlgSelect_Bank
        Dim obj As Object

        objDialog = New dlgSelect_Bank
        With objDialog
            'Showing And Return the Selection
            .StartPosition = FormStartPosition.CenterScreen
            .ShowInTaskbar = False
            obj = .OpenDialog(Me, Me, "")
        End With

        Return obj

    End Function

    ''' <summary>
    ''' Puts into objtxt the colname value found for id str through the cached lookup spName. An id
    ''' of "" or "0" clears the box. Always returns True.
    ''' </summary>
    Private Function ForObjName(ByVal str As String, ByVal objtxt As TextBox, ByVal colid As String, ByVal colname As String, _
                   ByVal spName As String) As Boolean
        Dim dtTemp As New DataTable
        Dim Criteria As String

        If str = "" Or str = "0" Then
            objtxt.Text = ""
        Else
            ' Single quotes are doubled. For example, str A'B with colid company_id gives the
            ' criteria company_id= 'A''B'.
            Criteria = colid & "= '" & Replace(str, "'", "''") & "'"
            Me.DataFillFromCache(dtTemp, spName, Criteria, "")
            ' Expects the lookup to return at least one row and takes the name from the first row.
            objtxt.Text = dtTemp.Rows(0).Item(colname)
        End If


        Return True
    End Function

    Private Sub uiMstEmployeeSalary_FormBeforeNew(ByRef result As Object) Handles Me.FormBeforeNew
        ' Clears the cancel flag before each new record, so a picker cancel from an earlier record
        ' does not carry over.
        bolCancelNewDialog = False
    End Sub

    ''' <summary>
    ''' Stores a dataset and two flags passed in by a caller, for other code to read.
    ''' </summary>
    Public Sub receiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        mdataset = mds
        finish = mfinish
        worker = mworker
    End Sub
#End Region

#Region "Toolbar Binding"
    ''' <summary>
    ''' Keeps the navigator buttons in line with the page number. For example, page 1 of 3 enables
    ''' Next and Last and disables Previous and First. Page 3 of 3 enables Previous and First and
    ''' disables Next and Last. A page of 0 is shown as 1 first.
    ''' </summary>
    Private Function FormatToolbarList() As Boolean
        
        bnList.Visible = True
        bnpage.Enabled = True
        bntotalPages.Enabled = True
        bnRefresh.Enabled = True


        If CDbl(bnList.Items.Item("bnpage").Text) = 0 Then
            bnList.Items.Item("bnpage").Text = 1
        End If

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

    ''' <summary>
    ''' The button is disabled during the retrieve so repeated clicks cannot start overlapping
    ''' loads. Finally turns it back on even after the early Return or an exception, and exceptions
    ''' are discarded.
    ''' </summary>
    Private Sub bnMoveNextItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveNextItem.Click
        bnMoveNextItem.Enabled = False
        Try
            ' Stops the page number from going past the total page count.
            If CInt(bnpage.Text) >= CInt(bntotalPages.Text) Then
                Return
            End If
            bnpage.Text = CInt(bnpage.Text) + 1
            uiMstEmployeeSalary_Retrieve()
        Catch ex As Exception

        Finally
            bnMoveNextItem.Enabled = True
        End Try
    End Sub

    Private Sub bnMovePreviousItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMovePreviousItem.Click
        bnMovePreviousItem.Enabled = False
        Try
            ' Stops the page number from going below 1.
            If CInt(bnpage.Text) <= 1 Then
                Return
            End If
            bnpage.Text = CInt(bnpage.Text) - 1
            uiMstEmployeeSalary_Retrieve()
        Catch ex As Exception

        Finally
            bnMovePreviousItem.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Jumps straight to the last page and retrieves again, with the same disable and re-enable
    ''' guard.
    ''' </summary>
    Private Sub bnMoveLastItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveLastItem.Click
        bnMoveLastItem.Enabled = False
        Try
            bnpage.Text = CInt(bntotalPages.Text)
            uiMstEmployeeSalary_Retrieve()
        Catch ex As Exception

        Finally
            bnMoveLastItem.Enabled = True
        End Try
    End Sub

    Private Sub bnMoveFirstItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveFirstItem.Click
        bnMoveFirstItem.Enabled = False
        Try
            ' Goes back to page 1 and retrieves again.
            bnpage.Text = 1
            uiMstEmployeeSalary_Retrieve()
        Catch ex As Exception

        Finally
            bnMoveFirstItem.Enabled = True
        End Try
    End Sub

    Private Sub bnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnRefresh.Click

        ' Retrieves the current page again, unchanged.
        uiMstEmployeeSalary_Retrieve()

    End Sub

    ''' <summary>
    ''' Appends one salary row for each detail line of the selected group schema, copying the
    ''' component and amount and leaving the type empty. Existing rows are kept, so pressing twice
    ''' adds the components twice. For example, a schema with 3 detail lines adds 3 new rows each
    ''' time.
    ''' </summary>
    Private Sub btnGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGenerate.Click

        
        Dim i As Integer
        Dim dr As DataRow

        ' Concatenating SelectedValue with "" turns Nothing into an empty string. Quotes are then
        ' doubled as in ForObjName.
        DataFillFromCache(tbl_GroupSchemaDetil, "gcMstgroupschemadetail_Select", "groupschema_id = '" & Replace(obj_GroupSchema.SelectedValue & "", "'", "''") & "'", "")


        For i = 0 To tbl_GroupSchemaDetil.Rows.Count - 1
            dr = tbl_MstEmployeesalary.NewRow
            dr.Item("groupschema_id") = clsUtil.IsDbNull(tbl_GroupSchemaDetil.Rows(i).Item("groupschema_id"), "")
            dr.Item("component_id") = clsUtil.IsDbNull(tbl_GroupSchemaDetil.Rows(i).Item("component_id"), "")
            dr.Item("component_name") = clsUtil.IsDbNull(tbl_GroupSchemaDetil.Rows(i).Item("component_name"), "")
            dr.Item("employeesalary_type") = ""
            dr.Item("employeesalary_amount") = clsUtil.IsDbNull(tbl_GroupSchemaDetil.Rows(i).Item("groupschemadetil_amount"), "")
            tbl_MstEmployeesalary.Rows.Add(dr)

        Next

    End Sub

    ''' <summary>
    ''' Enables the text box and makes it white when value is True, or greys it out when False. The
    ''' chk argument is not read, and the function returns False.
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
    ''' The combo box follows the checkbox: white and enabled when checked, grey and disabled when
    ''' not.
    ''' </summary>
    Private Sub chkCheckedCmb(ByVal chk As CheckBox, ByVal cmb As ComboBox)
        If chk.Checked Then
            cmb.Enabled = True
            cmb.BackColor = Color.White
        Else
            cmb.Enabled = False
            cmb.BackColor = Color.Gainsboro
        End If
    End Sub

    ''' <summary>
    ''' The text box and the combo box both follow the checkbox's Checked state together.
    ''' </summary>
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

    Private Sub chkCategories_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCategories.CheckedChanged
        chkCheckedCmb(chkCategories, cboCategories)
    End Sub

    Private Sub chkOffice_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOffice.CheckedChanged
        ' The direct enable is then overridden by chkCheckedCmb, so in the end the combo follows
        ' the checkbox.
        cboOffice.Enabled = True
        chkCheckedCmb(chkOffice, cboOffice)
    End Sub

    Private Sub chkDivision_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDivision.CheckedChanged
        cboDivision.Enabled = True

        chkCheckedCmb(chkDivision, cboDivision)

    End Sub
#End Region

End Class
