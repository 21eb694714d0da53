''' <summary>
''' Lets the user filter employees by department, and optionally by name or NIK, load the matching
''' rows into DgvEmployee, tick some of them and return the ticked ones. The Load handler prepares a
''' scratch table and builds the grid columns. btn_Load_Click builds a condition string, fills
''' tbl_Employee through frmUI.DataFill and binds that table to the grid. Ticks live in the "check"
''' column, which the cell-click handler and the check-all and clear-all links set. OK_Button_Click
''' gathers the ticked rows into a two-column table and places it in a Collection under the key
''' "tblEmployee" in myRetObj, where the caller reads it after the dialog closes.
''' </summary>
Public Class dlgSelect_Employeenew

    Private mDataFiller As clsDataFiller
    ''' <summary>
    ''' Holds the search results; the same instance is passed to DataFill on every search and then
    ''' bound to the grid.
    ''' </summary>
    Private tbl_Employee As DataTable = clsDataset.CreateTblMstEmployee
    ''' <summary>
    ''' Scratch table with the employee schema; the Load handler clears it and leaves exactly one
    ''' blank row in it.
    ''' </summary>
    Private tbl_Employee_temp As DataTable = clsDataset.CreateTblMstEmployee
    ''' <summary>
    ''' Set by dlgSetDataRequirementEmployee.
    ''' </summary>
    Private mRequirement As String

#Region "Form Method"


    ''' <summary>
    ''' Clears the existing columns first, so calling this again does not duplicate them. The
    ''' handlers below read cells by these column names, so renaming a column here breaks
    ''' OK_Button_Click and dlgEmployee_Accept. Turning AutoGenerateColumns off stops data binding
    ''' from adding extra columns.
    ''' </summary>
    Private Function FormatDgvMstEmployee(ByRef objDgv As DataGridView) As Boolean
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "department_createby", "department_createby", "department_createby", 100)

        objDgv.Columns.Clear()
        'mapped field uses database field name
        With objDgv.Columns

            .AddRange(New DataGridViewColumn() _
                      {CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "check", "Select", "check", 100), _
                         CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_id", "ID", "employee_id", 100), _
                          CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_name", "Name", "employee_name", 100), _
                          CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_personalid", "NIK", "employee_personalid", 100), _
                          CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_address1", "Address 1", "employee_address1", 100), _
                          CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_address2", "Address 2", "employee_address2", 100), _
                          CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_notelp1", "Notelp 1", "employee_notelp1", 100), _
                          CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_notelp2", "Notelp 2", "employee_notelp2", 100), _
                          CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "division_id", "Division", "division_id", 100), _
                          CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "department_id", "Department", "department_id", 100), _
                          CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "unit_id", "Unit", "unit_id", 100), _
                          CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "grade_id", "Grade", "grade_id", 100), _
                          CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "race_id", "Race ID", "race_id", 100), _
                          CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "position_id", "Position", "position_id", 100), _
                          CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "ptkp_id", "Ptkp", "ptkp_id", 100), _
                          CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "office_id", "Office", "office_id", 100), _
                          CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "company_id", "Company", "company_id", 100), _
                          CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_createdate", "Create date", "employee_createdate", 100), _
                          CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_modifyby", "Modify by", "employee_modifyby", 100), _
                          CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_modifydate", "Modify date", "employee_modifydate", 100), _
                          CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_createby", "Create by", "employee_createby", 100)})

            objDgv.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        End With
        ' The address, phone and audit columns stay in the grid with their values but are hidden
        ' from view; looking them up by name only works after the AddRange above.
        objDgv.Columns("employee_address1").Visible = False
        objDgv.Columns("employee_address2").Visible = False
        objDgv.Columns("employee_notelp1").Visible = False
        objDgv.Columns("employee_notelp2").Visible = False
        objDgv.Columns("employee_createdate").Visible = False
        objDgv.Columns("employee_modifyby").Visible = False
        objDgv.Columns("employee_modifydate").Visible = False
        objDgv.Columns("employee_createby").Visible = False

        ' The whole grid is read-only, so the user cannot edit the check box directly; ticks are
        ' set in code by the click and link handlers.
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False
        objDgv.AutoGenerateColumns = False
        objDgv.ReadOnly = True
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
    End Function

    ''' <summary>
    ''' Called from the Load handler, so the column layout exists before any search binds data.
    ''' </summary>
    Private Function InitLayoutUI() As Boolean
        Me.FormatDgvMstEmployee(DgvEmployee)
    End Function
#End Region

    ''' <summary>
    ''' Stores the requirement id; call it before the dialog is shown.
    ''' </summary>
    Public Function dlgSetDataRequirementEmployee(ByVal requirement_id As String) As Boolean
        mRequirement = requirement_id
    End Function

