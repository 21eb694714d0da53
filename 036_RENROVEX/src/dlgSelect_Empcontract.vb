Imports Common.clsUtil
Imports Common.FuncDB
Imports Common.FuncConstant
Public Class dlgSelect_Empcontract
    Private mDataFiller As clsDataFiller
    ''' <summary>
    ''' tbl_Employee is the grid's data source and is refilled on each Load click. Both employee
    ''' tables are built with the same schema by clsDataset.CreateTblMstEmployee.
    ''' </summary>
    Private tbl_Employee As DataTable = clsDataset.CreateTblMstEmployee
    ''' <summary>
    ''' tbl_Employee_temp is cleared when the form loads and then given one blank row through the
    ''' form's BindingContext.
    ''' </summary>
    Private tbl_Employee_temp As DataTable = clsDataset.CreateTblMstEmployee
    Private tbl_MstEmployee_department As New DataTable
    Private tbl_MstEmployee_unit As New DataTable
    Dim mRequirement As String

    ''' <summary>
    ''' Rebuilds the grid's columns from scratch: a check box column named "check", then four text
    ''' columns named after employee table fields. Other methods read cells by these same names, so
    ''' renaming a column here breaks those lookups.
    ''' </summary>
    Private Function FormatDgvMstEmployee(ByRef objDgv As DataGridView) As Boolean
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "department_createby", "department_createby", "department_createby", 100)
        ' Clearing first means repeated calls never stack duplicate columns.
        objDgv.Columns.Clear()
        With objDgv.Columns
            .AddRange(New DataGridViewColumn() {CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "check", "Select", "check", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_id", "ID", "employee_id", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_name", "Name", "employee_name", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_entrydate", "Entry date", "employee_entrydate", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_personalid", "NIK", "employee_personalid", 100)})
        End With
        objDgv.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False
        ' With auto-generation off, binding tbl_Employee shows only the columns defined above,
        ' even if the table holds more fields.
        objDgv.AutoGenerateColumns = False
        ' The grid is read-only, so users never edit the check cells directly. The CellClick
        ' handler and the two link handlers set those values in code.
        objDgv.ReadOnly = True
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
    End Function

    Private Function InitLayoutUI() As Boolean
        Call FormatDgvMstEmployee(DgvEmployee)
    End Function

    Public Function dlgSetDataRequirementEmployee(ByVal requirement_id As String) As Boolean
        ' Only stores the id. The function never assigns a return value, so callers receive False.
        mRequirement = requirement_id
    End Function

    ''' <summary>
    ''' Collects the personal id and name of every row whose check cell is True into a two-column
    ''' table. A copy of it goes into a Collection under the key "tblEmployee", which is handed back
    ''' through myRetObj. If the sender is not named OK_Button, the table is returned with no
    ''' columns and no rows.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim objCollection As New Microsoft.VisualBasic.Collection
        Dim senderBtn As Button
        Dim r As Integer, rowemployee As DataRow
        Dim tblEmp As New DataTable
        senderBtn = CType(sender, Button)


        If senderBtn.Name = "OK_Button" Then
            'jika sender adalah OK button maka kirim NIK dan nama karyawan yang dicentang ke Form Detail
            tblEmp.Clear()
            tblEmp.Columns.Add("employee_personalid")
            tblEmp.Columns.Add("employee_name")

            For r = 0 To DgvEmployee.Rows.Count - 1
                ' Rows the clear link set to Nothing, or that were never clicked, fail this test
                ' and are skipped. The string "True" written by the check-all link still passes
                ' under VB's late-bound comparison.
                If DgvEmployee.Rows(r).Cells("check").Value = True Then
                    rowemployee = tblEmp.NewRow
                    rowemployee("employee_personalid") = DgvEmployee.Rows(r).Cells("employee_personalid").Value
                    rowemployee("employee_name") = DgvEmployee.Rows(r).Cells("employee_name").Value
                    tblEmp.Rows.Add(rowemployee)
                End If
            Next
        End If
        Me.Close()

        ' Copy gives the Collection its own table with both structure and rows, and "tblEmployee"
        ' is the key it is stored under.
        objCollection.Add(tblEmp.Copy, "tblEmployee", Nothing, Nothing)


        myRetObj = objCollection


        Me.Close()
    End Sub

    ''' <summary>
    ''' Cancel only sets DialogResult and closes; myRetObj is not written on this path.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills the department combo first, with department_id as the value and department_name as the
    ''' text. It then seeds the temp table and builds the grid columns, so the grid is ready before
    ''' any Load click binds data.
    ''' </summary>
    Private Sub dlgSelect_Employee_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tbl_Employee_temp.Clear()
        ''Dept
        frmUI.DataFill(tbl_MstEmployee_department, "gc_Mstdepartment_SelectComboDefault", "", "")
        Call ComboLink(obj_dept_id, "department_id", "department_name", tbl_MstEmployee_department, True)

        ' End, add, end: commits any pending edit, appends a new row to tbl_Employee_temp and
        ' commits it, leaving one blank row in the just-cleared table.
        Me.BindingContext(tbl_Employee_temp).EndCurrentEdit()
        Me.BindingContext(tbl_Employee_temp).AddNew()
        Me.BindingContext(tbl_Employee_temp).EndCurrentEdit()
        Call InitLayoutUI()
    End Sub

    ''' <summary>
    ''' Builds a filter from whichever criteria are ticked, each clause in parentheses and joined
    ''' with AND, then asks DataFill to fill tbl_Employee with it. For example, ticking department
    ''' and name gives " (deptClause)  AND  (nameClause) ". With nothing ticked the filter is an
    ''' empty string.
    ''' </summary>
    Private Sub btn_Load_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_load.Click
        Dim SQLstr As String = ""
        Dim tmptxt As New TextBox
        Dim reftext As String = ""
        Dim reffilter As String = ""

        Try
            If chkdept.Checked Then
                ' Both branches put the selected value into a scratch TextBox, because RefParser
                ' is given a TextBox rather than a string.
                If obj_dept_id.SelectedValue = "0" Then
                    tmptxt.Text = "0"
                Else
                    tmptxt.Text = obj_dept_id.SelectedValue
                End If

                reftext = clsUtil.RefParser("department_id", tmptxt)
                ' Each block joins with AND only when an earlier clause exists, so the blocks can
                ' be reordered or removed independently.
                If reffilter = "" Then
                    reffilter = " (" & reftext & ") "
                Else
                    reffilter = reffilter & " AND " & " (" & reftext & ") "
                End If

            End If
            ' Name and NIK are matched with RefParserLike. The CheckedChanged handlers make these
            ' two boxes exclusive, so at most one of them adds a clause.
            If chkName.Checked Then
                reftext = clsUtil.RefParserLike("employee_name", txtEmloyeeName)
                If reffilter = "" Then
                    reffilter = " (" & reftext & ") "
                Else
                    reffilter = reffilter & " AND " & " (" & reftext & ") "
                End If
            End If
            If chkNIK.Checked Then
                reftext = clsUtil.RefParserLike("employee_personalid", txtEmloyeeNIK)
                If reffilter = "" Then
                    reffilter = " (" & reftext & ") "
                Else
                    reffilter = reffilter & " AND " & " (" & reftext & ") "
                End If
            End If

            SQLstr = reffilter

            frmUI.DataFill(tbl_Employee, "empMst_Pasal", SQLstr)

            DgvEmployee.DataSource = tbl_Employee

        Catch ex As Exception : MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Every click unticks all rows and then ticks only the clicked one, so a click acts as a
    ''' single selection. A header click arrives with RowIndex -1 and leaves all rows unticked.
    ''' </summary>
    Private Sub DgvEmployee_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvEmployee.CellClick

        Dim i As Integer
        'def kosong check
        For i = 0 To DgvEmployee.Rows.Count - 1
            DgvEmployee.Rows(i).Cells("check").Value = False
        Next

        If e.RowIndex <> -1 Then
            DgvEmployee.Rows(e.RowIndex).Cells("check").Value = True
        End If

    End Sub

    ''' <summary>
    ''' Picks a row, reads the employee fields from its cells into a Collection keyed by field name,
    ''' stores that in myRetObj and closes the form.
    ''' </summary>
    Private Function dlgEmployee_Accept() As Boolean
        Dim objCollection As New Microsoft.VisualBasic.Collection
        Dim MstEmployeeID As String
        Dim MstEmployeeName As String
        Dim MstEmployeeNIK As String
        Dim MstTrainingDate As String

        Dim MstEmployeeCompany As String
        Dim MstEmployeeDivision As String
        Dim MstEmployeeDepartement As String
        Dim MstEmployeeOffice As String
        Dim MstEmployeeStatus As String
        Dim MstEmployeeUnit As String
        Dim MstEmployeeGrade As String
        Dim MstEmployeeJobs As String

        Dim i As Integer
        Dim r As Integer = 0


        ' The loop does not stop at the first match, so the highest ticked index wins. For
        ' example, with rows 1 and 4 ticked, r ends as 4; with none ticked, r stays 0.
        For i = 0 To DgvEmployee.RowCount - 1
            If DgvEmployee.Rows(i).Cells("check").Value = True Then
                r = i
            End If
        Next

        MstEmployeeID = DgvEmployee.Rows(r).Cells("employee_id").Value
        objCollection.Add(MstEmployeeID, "employee_id", Nothing, Nothing)
        MstEmployeeName = DgvEmployee.Rows(r).Cells("employee_name").Value
        objCollection.Add(MstEmployeeName, "employee_name", Nothing, Nothing)
        MstEmployeeNIK = DgvEmployee.Rows(r).Cells("employee_personalid").Value
        objCollection.Add(MstEmployeeNIK, "employee_personalid", Nothing, Nothing)
        MstTrainingDate = DgvEmployee.Rows(r).Cells("employee_entrydate").Value
        objCollection.Add(MstTrainingDate, "employee_entrydate", Nothing, Nothing)

        MstEmployeeCompany = DgvEmployee.Rows(r).Cells("company_id").Value
        objCollection.Add(MstEmployeeCompany, "company_id", Nothing, Nothing)

        MstEmployeeOffice = DgvEmployee.Rows(r).Cells("office_id").Value
        objCollection.Add(MstEmployeeOffice, "office_id", Nothing, Nothing)


        MstEmployeeDivision = DgvEmployee.Rows(r).Cells("division_id").Value
        objCollection.Add(MstEmployeeDivision, "division_id", Nothing, Nothing)

        MstEmployeeDepartement = DgvEmployee.Rows(r).Cells("department_id").Value
        objCollection.Add(MstEmployeeDepartement, "department_id", Nothing, Nothing)

        MstEmployeeUnit = DgvEmployee.Rows(r).Cells("unit_id").Value
        objCollection.Add(MstEmployeeUnit, "unit_id", Nothing, Nothing)

        MstEmployeeGrade = DgvEmployee.Rows(r).Cells("grade_id").Value
        objCollection.Add(MstEmployeeGrade, "grade_id", Nothing, Nothing)

        MstEmployeeStatus = DgvEmployee.Rows(r).Cells("employeetype_id").Value
        objCollection.Add(MstEmployeeStatus, "employeetype_id", Nothing, Nothing)

        MstEmployeeJobs = DgvEmployee.Rows(r).Cells("position_id").Value
        objCollection.Add(MstEmployeeJobs, "position_id", Nothing, Nothing)

        myRetObj = objCollection

        Me.Close()

    End Function

    ''' <summary>
    ''' Ticking name unticks NIK, and the handler below does the reverse. The Checked = False
    ''' assignment fires the other handler, but its If is false, so the pair never loops.
    ''' </summary>
    Private Sub chkName_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkName.CheckedChanged
        If chkName.Checked Then
            chkNIK.Checked = False
        End If
    End Sub

    Private Sub chkNIK_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNIK.CheckedChanged
        If chkNIK.Checked Then
            chkName.Checked = False
        End If
    End Sub

    Private Sub LinkCleardetil_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkCleardetil.LinkClicked
        Dim i As Integer
        'def kosong check
        For i = 0 To DgvEmployee.Rows.Count - 1
            ' Sets Nothing rather than False; the OK handler's True test skips both alike.
            DgvEmployee.Rows(i).Cells("check").Value = Nothing
        Next
    End Sub

    Private Sub LinkCheckdetil_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkCheckdetil.LinkClicked
        Dim i As Integer
        'def kosong check
        For i = 0 To DgvEmployee.Rows.Count - 1
            ' Writes the string "True" into every row's check cell, which the OK handler treats as
            ' ticked.
            DgvEmployee.Rows(i).Cells("check").Value = "True"
        Next
    End Sub

    ''' <summary>
    ''' Enabling follows user clicks only. When a box is unticked by the exclusivity handlers, Click
    ''' does not fire, so its text box keeps its current Enabled state.
    ''' </summary>
    Private Sub chkdept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkdept.Click
        If chkdept.Checked = True Then
            obj_dept_id.Enabled = True
        Else
            obj_dept_id.Enabled = False
        End If
    End Sub

    Private Sub chkName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkName.Click
        If chkName.Checked = True Then
            txtEmloyeeName.Enabled = True
        Else
            txtEmloyeeName.Enabled = False
        End If
    End Sub

    Private Sub chkNIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNIK.Click
        If chkNIK.Checked = True Then
            txtEmloyeeNIK.Enabled = True
        Else
            txtEmloyeeNIK.Enabled = False
        End If
    End Sub
End Class
