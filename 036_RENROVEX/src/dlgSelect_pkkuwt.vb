''' <summary>
''' Lets the user search employee contract records by name or by personal ID, tick rows in a grid,
''' and return the picks to the caller as a Collection in the inherited myRetObj. The Load handler
''' sets up the grid columns. The load button then runs a filtered frmUI.DataFill into tbl_pkwt and
''' binds that table to the grid. Because the grid is read-only, ticks are set only in code: a row
''' click ticks one row, and the two links tick or clear every row. OK copies the ticked rows into a
''' four-column table stored under the key "tblEmployee", while Cancel sets the Cancel result and
''' leaves myRetObj alone.
''' </summary>
Public Class dlgSelect_pkkuwt
    Inherits dlgBase
    Private mDataFiller As clsDataFiller

    ''' <summary>
    ''' After the first load this table is the grid's data source, and each later load fills it
    ''' again. Both tables take their schema from clsDataset.CreateTblpkkuwt.
    ''' </summary>
    Dim tbl_pkwt As DataTable = clsDataset.CreateTblpkkuwt()
    ''' <summary>
    ''' The Load handler resets this table to one blank, committed row.
    ''' </summary>
    Dim tbl_pkwt_temp As DataTable = clsDataset.CreateTblpkkuwt()
    Dim tbl_MstEmployee_department As New DataTable
    Dim tbl_MstEmployee_unit As New DataTable

    ''' <summary>
    ''' Set by dlgSetDataRequirementEmployee.
    ''' </summary>
    Private mRequirement As String

    Public Sub New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' Replaces any existing columns with six fixed ones: a Select checkbox, contract number,
    ''' employee id, start date, name and NIK. AutoGenerateColumns is off, so other fields of the
    ''' bound table do not show as columns.
    ''' </summary>
    Private Function FormatDgvMstEmployee(ByRef objDgv As DataGridView) As Boolean
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "department_createby", "department_createby", "department_createby", 100)

        objDgv.Columns.Clear()
        objDgv.Columns.AddRange(New DataGridViewColumn() { _
          CreateDataGridViewColumn(New DataGridViewCheckBoxColumn(), "check", "Select", "check", 100), _
          CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "pkwt_id", "No Kontrak 1", "pkwt_id", 100), _
           CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "employee_id", "Employee id", "employee_id", 100), _
           CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "start_date", "Start Date", "start_date", 100), _
           CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "employee_name", "Name", "employee_name", 100), _
          CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "employee_personalid", "NIK", "employee_personalid", 100)})


        objDgv.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False
        objDgv.AutoGenerateColumns = False
        ' ReadOnly stops the user from ticking Select directly, so its values change only through
        ' CellClick and the two link handlers.
        objDgv.ReadOnly = True
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect


    End Function
    ''' <summary>
    ''' Runs from the Load handler, so the columns exist before btn_Load_Click binds any data.
    ''' </summary>
    Private Function InitLayoutUI() As Boolean
        FormatDgvMstEmployee(DgvEmployee)

    End Function
    Public Function dlgSetDataRequirementEmployee(ByVal requirement_id As String) As Boolean
        mRequirement = requirement_id

    End Function
    ''' <summary>
    ''' Builds a fresh table from the ticked grid rows, wraps a copy of it in a Collection and hands
    ''' that to the caller through myRetObj.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim btn As Button = sender
        Dim i As Integer

        Dim drTblReq As DataRow
        Dim tbl As DataTable
        Dim myRetCol As New Collection

        tbl = New DataTable
        ' Rows are collected only when the sender is named OK_Button; otherwise tbl stays empty
        ' and has no columns.
        If btn.Name = "OK_Button" Then

            tbl.Clear()

            ' Columns added without a type default to String.
            tbl.Columns.Add("pkwt_id")
            tbl.Columns.Add("employee_id")
            tbl.Columns.Add("employee_personalid")
            tbl.Columns.Add("employee_name")

            For i = 0 To DgvEmployee.Rows.Count - 1
                ' The late-bound comparison treats a cell whose value is Nothing (for example
                ' after the clear link) as unticked, so that row is skipped.
                If DgvEmployee.Rows(i).Cells("check").Value = True Then
                    drTblReq = tbl.NewRow
                    drTblReq.Item("pkwt_id") = DgvEmployee.Rows(i).Cells("pkwt_id").Value
                    drTblReq.Item("employee_id") = DgvEmployee.Rows(i).Cells("employee_id").Value
                    drTblReq.Item("employee_personalid") = DgvEmployee.Rows(i).Cells("employee_personalid").Value
                    drTblReq.Item("employee_name") = DgvEmployee.Rows(i).Cells("employee_name").Value

                    tbl.Rows.Add(drTblReq)

                End If
            Next

        End If

        Me.Close()
        ' For example, two ticked rows give a two-row table, which the caller finds under the key
        ' "tblEmployee".
        myRetCol.Add(tbl.Copy, "tblEmployee")

        myRetObj = myRetCol
        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlgSelect_Employee_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Empties the temp table and ends any pending edit. AddNew then adds a row and the second
        ' EndCurrentEdit commits it, leaving exactly one blank row.
        tbl_pkwt_temp.Clear()
        Me.BindingContext(tbl_pkwt_temp).EndCurrentEdit()
        Me.BindingContext(tbl_pkwt_temp).AddNew()
        Me.BindingContext(tbl_pkwt_temp).EndCurrentEdit()

        InitLayoutUI()
    End Sub

    Private Sub btn_Load_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_load.Click
        Dim strFilter As String = ""
        Dim strCriteria As String = ""
        Dim strTemp As String = ""
        Try

            If chkName.Checked = True Then
                ' Builds a clause from the employee_name column, qualified with alias a, and the
                ' text in the name box.
                strTemp = clsUtil.RefParserLike("a.employee_name", txtEmloyeeName)
                ' The first clause stands alone in parentheses and later ones are joined with AND.
                ' Because the two checkboxes uncheck each other, at most one clause is normally
                ' built.
                If strCriteria = "" Then
                    strCriteria = " (" & strTemp & ") "
                Else
                    strCriteria = strCriteria & " AND  (" & strTemp & ") "
                End If
            End If


            If chkNIK.Checked = True Then
                strTemp = clsUtil.RefParserLike("a.employee_personalid", txtEmloyeeNIK)
                If strCriteria = "" Then
                    strCriteria = " (" & strTemp & ") "
                Else
                    strCriteria = strCriteria & " AND  (" & strTemp & ") "

                End If
            End If

            strFilter = strCriteria

            ' With neither box ticked, the filter passed is the empty string. Any exception is
            ' shown in a message box and the grid keeps its previous data.
            frmUI.DataFill(tbl_pkwt, "empMst_pkkuwt", strFilter)
            DgvEmployee.DataSource = tbl_pkwt

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Keeps one row ticked by clearing every tick and then ticking the clicked row. For example,
    ''' clicking row 3 after check-all leaves only row 3 ticked. A header click has RowIndex -1, so
    ''' it leaves no row ticked.
    ''' </summary>
    Private Sub DgvEmployee_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvEmployee.CellClick

        Dim i As Integer

        For i = 0 To DgvEmployee.Rows.Count - 1
            DgvEmployee.Rows(i).Cells("check").Value = False
        Next

        If e.RowIndex <> -1 Then
            DgvEmployee.Rows(e.RowIndex).Cells("check").Value = True
        End If
    End Sub
    ''' <summary>
    ''' The loop overwrites selectedRow, so the last ticked row wins. If nothing is ticked,
    ''' selectedRow stays 0 and the first row is used.
    ''' </summary>
    Private Function dlgEmployee_Accept() As Boolean
        Dim myRetCol As New Collection

        Dim pkwt_id As String
        Dim employee_id As String
        Dim strCompany As String
        Dim strOffice As String
        Dim strDivision As String
        Dim strDepartment As String
        Dim strUnit As String
        Dim strEmpName As String
        Dim strEmpNIK As String
        Dim strEmpJoinDate As String
        Dim row As Integer
        Dim selectedRow As Integer

        Dim grade_id As String
        Dim employeetype_id As String = ""
        Dim position_id As String

        pkwt_id = ""
        employee_id = ""
        strCompany = ""
        strOffice = ""
        strDivision = ""
        strDepartment = ""
        strUnit = ""
        strEmpName = ""
        strEmpNIK = ""
        strEmpJoinDate = ""
        Dim strEmploymenType As String = ""
        grade_id = ""
        employeetype_id = ""
        position_id = ""

        For row = 0 To DgvEmployee.RowCount - 1
            If DgvEmployee.Rows(row).Cells("check").Value = True Then
                selectedRow = row
            End If
        Next
        ' Each value is read by column name and added to the Collection under that same name as
        ' its key, so callers look fields up by these names.
        employee_id = DgvEmployee.Rows(selectedRow).Cells("employee_id").Value
        myRetCol.Add(employee_id, "employee_id")
        strEmpName = DgvEmployee.Rows(selectedRow).Cells("employee_name").Value
        myRetCol.Add(strEmpName, "employee_name")
        strEmpNIK = DgvEmployee.Rows(selectedRow).Cells("employee_personalid").Value
        myRetCol.Add(strEmpNIK, "employee_personalid")
        strEmpJoinDate = DgvEmployee.Rows(selectedRow).Cells("employee_entrydate").Value
        myRetCol.Add(strEmpJoinDate, "employee_entrydate")
        strCompany = DgvEmployee.Rows(selectedRow).Cells("company_id").Value
        myRetCol.Add(strCompany, "company_id")
        strOffice = DgvEmployee.Rows(selectedRow).Cells("office_id").Value
        myRetCol.Add(strOffice, "office_id")
        strDivision = DgvEmployee.Rows(selectedRow).Cells("division_id").Value
        myRetCol.Add(strDivision, "division_id")
        strDepartment = DgvEmployee.Rows(selectedRow).Cells("department_id").Value
        myRetCol.Add(strDepartment, "department_id")
        strUnit = DgvEmployee.Rows(selectedRow).Cells("unit_id").Value
        myRetCol.Add(strUnit, "unit_id")
        grade_id = DgvEmployee.Rows(selectedRow).Cells("grade_id").Value
        myRetCol.Add(grade_id, "grade_id")
        employeetype_id = DgvEmployee.Rows(selectedRow).Cells("employeetype_id").Value
        myRetCol.Add(employeetype_id, "employeetype_id")
        position_id = DgvEmployee.Rows(selectedRow).Cells("position_id").Value
        myRetCol.Add(position_id, "position_id")

        ' The Collection goes to myRetObj before the form closes.
        myRetObj = myRetCol
        Me.Close()
    End Function

    Private Sub btn_load_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_load.Click

    End Sub
    
    ''' <summary>
    ''' Ticking the name filter unticks the NIK filter. The handler below does the reverse, so at
    ''' most one filter is chosen.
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
    ''' Resets every tick to Nothing, which the OK loop reads as unticked.
    ''' </summary>
    Private Sub LinkCleardetil_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkCleardetil.LinkClicked
        Dim rowIndex As Integer
        For rowIndex = 0 To DgvEmployee.Rows.Count - 1
            DgvEmployee.Rows(rowIndex).Cells("check").Value = Nothing
        Next
    End Sub

    ''' <summary>
    ''' Ticks every row, overriding the one-row selection that CellClick keeps.
    ''' </summary>
    Private Sub LinkCheckdetil_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkCheckdetil.LinkClicked
        Dim rowIndex As Integer
        For rowIndex = 0 To DgvEmployee.Rows.Count - 1
            DgvEmployee.Rows(rowIndex).Cells("check").Value = "True"
        Next
    End Sub

End Class