#Region "Control"


    ''' <summary>
    ''' Copies each row whose "check" cell equals True into a new table holding only NIK and name,
    ''' in grid order. If no row is ticked, the caller still receives a table with those two columns
    ''' and zero rows.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        Dim Cnt As Integer
        Dim myTable As DataTable
        Dim myRow As DataRow
        Dim usCol As Microsoft.VisualBasic.Collection = New Microsoft.VisualBasic.Collection
        Dim obj As Button = sender

        myTable = New DataTable
        If obj.Name = "OK_Button" Then
            With myTable
                .Clear()
                .Columns.Add("employee_personalid")
                .Columns.Add("employee_name")
            End With

            For Cnt = 0 To DgvEmployee.Rows.Count - 1
                ' An unset (Nothing) cell compares as False. The string "True" written by the
                ' check-all link compares as True under this late-bound comparison.
                If DgvEmployee.Rows(Cnt).Cells("check").Value = True Then
                    myRow = myTable.NewRow
                    myRow("employee_personalid") = DgvEmployee.Rows(Cnt).Cells("employee_personalid").Value
                    myRow("employee_name") = DgvEmployee.Rows(Cnt).Cells("employee_name").Value
                    myTable.Rows.Add(myRow)
                End If
            Next
        End If
        Me.Close()
        ' A copy is stored, so later changes to myTable do not reach the caller.
        usCol.Add(myTable.Copy, "tblEmployee")
        myRetObj = usCol
        Me.Close()

    End Sub

    ''' <summary>
    ''' Sets the Cancel result and closes without touching myRetObj.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clears the scratch table, commits any pending edit, adds a row and commits it, so
    ''' tbl_Employee_temp ends with one blank row. The grid columns are built afterwards.
    ''' </summary>
    Private Sub dlgSelect_Employee_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tbl_Employee_temp.Clear()
        Me.BindingContext(tbl_Employee_temp).EndCurrentEdit()
        Me.BindingContext(tbl_Employee_temp).AddNew()
        Me.BindingContext(tbl_Employee_temp).EndCurrentEdit()
        Call InitLayoutUI()
    End Sub

    ''' <summary>
    ''' The department clause is always added, because vParserWhere starts empty and the first
    ''' branch is therefore taken. The name and NIK clauses are appended with AND only when their
    ''' boxes are ticked. If anything fails while building or filling, the message is shown and the
    ''' grid's data source is not reassigned.
    ''' </summary>
    Private Sub btn_Load_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_load.Click
        Dim vSQL As String = ""
        Dim vParser As String = ""
        Dim vParserWhere As String = ""
        Try
            ' Single quotes are doubled so the value stays inside its quoted literal; for example,
            ' AB'C becomes department_id ='AB''C'.
            vParser = "department_id ='" & Replace(txtdept_id.Text, "'", "''") & "'"

            If vParserWhere = "" Then

                vParserWhere = " (" & vParser & ") "
            Else
                vParserWhere = vParserWhere & " AND  (" & vParser & ") "
            End If

            ' Because the two check boxes clear each other, normally at most one of the name or
            ' NIK clauses is added; with name ticked the result reads " (department_id ='D1') "
            ' AND " (<name clause>) ".
            If chkName.Checked = True Then
                vParser = clsUtil.RefParserLike("employee_name", txtEmloyeeName)

                If vParserWhere = "" Then

                    vParserWhere = " (" & vParser & ") "
                Else
                    vParserWhere = vParserWhere & " AND  (" & vParser & ") "
                End If

            End If
            If chkNIK.Checked = True Then
                vParser = clsUtil.RefParserLike("employee_personalid", txtEmloyeeNIK)

                If vParserWhere = "" Then

                    vParserWhere = " (" & vParser & ") "
                Else
                    vParserWhere = vParserWhere & " AND  (" & vParser & ") "
                End If

            End If

            vSQL = vParserWhere
            ' The condition string goes to frmUI.DataFill together with the name
            ' "empMstEmployee_kkuwtnewSelect" and the argument "100".
            frmUI.DataFill(tbl_Employee, "empMstEmployee_kkuwtnewSelect", vSQL, "100")
            DgvEmployee.DataSource = tbl_Employee

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Clicking any cell of a data row ticks that row, and header clicks (RowIndex -1) are ignored.
    ''' A click never unticks a row; the clear link is the way to remove ticks.
    ''' </summary>
    Private Sub DgvEmployee_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvEmployee.CellClick
        If e.RowIndex < 0 Then Exit Sub
        Dim Cnt As Integer
        For Cnt = 0 To DgvEmployee.Rows.Count - 1
            DgvEmployee.Rows(e.RowIndex).Cells("check").Value = True
        Next
    End Sub

