Imports System.Data.SqlClient
Public Class dlgSelect_installment
    Inherits dlgBase

    Private mDataFiller As clsDataFiller
    ''' <summary>
    ''' Holds the rows returned by empinstallment_Selectload and is the grid's data source; its
    ''' schema comes from clsDataset.CreateTblMstInstallcash.
    ''' </summary>
    Dim tbl_Employee As DataTable = clsDataset.CreateTblMstInstallcash()
    ''' <summary>
    ''' Has the same schema as tbl_Employee; the Load handler clears it and adds one row through the
    ''' form's BindingContext.
    ''' </summary>
    Dim tbl_Employee_temp As DataTable = clsDataset.CreateTblMstInstallcash()
    Dim tbl_dir As New DataTable
    Dim tbl_dircom As New DataTable
    ''' <summary>
    ''' tbl_comp, tbl_officecom, tbl_divisicom and tbl_deptcom back the four filter combos; each is
    ''' filled at load and filled again from its stored procedure when its combo drops down.
    ''' </summary>
    Dim tbl_officecom As New DataTable
    Dim tbl_divisicom As New DataTable
    Dim tbl_deptcom As New DataTable
    Dim tbl_loccom As New DataTable
    Dim tbl_unitloccom As New DataTable
    Dim tbl_comp As New DataTable
    Dim tbl_MstEmployee_company As New DataTable


    ' Dim variable 

    Private mRequirement As String

    '<< ========================================================== >>
    '                   DATAGRIDVIEW ACTION
    '<< ========================================================== >>

    '<< ========================================================== >>
    '                   FORMAT EMPLOYEE GRID
    '<< ========================================================== >>
    ' purpose   : to create structure of the employee grid
    ' Created   : 10/02/2007 8:02 PM
    Private Function FormatDgvMstEmployee(ByRef objDgv As DataGridView) As Boolean
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "department_createby", "department_createby", "department_createby", 100)
        ' Clearing first means a repeated call rebuilds the grid instead of adding a second set of
        ' columns.
        objDgv.Columns.Clear()
        ' Cell lookups in this class go by these column names, such as Cells("check") in
        ' DgvEmployee_CellClick and Cells("loan_amount") in dlgEmployee_Accept, so a renamed
        ' column breaks those reads.
        objDgv.Columns.AddRange(
            CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "check", "Select", "check", 100),
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_id", "ID", "employee_id", 100),
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_name", "Name", "employee_name", 100),
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_personalid", "NIK", "employee_personalid", 100),
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "department_id", "Department", "department_id", 100),
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "position_id", "Position", "position_id", 100),
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "transaction_installmentid", "transaction_installmentid", "transaction_installmentid", 100),
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "transaction_installmentdate", "transaction_installmentdate", "transaction_installmentdate", 100),
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "installment_id", "installment_id", "installment_id", 100),
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "installment_amount", "Amount", "installment_amount", 100),
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "installment_bank", "Total Installment", "installment_bank", 100),
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "loan_amount", "remaining amount", "loan_amount", 100)
        )
        objDgv.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False
        ' With auto-generation off, binding tbl_Employee shows only the columns defined above,
        ' even if the procedure returns extra fields.
        objDgv.AutoGenerateColumns = False
        ' The grid is read-only, so the check column is set in code by DgvEmployee_CellClick
        ' rather than ticked by the user.
        objDgv.ReadOnly = True
        ' These three columns are hidden but still hold values, and dlgEmployee_Accept returns
        ' them to the caller.
        objDgv.Columns.Item("transaction_installmentid").Visible = False
        objDgv.Columns.Item("transaction_installmentdate").Visible = False
        objDgv.Columns.Item("installment_id").Visible = False

        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect

    End Function
    '-------------------------------------------------------------
    ' purpose   : Initialise the User Interface
    ' Created   : 6/10/2007
    Private Function InitLayoutUI() As Boolean


        ' Runs at the end of the Load handler, so the columns exist before btn_Load_Click binds
        ' any data.
        FormatDgvMstEmployee(DgvEmployee)


    End Function

    ''' <summary>
    ''' Stores the caller's requirement id in mRequirement; the Function sets no return value, so it
    ''' returns False.
    ''' </summary>
    Public Function dlgSetDataRequirementEmployee(ByVal requirement_id As String) As Boolean
        mRequirement = requirement_id
    End Function

    ' Name      : OK_Button_Click
    ' Purpose   : Accept Function
    ' Created   : 10/02/2007 5:21 PM


    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Any exception raised while reading the chosen row is shown in a message box, and the
        ' dialog then closes either way.
        Try
            dlgEmployee_Accept()
        Catch Exc As Exception
            MessageBox.Show(Exc.Message)
        End Try


        ' Close runs after both success and error; dlgEmployee_Accept has already closed the form
        ' when a row was chosen.
        Close()
    End Sub


    ' Name      : Cancel_Button_Click
    ' Purpose   : Cancel Function
    ' Created   : 10/02/2007 5:22 PM


    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Setting DialogResult to Cancel lets the opener tell a cancel apart from an accept.
        DialogResult = DialogResult.Cancel
        Close()
    End Sub


    ' Name      : dlgSelect_Employee_Load
    ' Purpose   : Setting View Mode and Empty DataSet
    ' Created   : 10/02/2007 5:22 PM


    Private Sub dlgSelect_Employee_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' get data combo company
        frmUI.DataFill(Me.tbl_comp, "gc_Mstcompany_SelectComboDefault", "", "")
        ' Links the combo to the company_id and company_name columns of tbl_comp; btn_Load_Click
        ' later reads its SelectedValue.
        ComboLink(Me.cbocompany, "company_id", "company_name", Me.tbl_comp, True)

        ' get data combo office
        frmUI.DataFill(Me.tbl_officecom, "gc_MstOffice_SelectComboDefault", "", "")
        ' At load the office list is not filtered; cboOffice_DropDown fills it again, limited to
        ' the chosen company.
        ComboLink(Me.cboOffice, "office_id", "office_name", Me.tbl_officecom, True)

        ' get data combo division

        frmUI.DataFill(Me.tbl_divisicom, "gc_Mstdivision_SelectComboDefault", "", "")
        ComboLink(Me.cboDivision, "division_id", "division_name", Me.tbl_divisicom, True)

        ' get data combo department

        frmUI.DataFill(Me.tbl_deptcom, "gc_Mstdepartment_SelectComboDefault", "", "")
        ComboLink(Me.cbodepartment, "department_id", "department_name", Me.tbl_deptcom, True)

        ' These steps empty the temp table, then add a new row through its currency manager and
        ' commit it, so the table ends the load with one blank row.
        tbl_Employee_temp.Clear()
        Me.BindingContext(tbl_Employee_temp).EndCurrentEdit()
        Me.BindingContext(tbl_Employee_temp).AddNew()
        Me.BindingContext(tbl_Employee_temp).EndCurrentEdit()

        ' Initialize form layout
        InitLayoutUI()
    End Sub


    ''' <summary>
    ''' Builds a criteria string from each checked filter and joins the clauses with AND. It then
    ''' fills tbl_Employee through empinstallment_Selectload and binds the grid. Example: with
    ''' company and name checked, the string is " (c1)  AND  (c2) ", where c1 comes from RefParser
    ''' and c2 from RefParserLike.
    ''' </summary>
    Private Sub btn_Load_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_load.Click
        Dim lCrit As String = ""
        ' The TextBox is only a carrier, because RefParser takes a TextBox; its Text is
        ' overwritten for each combo filter in turn.
        Dim ltxt As New TextBox
        Dim lCrit_temp As String = ""
        Dim lParam As String = ""
        Try
            If Me.chkcompany.Checked Then
                ' A SelectedValue of "0" is passed on as the text "0", and any other value is
                ' copied as it is.
                If Me.cbocompany.SelectedValue = "0" Then
                    ltxt.Text = "0"
                Else
                    ltxt.Text = Me.cbocompany.SelectedValue
                End If
                lCrit_temp = clsUtil.RefParser("a.company_id", ltxt)
                ' The first clause starts the string and later ones are appended with AND, so the
                ' order of these checks sets the clause order.
                If lParam = "" Then
                    lParam = " (" & lCrit_temp & ") "
                Else
                    lParam = lParam & " AND  (" & lCrit_temp & ") "
                End If
            End If

            If Me.chkOfficedetil.Checked Then
                If Me.cboOffice.SelectedValue = "0" Then
                    ltxt.Text = "0"
                Else
                    ltxt.Text = Me.cboOffice.SelectedValue
                End If
                lCrit_temp = clsUtil.RefParser("a.office_id", ltxt)

                If lParam = "" Then
                    lParam = " (" & lCrit_temp & ") "
                Else
                    lParam = lParam & " AND  (" & lCrit_temp & ") "
                End If

            End If


            If Me.chkDivision.Checked Then
                If Me.cboDivision.SelectedValue = "0" Then
                    ltxt.Text = "0"
                Else
                    ltxt.Text = Me.cboDivision.SelectedValue
                End If
                lCrit_temp = clsUtil.RefParser("a.division_id", ltxt)

                If lParam = "" Then
                    lParam = " (" & lCrit_temp & ") "
                Else
                    lParam = lParam & " AND  (" & lCrit_temp & ") "
                End If

            End If


            If Me.chkdepartment.Checked Then
                If Me.cbodepartment.SelectedValue = "0" Then
                    ltxt.Text = "0"
                Else
                    ltxt.Text = Me.cbodepartment.SelectedValue
                End If
                lCrit_temp = clsUtil.RefParser("a.department_id", ltxt)

                If lParam = "" Then
                    lParam = " (" & lCrit_temp & ") "
                Else
                    lParam = lParam & " AND  (" & lCrit_temp & ") "
                End If

            End If
            ' Name and NIK filters apply RefParserLike to the text boxes; the two checkboxes clear
            ' each other, so at most one of these filters is used.
            If Me.chkName.Checked Then
                lCrit_temp = clsUtil.RefParserLike("a.employee_name", Me.txtEmloyeeName)
                If lParam = "" Then
                    lParam = " (" & lCrit_temp & ") "
                Else
                    lParam = lParam & " AND  (" & lCrit_temp & ") "
                End If

            End If
            If Me.chkNIK.Checked Then
                lCrit_temp = clsUtil.RefParserLike("a.employee_personalid", Me.txtEmloyeeNIK)
                If lParam = "" Then
                    lParam = " (" & lCrit_temp & ") "
                Else
                    lParam = lParam & " AND  (" & lCrit_temp & ") "
                End If

            End If
            ' With no filter checked, lCrit is an empty string when it reaches the procedure.
            lCrit = lParam
            frmUI.DataFill(Me.tbl_Employee, "empinstallment_Selectload", lCrit, "")
            ' Only the columns whose data property matches a field of tbl_Employee show values,
            ' because auto-generation is off.
            Me.DgvEmployee.DataSource = Me.tbl_Employee
        Catch ex As Exception
            ' On any error the message is shown and the handler ends without binding the grid
            ' again.
            MsgBox(ex.Message)
        End Try
    End Sub


    ' Name      : dgvEmployee_CellClick
    ' Purpose   : Select Row with Checker
    ' Created   : 10/02/2007 5:23 PM


    Private Sub DgvEmployee_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvEmployee.CellClick
        ' Add Uncheck
        Dim iRow As Integer
        ' First clears the check value on every row, so that at most one row ends up checked.
        For iRow = 0 To DgvEmployee.Rows.Count - 1
            DgvEmployee.Rows(iRow).Cells("check").Value = False
        Next

        ' Add check mark
        For iRow = 0 To DgvEmployee.Rows.Count - 1
            If e.RowIndex >= 0 Then
                ' Ticks only the clicked row; the RowIndex test skips header clicks (RowIndex -1),
                ' which leave every row unchecked.
                DgvEmployee.Rows(e.RowIndex).Cells("check").Value = True
            End If
        Next


    End Sub
    '-------------------------------------------------------------
    ' Name      : dlgSelect_Employee_Accept
    ' Purpose   : Transfer Row Choosing
    ' Created   : 10/02/2007 5:24 PM
    Private Function dlgEmployee_Accept() As Boolean
        ' The collection carries the chosen row's fields keyed by column name, so the opener reads
        ' them by key, for example mRet("loan_amount").
        Dim mRet As New Collection

        Dim lok As Boolean
        Dim lEmployeeID As String = ""
        Dim lEmployeeName As String = ""
        Dim lEmployeeNIK As String = ""

        Dim lPositionId As String = ""

        Dim ltransaction_installmentid As String = ""
        Dim ltransaction_installmentdate As String = ""
        Dim linstallment_id As String = ""
        Dim linstallment_amount As Decimal = 0
        Dim linstallment_bank As Decimal = 0

        Dim i As Integer, iRowSelect As Integer = -1
        Dim ldepartment_id As String = ""

        Dim lremaining As Decimal = 0


        ' Scans every row for a checked one; if several were checked the last one wins, and -1
        ' means none.
        For i = 0 To Me.DgvEmployee.RowCount - 1
            If Me.DgvEmployee.Rows(i).Cells("check").Value = True Then
                iRowSelect = i
            End If
        Next

        ' With no row checked, the function returns without setting myRetObj or closing the form;
        ' OK_Button_Click then closes the dialog.
        If iRowSelect < 0 Then Return lok

        ' Cell values convert implicitly to String or Decimal; a DBNull cell throws an
        ' InvalidCastException, which OK_Button_Click catches and shows.
        lEmployeeID = Me.DgvEmployee.Rows(iRowSelect).Cells("employee_id").Value
        mRet.Add(lEmployeeID, "employee_id")

        lEmployeeName = Me.DgvEmployee.Rows(iRowSelect).Cells("employee_name").Value
        mRet.Add(lEmployeeName, "employee_name")

        lEmployeeNIK = Me.DgvEmployee.Rows(iRowSelect).Cells("employee_personalid").Value
        mRet.Add(lEmployeeNIK, "employee_personalid")

        ldepartment_id = Me.DgvEmployee.Rows(iRowSelect).Cells("department_id").Value
        mRet.Add(ldepartment_id, "department_id")

        lPositionId = Me.DgvEmployee.Rows(iRowSelect).Cells("position_id").Value
        mRet.Add(lPositionId, "position_id")

        ltransaction_installmentid = Me.DgvEmployee.Rows(iRowSelect).Cells("transaction_installmentid").Value
        mRet.Add(ltransaction_installmentid, "transaction_installmentid")

        ltransaction_installmentdate = Me.DgvEmployee.Rows(iRowSelect).Cells("transaction_installmentdate").Value
        mRet.Add(ltransaction_installmentdate, "transaction_installmentdate")

        linstallment_id = Me.DgvEmployee.Rows(iRowSelect).Cells("installment_id").Value
        mRet.Add(linstallment_id, "installment_id")

        ' The amounts pass through Decimal variables, so the collection holds Decimal values;
        ' loan_amount is the column headed "remaining amount" and is read into lremaining.
        linstallment_amount = Me.DgvEmployee.Rows(iRowSelect).Cells("installment_amount").Value
        mRet.Add(linstallment_amount, "installment_amount")

        linstallment_bank = Me.DgvEmployee.Rows(iRowSelect).Cells("installment_bank").Value
        mRet.Add(linstallment_bank, "installment_bank")

        lremaining = Me.DgvEmployee.Rows(iRowSelect).Cells("loan_amount").Value
        mRet.Add(lremaining, "loan_amount")

        ' In this class, myRetObj is assigned only here, after all eleven fields have been added.
        myRetObj = mRet  'Set this property to any object

        Me.Close()
        Return lok

    End Function

    ''' <summary>
    ''' Checking Name clears NIK, and chkNIK_CheckedChanged does the reverse; unchecking either one
    ''' leaves the other as it is.
    ''' </summary>
    Private Sub chkName_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkName.CheckedChanged
        If chkName.Checked = True Then
            Me.chkNIK.Checked = False
        End If
    End Sub

    Private Sub chkNIK_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkNIK.CheckedChanged
        If chkNIK.Checked = True Then
            Me.chkName.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Enables the combo with a white background when its checkbox is on, and disables it with a
    ''' grey background when it is off.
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


    ''' <summary>
    ''' Fills the company list again on every drop-down, so it shows current rows; the filter string
    ''' is empty, so all companies are listed.
    ''' </summary>
    Private Sub cbocompany_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbocompany.DropDown
        cbocompany.Enabled = True
        ' get data combo company
        frmUI.DataFill(Me.tbl_comp, "gc_Mstcompany_SelectComboDefault", "", "")
        ComboLink(Me.cbocompany, "company_id", "company_name", Me.tbl_comp, True)

    End Sub


    Private Sub cboDivision_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDivision.DropDown
        cboDivision.Enabled = True
        ' Lists only the divisions for the current company and office; single quotes in each value
        ' are doubled before going into the filter, so a'b becomes a''b.
        frmUI.DataFill(Me.tbl_divisicom, "gc_Mstdivision_SelectComboDefault", String.Format("company_id='{0}' and office_id='{1}'", Replace(CStr(cbocompany.SelectedValue), "'", "''"), Replace(CStr(cboOffice.SelectedValue), "'", "''")), "")
        ComboLink(Me.cboDivision, "division_id", "division_name", Me.tbl_divisicom, True)
    End Sub

    Private Sub cbodepartment_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbodepartment.DropDown
        ' Lists only the departments for the current company, office and division, with quotes
        ' doubled in each value as in the division drop-down.
        cbodepartment.Enabled = True
        ' get data combo department
        frmUI.DataFill(Me.tbl_deptcom, "gc_Mstdepartment_SelectComboDefault", String.Format("company_id='{0}' and office_id='{1}' and division_id='{2}'", Replace(CStr(cbocompany.SelectedValue), "'", "''"), Replace(CStr(cboOffice.SelectedValue), "'", "''"), Replace(CStr(cboDivision.SelectedValue), "'", "''")), "")
        ComboLink(Me.cbodepartment, "department_id", "department_name", Me.tbl_deptcom, True)
    End Sub


    Private Sub chkcompany_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkcompany.CheckedChanged
        ' chkCheckedCmb runs right after this line and sets Enabled from the checkbox state, so an
        ' unchecked box still ends with the combo disabled.
        cbocompany.Enabled = True
        chkCheckedCmb(chkcompany, Me.cbocompany)
    End Sub

    Private Sub chkOfficedetil_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkOfficedetil.CheckedChanged
        cboOffice.Enabled = True
        chkCheckedCmb(chkOfficedetil, Me.cboOffice)
    End Sub

    Private Sub chkDivision_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDivision.CheckedChanged
        cboDivision.Enabled = True
        chkCheckedCmb(chkDivision, Me.cboDivision)
    End Sub

    Private Sub chkdepartment_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkdepartment.CheckedChanged
        cbodepartment.Enabled = True
        chkCheckedCmb(chkdepartment, Me.cbodepartment)
    End Sub


    Private Sub cboOffice_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboOffice.DropDown
        cboOffice.Enabled = True
        ' Lists only the offices for the selected company, with any single quote in the company
        ' value doubled.
        frmUI.DataFill(Me.tbl_officecom, "gc_MstOffice_SelectComboDefault", String.Format("company_id='{0}' ", Replace(CStr(cbocompany.SelectedValue), "'", "''")), "")
        ComboLink(Me.cboOffice, "office_id", "office_name", Me.tbl_officecom, True)
    End Sub

    Private Sub btn_load_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_load.Click

    End Sub
End Class
