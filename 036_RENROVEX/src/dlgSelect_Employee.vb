''' <summary>
''' Lets the user look up employees of one department, optionally narrowed by a name or NIK pattern,
''' tick rows in a grid and return the ticked rows through myRetObj. On Load the grid gets its
''' columns. btn_load then builds a filter string, fills tbl_Employee through frmUI.DataFill and
''' binds it to the grid. Row clicks and the two links set the check cells, and OK reads them back
''' into a two-column table stored in a Collection. The name and NIK check boxes switch each other
''' off, so at most one pattern filter applies.
''' </summary>
Public Class dlgSelect_Employee
    Inherits dlgBase

    Dim mDataFiller As clsDataFiller
    ''' <summary>
    ''' tbl_Employee receives each query result and is the grid's data source; tbl_Employee_temp is
    ''' only cleared and given one blank row on Load.
    ''' </summary>
    Dim tbl_Employee As DataTable = clsDataset.CreateTblMstEmployee
    Dim tbl_Employee_temp As DataTable = clsDataset.CreateTblMstEmployee

    ''' <summary>
    ''' Set by dlgSetDataRequirementEmployee, which a caller would call before showing the dialog.
    ''' </summary>
    Private mRequirement As String

    Private Function FormatDgvMstEmployee(ByRef objDgv As DataGridView) As Boolean
        'make one column is named  same as data columns
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "department_createby", "department_createby", "department_createby", 100)
        ' Clearing first means a repeated call rebuilds the four columns instead of appending
        ' another set.
        objDgv.Columns.Clear()
        objDgv.Columns.AddRange(CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "check", "Select", "check", 100), _
                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_id", "ID", "employee_id", 100), _
                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_name", "Name", "employee_name", 100), _
                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_personalid", "NIK", "employee_personalid", 100))
        objDgv.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False
        ' With auto-generation off, binding tbl_Employee shows only the columns added above, not
        ' every column of the table.
        objDgv.AutoGenerateColumns = False
        ' The grid is read-only, so the check column is never toggled by editing; its values are
        ' set from code by CellClick and the two link handlers.
        objDgv.ReadOnly = True
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect

    End Function
    Private Function InitLayoutUI() As Boolean
        FormatDgvMstEmployee(Me.DgvEmployee)

    End Function
    Public Function dlgSetDataRequirementEmployee(ByVal requirement_id As String) As Boolean
        mRequirement = requirement_id

    End Function
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        'check id NiK dan Name
        Dim myCol As New Collection
        Dim i As Integer
        Dim sender_btn As Button
        sender_btn = CType(sender, Button)
        Dim rowData As DataRow
        Dim mytableref As New DataTable   'store value to return

        ' This handler is only wired to OK_Button.Click, so the branch is taken and the table
        ' always gets its two columns, even when nothing is ticked.
        If sender_btn.Name = "OK_Button" Then
            mytableref.Clear()
            mytableref.Columns.Add("employee_personalid")
            mytableref.Columns.Add("employee_name")

            For i = 0 To DgvEmployee.Rows.Count - 1
                ' A check cell reset to Nothing by the clear link compares as not True here, so
                ' that row is skipped.
                If DgvEmployee.Rows(i).Cells("check").Value = True Then
                    rowData = mytableref.NewRow
                    rowData.Item("employee_personalid") = DgvEmployee.Rows(i).Cells("employee_personalid").Value
                    rowData.Item("employee_name") = DgvEmployee.Rows(i).Cells("employee_name").Value
                    mytableref.Rows.Add(rowData)

                End If
            Next i
        End If

        ' The returned Collection holds one entry, a copy of the ticked-rows table under the key
        ' tblEmployee, and is placed in myRetObj. Unlike Cancel, no DialogResult is set here.
        Me.Close()
        myCol.Add(mytableref.Copy, "tblEmployee")
        myRetObj = myCol
        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlgSelect_Employee_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Empties the temp table, then adds one blank row through its binding manager and commits
        ' it with EndCurrentEdit.
        tbl_Employee_temp.Clear()
        Me.BindingContext(tbl_Employee_temp).EndCurrentEdit()
        Me.BindingContext(tbl_Employee_temp).AddNew()
        Me.BindingContext(tbl_Employee_temp).EndCurrentEdit()
        InitLayoutUI()

    End Sub

    Private Sub btn_Load_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_load.Click
        Try
            Dim strReturn As String = ""
            Dim strRef As String = ""
            Dim AddRef As String = ""

            ' The department condition is always added first, with the text of txtdept_id placed
            ' between quotes. Because AddRef is still empty here, the first branch runs. For
            ' example, department D01 with chkName ticked gives " (department_id ='D01') "
            ' followed by " AND  (" and the name condition from RefParserLike.
            strRef = "department_id ='" & txtdept_id.Text & "'"
            If AddRef = "" Then
                AddRef = " (" & strRef & ") "
            Else
                AddRef = AddRef & " AND  (" & strRef & ") "
            End If

            If chkName.Checked Then
                strRef = clsUtil.RefParserLike("employee_name", txtEmloyeeName)
                If AddRef = "" Then
                    AddRef = " (" & strRef & ") "
                Else
                    AddRef = AddRef & " AND  (" & strRef & ") "
                End If
            End If
            If chkNIK.Checked Then
                strRef = clsUtil.RefParserLike("employee_personalid", txtEmloyeeNIK)
                If AddRef = "" Then
                    AddRef = " (" & strRef & ") "
                Else
                    AddRef = AddRef & " AND  (" & strRef & ") "
                End If
            End If

            strReturn = AddRef
            ' The whole filter string goes to frmUI.DataFill together with the query name and
            ' "100". Any exception is shown in a message box, and the grid keeps its earlier data
            ' source.
            frmUI.DataFill(tbl_Employee, "empMstEmployee_pkwtSelectnew", strReturn, "100")
            DgvEmployee.DataSource = tbl_Employee
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub DgvEmployee_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvEmployee.CellClick
        Dim i As Integer
        ' Header clicks arrive with RowIndex -1 and are ignored. Any click on a data row ticks
        ' that row's check cell. A second click leaves it ticked; only the clear link resets it.
        If e.RowIndex < 0 Then Exit Sub
        For i = 0 To DgvEmployee.Rows.Count - 1
            DgvEmployee.Rows(e.RowIndex).Cells("check").Value = True
        Next
    End Sub
    ''' <summary>
    ''' Picks the ticked row with the highest index, because each ticked row overwrites myRow. If
    ''' nothing is ticked, myRow stays 0 and the first row is used. Each value is read from a grid
    ''' cell of the same name and added to the Collection under that name. The result goes to
    ''' myRetObj.
    ''' </summary>
    Private Function dlgEmployee_Accept() As Boolean
        Dim myCol As New Collection
        Dim employee_name As String
        Dim employee_id As String
        Dim employee_personalid As String
        Dim employee_entrydate As String
        Dim department_id As String
        Dim company_id As String
        Dim office_id As String
        Dim division_id As String
        Dim unit_id As String
        Dim position_id As String
        Dim grade_id As String
        Dim employeetype_id As String


        Dim myRow As Integer
        Dim i As Integer
        Dim str_employeetype_id As String = ""


        employee_id = ""
        employee_name = ""
        employee_personalid = ""
        employee_entrydate = ""
        department_id = ""
        company_id = ""
        office_id = ""
        division_id = ""
        unit_id = ""
        position_id = ""
        grade_id = ""
        str_employeetype_id = ""

        For i = 0 To DgvEmployee.RowCount - 1
            If DgvEmployee.Rows(i).Cells("check").Value = True Then
                myRow = i
            End If
        Next

        employee_id = DgvEmployee.Rows(myRow).Cells("employee_id").Value
        myCol.Add(employee_id, "employee_id")
        employee_name = DgvEmployee.Rows(myRow).Cells("employee_name").Value
        myCol.Add(employee_name, "employee_name")
        employee_personalid = DgvEmployee.Rows(myRow).Cells("employee_personalid").Value
        myCol.Add(employee_personalid, "employee_personalid")
        employee_entrydate = DgvEmployee.Rows(myRow).Cells("employee_entrydate").Value
        myCol.Add(employee_entrydate, "employee_entrydate")
        company_id = DgvEmployee.Rows(myRow).Cells("company_id").Value
        myCol.Add(company_id, "company_id")
        office_id = DgvEmployee.Rows(myRow).Cells("office_id").Value
        myCol.Add(office_id, "office_id")
        division_id = DgvEmployee.Rows(myRow).Cells("division_id").Value
        myCol.Add(division_id, "division_id")
        department_id = DgvEmployee.Rows(myRow).Cells("department_id").Value
        myCol.Add(department_id, "department_id")
        unit_id = DgvEmployee.Rows(myRow).Cells("unit_id").Value
        myCol.Add(unit_id, "unit_id")
        grade_id = DgvEmployee.Rows(myRow).Cells("grade_id").Value
        myCol.Add(grade_id, "grade_id")

        employeetype_id = DgvEmployee.Rows(myRow).Cells("employeetype_id").Value
        myCol.Add(employeetype_id, "employeetype_id")


        position_id = DgvEmployee.Rows(myRow).Cells("position_id").Value
        myCol.Add(position_id, "position_id")

        myRetObj = myCol
        Me.Close()


    End Function

    Private Sub btn_load_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_load.Click

    End Sub

    Private Sub chkName_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkName.CheckedChanged

        ' Unticking chkNIK raises its handler, which sees Checked False and does nothing, so the
        ' two handlers do not call each other endlessly.
        If chkName.Checked Then
            chkNIK.Checked = False

        End If
    End Sub

    Private Sub chkNIK_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNIK.CheckedChanged

        ' Mirror of chkName_CheckedChanged: ticking NIK clears the name filter box, so the pattern
        ' filter uses only one field.
        If chkNIK.Checked Then
            chkName.Checked = False

        End If
    End Sub

    Private Sub LinkCleardetil_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkCleardetil.LinkClicked
        Dim i As Integer
        For i = 0 To DgvEmployee.Rows.Count - 1
            ' Setting every check cell to Nothing makes each row count as unticked when OK is
            ' pressed.
            DgvEmployee.Rows(i).Cells("check").Value = Nothing
        Next
    End Sub

    Private Sub LinkCheckdetil_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkCheckdetil.LinkClicked

        Dim i As Integer
        For i = 0 To DgvEmployee.Rows.Count - 1
            ' Ticks every row by setting its check cell to the text "True", whereas a row click
            ' sets the Boolean True.
            DgvEmployee.Rows(i).Cells("check").Value = "True"
        Next
    End Sub
End Class