#Region "dlgEmployee_Accept"
    ''' <summary>
    ''' Returns one employee. The loop keeps the index of the last ticked row, and IDX stays 0 when
    ''' no row is ticked. Each field is read by column name and added to a new Collection under the
    ''' same key, and that Collection replaces myRetObj before the dialog closes.
    ''' </summary>
    Private Function dlgEmployee_Accept() As Boolean
        Dim usCol As Microsoft.VisualBasic.Collection = New Microsoft.VisualBasic.Collection

        Dim mName As String = ""
        Dim mAddress As String = ""
        Dim mPhone As String = ""
        Dim mnik As String = ""
        Dim mtgl As String = ""
        Dim myid As String = ""
        Dim Command As String = ""
        mtgl = ""
        myid = ""
        mnik = ""
        Command = ""
        mName = ""
        mAddress = ""

        Dim mcompany_id As String
        Dim myoffice_id As String = ""
        Dim mdivision_id As String = ""
        Dim mdepartment_id As String = ""
        Dim munit_id As String = ""
        Dim memployeetype_id As String = ""
        Dim mgrade_id As String = ""
        Dim mposition_id As String = ""
        Dim IDX As Integer = 0
        Dim Cnt As Integer

        For Cnt = 0 To DgvEmployee.RowCount - 1
            If DgvEmployee.Rows(Cnt).Cells("check").Value = True Then
                IDX = Cnt
            End If
        Next

        mName = CType(DgvEmployee.Rows(IDX).Cells("employee_id").Value, String)
        usCol.Add(mName, "employee_id")

        mName = CType(DgvEmployee.Rows(IDX).Cells("employee_name").Value, String)
        usCol.Add(mName, "employee_name")

        mAddress = CType(DgvEmployee.Rows(IDX).Cells("employee_personalid").Value, String)
        usCol.Add(mAddress, "employee_personalid")

        mtgl = CType(DgvEmployee.Rows(IDX).Cells("employee_entrydate").Value, String)
        usCol.Add(mtgl, "employee_entrydate")

        mcompany_id = CType(DgvEmployee.Rows(IDX).Cells("company_id").Value, String)
        usCol.Add(mcompany_id, "company_id")

        myoffice_id = CType(DgvEmployee.Rows(IDX).Cells("office_id").Value, String)
        usCol.Add(myoffice_id, "office_id")

        mdivision_id = CType(DgvEmployee.Rows(IDX).Cells("division_id").Value, String)
        usCol.Add(mdivision_id, "division_id")

        mdepartment_id = CType(DgvEmployee.Rows(IDX).Cells("department_id").Value, String)
        usCol.Add(mdepartment_id, "department_id")

        munit_id = CType(DgvEmployee.Rows(IDX).Cells("unit_id").Value, String)
        usCol.Add(munit_id, "unit_id")

        mgrade_id = CType(DgvEmployee.Rows(IDX).Cells("grade_id").Value, String)
        usCol.Add(mgrade_id, "grade_id")

        memployeetype_id = CType(DgvEmployee.Rows(IDX).Cells("employeetype_id").Value, String)
        usCol.Add(memployeetype_id, "employeetype_id")

        mposition_id = CType(DgvEmployee.Rows(IDX).Cells("position_id").Value, String)
        usCol.Add(mposition_id, "position_id")

        myRetObj = usCol

        Me.Close()
    End Function
#End Region
#End Region

    Private Sub btn_load_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_load.Click

    End Sub

    ''' <summary>
    ''' Ticking one filter box unticks the other. That raises the other box's CheckedChanged with
    ''' Checked False, which does nothing, so the two handlers do not loop.
    ''' </summary>
    Private Sub chkName_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkName.CheckedChanged
        If chkName.Checked = True Then
            chkNIK.Checked = False
        End If
    End Sub


    Private Sub chkNIK_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNIK.CheckedChanged
        If chkNIK.Checked = True Then
            chkName.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Sets each check cell to Nothing, which the comparisons in OK_Button_Click and
    ''' dlgEmployee_Accept treat as unticked.
    ''' </summary>
    Private Sub LinkCleardetil_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkCleardetil.LinkClicked
        Dim cntr As Integer
        For cntr = 0 To DgvEmployee.Rows.Count() - 1
            DgvEmployee.Rows(cntr).Cells("check").Value = Nothing
        Next
    End Sub

    ''' <summary>
    ''' Ticks every loaded row by storing the string "True", which equals True in the late-bound
    ''' checks used by OK_Button_Click and dlgEmployee_Accept.
    ''' </summary>
    Private Sub LinkCheckdetil_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkCheckdetil.LinkClicked
        Dim cntr As Integer
        For cntr = 0 To DgvEmployee.Rows.Count() - 1
            DgvEmployee.Rows(cntr).Cells("check").Value = "True"
        Next
    End Sub
End Class
