''' <summary>
''' Lets the user search employees by name or by NIK, tick one row in a grid, and hands that
''' employee's key fields back as a keyed Collection. On load, FormatDgvMstEmployee builds the grid
''' columns. The Load button fills tbl_Employee through frmUI.DataFill, using a filter built from
''' whichever checkbox is ticked, and binds the table to DgvEmployee. Clicking a row ticks its
''' "check" cell and clears every other row. OK then calls dlgEmployee_Accept, which reads the
''' ticked row, stores a Collection in myRetObj and closes the form. The steps find cells by column
''' name, so the names given in FormatDgvMstEmployee are shared by every method below.
''' </summary>
Public Class dlgSelect_Employee
    Dim tbl_Employee As DataTable = clsDataset.CreateTblMstEmployee
    Dim tbl_Employee_temp As DataTable = clsDataset.CreateTblMstEmployee
    Dim employeepersonal_id_criteria As String
    Dim mRequirement As String

    Private Function FormatDgvMstEmployee(ByRef objDgv As DataGridView) As Boolean
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
            "department_createby", _
            "department_createby", _
            "department_createby", _
            100)

        ' Any columns left from an earlier call are removed first, so calling this again does not
        ' add the columns twice.
        objDgv.Columns.Clear()

        ' The names given here ("check", "employee_id", "company_id" and so on) are the names that
        ' the hiding lines below, the CellClick handler and dlgEmployee_Accept use to find columns
        ' and cells. Renaming one here breaks those lookups.
        With objDgv.Columns
            .AddRange( _
            CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, _
            "check", _
            "Select", _
            "check", _
            100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
            "employee_id", _
            "ID", _
            "employee_id", _
            100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
            "employee_name", _
            "Name", _
            "employee_name", _
            100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
            "employee_personalid", _
            "NIK", _
            "employee_personalid", _
            100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
            "employee_entrydate", _
            "Entry Date", _
            "employee_entrydate", _
            125), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
               "employee_outdate", _
               "Out date", _
               "employee_outdate", _
               125), _
         CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
            "employee_placeofbirthid", _
            "Place of Birth ID", _
            "employee_placeofbirthid", _
            200), _
         CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
             "employee_dateofbirth", _
             "Date of birth", _
             "employee_dateofbirth", _
             200), _
         CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
            "employee_gender", _
            "Gender", _
            "employee_gender", _
            100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
            "employee_religion", _
            "Religion", _
            "employee_religion", _
            100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
            "employee_maritalstatus", _
            "Marital Status", _
            "employee_maritalstatus", _
            150), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
            "employee_bloodtype", _
            "Blood type", _
            "employee_bloodtype", _
            100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
            "employee_citizenship", _
            "Citizenship", _
            "employee_citizenship", _
            100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
            "employee_height", _
            "Height", _
            "employee_height", _
            100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
            "employee_weight", _
            "Weight", _
            "employee_weight", _
            100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
            "employee_jamsostek", _
            "No Jamsostek", _
            "employee_jamsostek", _
            100), _
      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
        "employee_address1", _
        "Address 1", _
        "employee_address1", _
        100), _
      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
     "employee_address2", _
     "Address 2", _
     "employee_address2", _
     100), _
     CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
    "employee_notelp1", _
    "Notelp 1", _
    "employee_notelp1", _
    100), _
     CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
    "employee_notelp2", _
    "Notelp 2", _
    "employee_notelp2", _
    100), _
     CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
    "employee_npwp", _
    "Npwp", _
    "employee_npwp", _
    100), _
       CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
     "division_id", _
     "Division", _
     "division_id", _
     100), _
   CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
    "department_id", _
    "Department", _
    "department_id", _
    100), _
      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
    "unit_id", _
    "Unit", _
    "unit_id", _
    100), _
      CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
        "grade_id", _
        "Grade", _
        "grade_id", _
        100), _
       CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
            "race_id", _
            "Race ID", _
            "race_id", _
            100), _
       CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
             "employee_photo", _
             "Photo", _
             "employee_photo", _
             100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
             "position_id", _
             "Position", _
             "position_id", _
             100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
          "employee_deleted", _
          "Deleted", _
          "employee_deleted", _
          100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
          "employeetype_id", _
          "Status", _
          "employeetype_id", _
          100), _
         CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
          "employeetypedetail_id", _
          "Status Detail", _
          "employeetypedetail_id", _
          100), _
         CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
          "ptkp_id", _
          "Ptkp", _
          "ptkp_id", _
          100), _
         CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
           "office_id", _
           "Office", _
           "office_id", _
           100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
          "company_id", _
          "Company", _
          "company_id", _
          100), _
         CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
          "employee_jamsostekflag", _
          "Jamsostek", _
          "employee_jamsostekflag", _
          100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
          "employee_createdate", _
          "Create date", _
          "employee_createdate", _
          100), _
         CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
          "employee_modifyby", _
          "Modify by", _
          "employee_modifyby", _
          100), _
           CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
          "employee_modifydate", _
          "Modify date", _
          "employee_modifydate", _
          100), _
          CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
          "employee_createby", _
          "Create by", _
          "employee_createby", _
          100))


        End With

        ' Only the header cells are centred; body cells keep the grid's default alignment.
        objDgv.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' Hidden columns stay in the grid, so their cells can still be read by name even though
        ' the user cannot see them.
        objDgv.Columns("employee_religion").Visible = False
        objDgv.Columns("employee_maritalstatus").Visible = False
        objDgv.Columns("employee_bloodtype").Visible = False
        objDgv.Columns("employee_citizenship").Visible = False
        objDgv.Columns("employee_height").Visible = False
        objDgv.Columns("employee_weight").Visible = False
        objDgv.Columns("employee_jamsostek").Visible = False
        objDgv.Columns("employee_address1").Visible = False
        objDgv.Columns("employee_address2").Visible = False
        objDgv.Columns("employee_notelp1").Visible = False
        objDgv.Columns("employee_notelp2").Visible = False
        objDgv.Columns("employee_npwp").Visible = False
        objDgv.Columns("employee_jamsostekflag").Visible = False
        objDgv.Columns("employee_createdate").Visible = False
        objDgv.Columns("employee_modifyby").Visible = False
        objDgv.Columns("employee_modifydate").Visible = False
        objDgv.Columns("employee_createby").Visible = False
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False
        ' With AutoGenerateColumns off, binding tbl_Employee adds no extra columns, and the grid
        ' shows only the columns built above.
        objDgv.AutoGenerateColumns = False
        ' The whole grid is read-only, so the user cannot tick a check box by editing it. The tick
        ' is set from code in DgvEmployee_CellClick instead.
        objDgv.ReadOnly = True
        ' FullRowSelect highlights the whole row when any cell is clicked, which matches the
        ' row-based ticking in the CellClick handler.
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
    End Function

    ''' <summary>
    ''' Has no Return, so it always yields False. The Load handler ignores the result.
    ''' </summary>
    Private Function InitLayoutUI() As Boolean

        FormatDgvMstEmployee(DgvEmployee)

    End Function

    ''' <summary>
    ''' Keeps the given id in mRequirement. Having no Return, it always returns False.
    ''' </summary>
    Public Function dlgSetDataRequirementEmployee(ByVal requirement_id As String) As Boolean
        mRequirement = requirement_id

    End Function

    ''' <summary>
    ''' Keeps the given NIK in employeepersonal_id_criteria. Having no Return, it always returns
    ''' False.
    ''' </summary>
    Public Function dlgSetDataEmployeeSelected(ByVal employeepersonal_id As String) As Boolean
        employeepersonal_id_criteria = employeepersonal_id

    End Function

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim objCol As New Collection
        Dim id As String = ""
        Dim name As String = ""
        Dim employee_id As String = ""
        Dim employee_name As String = ""
        Dim id_column As Integer
        Dim date_entry As String = ""
        Dim date_entryout As String = ""
        Dim company_id As String = ""
        Dim division_id As String = ""
        Dim department_id As String = ""
        Dim employeetype_id As String = ""
        Dim unit_id As String = ""
        Dim place_id As String = ""
        Dim race_id As String = ""
        Dim religion_id As String = ""
        Dim education_id As String = ""
        Dim grade_id As String = ""
        Dim position_email As String = ""
        Dim position_phone1 As String = ""
        Dim position_phone2 As String = ""
        Dim position_id As String = ""
        Dim office_id As String = ""
        Dim ptkp_id As String = ""
        Dim employeetypedetail_id As String = ""
        Dim i As Integer
        ' On an empty grid the handler leaves without closing the form, so dlgEmployee_Accept
        ' never indexes a row that does not exist.
        If DgvEmployee.RowCount = 0 Then
            Exit Sub
        End If
        For i = 0 To DgvEmployee.RowCount - 1
            If DgvEmployee.Rows(i).Cells("check").Value = True Then
                id_column = i
            End If
        Next
        ' The callers read the whole employee record (company .. position ids), which the accept routine returns.
        dlgEmployee_Accept()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' DialogResult is set before Close, so the caller can tell a cancel apart from an accepted
        ' choice.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlgSelect_Employee_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The temporary table is emptied first, so each load starts it from zero rows.
        tbl_Employee_temp.Clear()

        Me.BindingContext(tbl_Employee_temp).EndCurrentEdit()
        ' AddNew on the table's binding manager appends one blank row, and the EndCurrentEdit
        ' after it commits that row. The EndCurrentEdit before AddNew closes any edit still
        ' pending on that manager.
        Me.BindingContext(tbl_Employee_temp).AddNew()
        Me.BindingContext(tbl_Employee_temp).EndCurrentEdit()

        ' The grid columns are built once here, before any search has bound data to the grid.
        InitLayoutUI()
    End Sub

    Private Sub btn_Load_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_load.Click
        ' strFilter starts empty. The first condition is written alone in brackets, and any later
        ' one is joined with AND.
        Dim strFilter As String = ""

        Try
            Dim StrField As String = ""
            Dim StrCriteria As String = ""

            ' chkName and chkNIK untick each other, so at most one condition is added. For
            ' example, with only chkName ticked, strFilter becomes " (" plus the fragment from
            ' clsUtil.RefParserLike plus ") ". With neither box ticked, an empty filter is passed
            ' to DataFill.
            If chkName.Checked Then
                StrField = clsUtil.RefParserLike("employee_name", txtEmloyeeName)
                If strFilter = "" Then
                    strFilter = " (" & StrField & ") "
                Else
                    strFilter &= " AND  (" & StrField & ") "
                End If
            End If

            If chkNIK.Checked Then
                StrField = clsUtil.RefParserLike("employee_personalid", txtEmloyeeNIK)
                If strFilter = "" Then
                    strFilter = " (" & StrField & ") "
                Else
                    strFilter &= " AND  (" & StrField & ") "
                End If
            End If

            ' If DataFill throws, the Catch shows the message and DataSource is not reassigned.
            ' The grid then keeps whatever it showed before.
            frmUI.DataFill(tbl_Employee, "empMstEmployeeleave_Select", strFilter, "1")
            DgvEmployee.DataSource = tbl_Employee
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub DgvEmployee_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvEmployee.CellClick
        ' A click on the header row has RowIndex -1 and is ignored, so the check cells are left
        ' unchanged.
        If e.RowIndex < 0 Then Exit Sub

        Dim i As Integer
        ' Every row is unticked first, and then the clicked row is ticked. As a result, at most
        ' one row is ever ticked. For example, clicking row 3 after row 1 leaves only row 3
        ' ticked.
        For i = 0 To DgvEmployee.Rows.Count - 1
            DgvEmployee.Rows(i).Cells("check").Value = False
        Next

        For i = 0 To DgvEmployee.Rows.Count - 1
            DgvEmployee.Rows(e.RowIndex).Cells("check").Value = True
        Next
    End Sub

    Private Function dlgEmployee_Accept() As Boolean
        Dim objCol As New Collection
        Dim id As String = ""
        Dim name As String = ""
        Dim employee_id As String = ""
        Dim employee_name As String = ""
        Dim id_column As Integer
        Dim date_entry As String = ""
        Dim date_entryout As String = ""
        Dim company_id As String = ""
        Dim division_id As String = ""
        Dim department_id As String = ""
        Dim employeetype_id As String = ""
        Dim unit_id As String = ""
        Dim place_id As String = ""
        Dim race_id As String = ""
        Dim religion_id As String = ""
        Dim education_id As String = ""
        Dim grade_id As String = ""
        Dim position_email As String = ""
        Dim position_phone1 As String = ""
        Dim position_phone2 As String = ""
        Dim position_id As String = ""
        Dim office_id As String = ""
        Dim ptkp_id As String = ""
        Dim employeetypedetail_id As String = ""
        Dim i As Integer
        ' The last ticked row wins. Because CellClick allows only one tick, that is the row the
        ' user clicked. If nothing is ticked, id_column keeps its default 0, and row 0's values
        ' are returned.
        For i = 0 To DgvEmployee.RowCount - 1
            If DgvEmployee.Rows(i).Cells("check").Value = True Then
                id_column = i
            End If
        Next
        ' Cell values are Objects assigned to String variables. A DBNull cell makes that
        ' conversion throw an InvalidCastException.
        id = DgvEmployee.Rows(id_column).Cells("employee_id").Value
        ' Each key may appear only once in a VB Collection, because Add throws on a duplicate key.
        ' The caller reads each value back by these same keys, so a key must not be changed on one
        ' side only.
        objCol.Add(id, "employee_id")
        name = DgvEmployee.Rows(id_column).Cells("employee_name").Value
        objCol.Add(name, "employee_name")
        employee_id = DgvEmployee.Rows(id_column).Cells("employee_personalid").Value
        objCol.Add(employee_id, "employee_personalid")
        date_entry = DgvEmployee.Rows(id_column).Cells("employee_entrydate").Value
        objCol.Add(date_entry, "employee_entrydate")
        company_id = DgvEmployee.Rows(id_column).Cells("company_id").Value
        objCol.Add(company_id, "company_id")
        office_id = DgvEmployee.Rows(id_column).Cells("office_id").Value
        objCol.Add(office_id, "office_id")
        division_id = DgvEmployee.Rows(id_column).Cells("division_id").Value
        objCol.Add(division_id, "division_id")
        department_id = DgvEmployee.Rows(id_column).Cells("department_id").Value
        objCol.Add(department_id, "department_id")
        unit_id = DgvEmployee.Rows(id_column).Cells("unit_id").Value
        objCol.Add(unit_id, "unit_id")
        grade_id = DgvEmployee.Rows(id_column).Cells("grade_id").Value
        objCol.Add(grade_id, "grade_id")
        employeetype_id = DgvEmployee.Rows(id_column).Cells("employeetype_id").Value
        objCol.Add(employeetype_id, "employeetype_id")
        position_id = DgvEmployee.Rows(id_column).Cells("position_id").Value
        objCol.Add(position_id, "position_id")
        ' The result is stored before Close, so it is already in place when the caller resumes
        ' after the dialog.
        myRetObj = objCol
        Me.Close()
    End Function

    ''' <summary>
    ''' Ticking chkName unticks chkNIK, but unticking chkName leaves chkNIK alone, so both boxes can
    ''' end up unticked.
    ''' </summary>
    Private Sub chkName_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkName.CheckedChanged
        If chkName.Checked = True Then
            chkNIK.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the chkName handler: ticking NIK unticks name, which keeps the search to one
    ''' condition at most.
    ''' </summary>
    Private Sub chkNIK_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNIK.CheckedChanged
        If chkNIK.Checked = True Then
            chkName.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' This second handler is also attached to btn_load.Click. Its body is empty, so a click runs
    ''' only the search in btn_Load_Click.
    ''' </summary>
    Private Sub btn_load_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_load.Click
    End Sub
End Class
