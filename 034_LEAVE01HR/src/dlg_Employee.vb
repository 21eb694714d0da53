''' <summary>
''' A selection dialog that lists employees matching one personal id and hands the chosen row back
''' to the caller through myRetObj. The caller first passes the id with dlgSetDataEmployeeSelected.
''' On load the dialog builds the grid's columns, and the load button fills tbl_Employee through
''' frmUI.DataFill from empMstEmployeeleave_Select, then binds it to DgvEmployee. Because the grid
''' is read-only, clicking a cell ticks that row's check box in code and clears all others. OK puts
''' the ticked row's id, name and personal id into a keyed Collection and closes; Cancel sets
''' DialogResult.Cancel and closes. dlgEmployee_Accept builds a wider collection from the same row
''' choice.
''' </summary>
Public Class dlg_Employee
    Inherits LEAVE01HR.dlgBase

#Region "Members"

    Private mDataFiller As clsDataFiller
    ''' <summary>
    ''' Receives the query results and is bound to DgvEmployee. It is created with the master
    ''' employee schema from clsDataset when the form is constructed, and every press of the load
    ''' button fills this same instance.
    ''' </summary>
    Dim tbl_Employee As DataTable = clsDataset.CreateTblMstEmployee()
    ''' <summary>
    ''' Has the same schema as tbl_Employee, but only the Load handler touches it: it empties the
    ''' table and adds one blank row through the binding context. It is never bound to the grid
    ''' here.
    ''' </summary>
    Dim tbl_Employee_temp As DataTable = clsDataset.CreateTblMstEmployee()

    ''' <summary>
    ''' The personal-id filter. dlgSetDataEmployeeSelected sets it and btn_Load_Click reads it; it
    ''' stays Nothing until set.
    ''' </summary>
    Dim employeepersonal_id_criteria As String

    ''' <summary>
    ''' Set only through dlgSetDataRequirementEmployee.
    ''' </summary>
    Private mRequirement As String

#End Region

    ''' <summary>
    ''' Rebuilds DgvEmployee's columns from scratch, hides the less-used ones and locks the grid so
    ''' it is used only for picking a row. The column set fixes which fields the OK and accept paths
    ''' can read, because they look cells up by column name.
    ''' </summary>
    Private Function FormatDgvMstEmployee(ByRef objDgv As DataGridView) As Boolean

        Dim CreateBy As DataGridViewColumn = CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                                       "department_createby", _
                                                       "department_createby", _
                                                       "department_createby", _
                                                       100)

        With objDgv
            ' Clearing first means a repeated call does not stack duplicate columns, and any
            ' columns made at design time are removed.
            .Columns.Clear()
            ' Each column uses one string as both its lookup name and its data field, and the
            ' order here is the display order. OK_Button_Click, dlgEmployee_Accept and
            ' DgvEmployee_CellClick read cells by these names (for example "check", "employee_id",
            ' "grade_id"), so renaming a column here breaks them.
            .Columns.AddRange( _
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
                                                       100)
                                                       )

            ' Centres only the header text. Cell alignment keeps the grid's default.
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            ' Hiding changes only the display: the cells stay in the row and still hold their
            ' bound values.
            .Columns("employee_religion").Visible = False
            .Columns("employee_maritalstatus").Visible = False
            .Columns("employee_bloodtype").Visible = False
            .Columns("employee_citizenship").Visible = False
            .Columns("employee_height").Visible = False
            .Columns("employee_weight").Visible = False
            .Columns("employee_jamsostek").Visible = False
            .Columns("employee_address1").Visible = False
            .Columns("employee_address2").Visible = False
            .Columns("employee_notelp1").Visible = False
            .Columns("employee_notelp2").Visible = False
            .Columns("employee_npwp").Visible = False
            .Columns("employee_jamsostekflag").Visible = False
            .Columns("employee_createdate").Visible = False
            .Columns("employee_modifyby").Visible = False
            .Columns("employee_modifydate").Visible = False
            .Columns("employee_createby").Visible = False

            ' With adding rows switched off, the grid shows no blank new-row at the bottom.
            ' RowCount therefore equals the number of loaded records, and the loops over rows
            ' never reach a placeholder row.
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeRows = False
            ' This is set before btn_Load_Click binds tbl_Employee, so the binding fills only the
            ' columns defined above instead of adding one column per table field.
            .AutoGenerateColumns = False
            ' Because the grid is read-only, the user cannot toggle "check" directly;
            ' DgvEmployee_CellClick sets it in code instead.
            .ReadOnly = True
            ' A click highlights the whole row, matching the row-level tick set by
            ' DgvEmployee_CellClick.
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect

        End With

    End Function

#Region "Layout UI Constructors"

    ''' <summary>
    ''' Called from the Load handler. Its only work is formatting DgvEmployee.
    ''' </summary>
    Private Function InitLayoutUI() As Boolean
        FormatDgvMstEmployee(DgvEmployee)
    End Function

#End Region

#Region "Implements Public Function"

    ''' <summary>
    ''' Stores the id in mRequirement and does nothing else; it neither loads data nor changes the
    ''' grid.
    ''' </summary>
    Public Function dlgSetDataRequirementEmployee(ByVal requirement_id As String) As Boolean

        mRequirement = requirement_id
    End Function

    ''' <summary>
    ''' Must be called before the load button is pressed, because btn_Load_Click builds its filter
    ''' from this value. This method only stores the value and loads nothing itself.
    ''' </summary>
    Public Function dlgSetDataEmployeeSelected(ByVal employeepersonal_id As String) As Boolean

        employeepersonal_id_criteria = employeepersonal_id
    End Function

#End Region

#Region "Control Events"

    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OK_Button.Click
        ' A new Collection is made on each click, so the string keys added below cannot clash with
        ' an earlier run; Collection.Add throws on a duplicate key.
        Dim objCollection As New Collection
        Dim employee_id, employee_name, employee_personalid As String
        Dim employee_npwp As String
        Dim employee_entrydate As String
        Dim company_id As String
        Dim office_id As String
        Dim division_id As String
        Dim department_id As String
        Dim unit_id As String
        Dim grade_id As String
        Dim employeetype_id As String
        Dim position_id As String

        employee_id = "" : employee_name = "" : employee_personalid = ""

        'declare nilai kosong atau tidak diisi
        employee_npwp = "" : employee_entrydate = "" : company_id = ""
        office_id = "" : division_id = "" : department_id = ""
        unit_id = "" : grade_id = "" : employeetype_id = ""
        position_id = ""

        'bikin variabel yang nampung datagrid yang di check
        Dim checkrow As Integer
        ' When several rows are ticked, the last one wins. When none is ticked, checkrow keeps its
        ' default 0 and the first row is returned. With no rows loaded, the dialog stays open.
        If DgvEmployee.RowCount = 0 Then
            Exit Sub
        End If
        ' Each cell Value is an Object compared late-bound with True. A cell that was never set
        ' holds Nothing, which converts to False, so that row is skipped.
        For baris = 0 To DgvEmployee.RowCount - 1
            If (DgvEmployee.Rows(baris).Cells("check").Value = True) Then
                checkrow = baris
            End If
        Next

        ' The cell value is assigned to a String, so whatever type the column holds is converted
        ' to text under VB's conversion rules.
        employee_id = DgvEmployee.Rows(checkrow).Cells("employee_id").Value
        ' The key lets the caller read the value by name, for example Item("employee_id"), instead
        ' of relying on insertion order.
        objCollection.Add(employee_id, "employee_id")

        employee_name = DgvEmployee.Rows(checkrow).Cells("employee_name").Value
        objCollection.Add(employee_name, "employee_name")

        employee_personalid = DgvEmployee.Rows(checkrow).Cells("employee_personalid").Value
        objCollection.Add(employee_personalid, "employee_personalid")

        ' The selection reaches the caller through myRetObj. It is set before Close so it is in
        ' place once the dialog returns.
        myRetObj = objCollection

        Me.Close()

        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

        ' Setting DialogResult to Cancel lets a caller using ShowDialog tell this path apart from
        ' OK. myRetObj is left as it was.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


    ''' <summary>
    ''' Runs once when the form loads. It empties tbl_Employee_temp, commits any pending edit, adds
    ''' one blank row through the table's CurrencyManager and commits it, so the table ends with
    ''' exactly one new empty row. It then builds the grid's columns.
    ''' </summary>
    Private Sub dlgSelect_Employee_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        tbl_Employee_temp.Clear()
        ' The first EndCurrentEdit commits anything the currency manager still has open before the
        ' new row is added.
        Me.BindingContext(tbl_Employee_temp).EndCurrentEdit()
        Me.BindingContext(tbl_Employee_temp).AddNew()
        ' Without this second commit the added row would stay an uncommitted edit rather than a
        ' row of the table.
        Me.BindingContext(tbl_Employee_temp).EndCurrentEdit()
        ' Columns are built only here, so the grid has none until the form loads, and the load
        ' button should be used after that.
        InitLayoutUI()

    End Sub

#End Region

#Region "Implements Private Function"

    ''' <summary>
    ''' Builds a filter on employee_personalid, has frmUI.DataFill fill tbl_Employee from
    ''' empMstEmployeeleave_Select and binds the table to the grid. If any step throws, its message
    ''' is shown and the grid keeps whatever source it had.
    ''' </summary>
    Private Sub btn_Load_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_load.Click
        ' strSql stays "" in this handler, so the first branch below is always taken and the
        ' filter is only the personal-id comparison.
        Dim strWhere As String = ""
        Dim strSortExp As String = ""
        Dim strSql As String = ""

        Try
            ''param where
            If strSql = "" Then
                ' Single quotes are doubled so the value stays inside the quoted literal: an id of
                ' 12'3 becomes employee_personalid='12''3'. If dlgSetDataEmployeeSelected was
                ' never called, Replace receives Nothing and returns Nothing, so the filter
                ' compares against ''.
                strWhere = String.Format("employee_personalid='{0}'", _
                Replace(employeepersonal_id_criteria, "'", "''"))

            Else
                ' In this branch the prefix is joined with no separator, so any prefix placed in
                ' strSql must already end with a connector such as " AND ".
                strWhere = strSql & String.Format("employee_personalid='{0}'", _
                Replace(employeepersonal_id_criteria, "'", "''"))

            End If

            ''--execute query
            frmUI.DataFill(tbl_Employee, _
                           "empMstEmployeeleave_Select", _
                           strWhere, _
                           "1")

            ''assign to property DgvEmployee.DataSource, datasource = DataTable
            DgvEmployee.DataSource = tbl_Employee

        Catch ex As Exception
            ' Only the message text is shown and the dialog stays open, so the user can try the
            ' load again.
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Gives single-row ticking on a read-only grid. Every click first clears all ticks, then ticks
    ''' the row that was clicked.
    ''' </summary>
    Private Sub DgvEmployee_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvEmployee.CellClick

        'uncheck
        For baris = 0 To DgvEmployee.Rows.Count - 1
            DgvEmployee.Rows(baris).Cells("check").Value = False
        Next

        'check
        If e.RowIndex >= 0 Then
            ' Each pass writes the same clicked-row cell, so whatever the row count, the end state
            ' is only that row ticked.
            For baris = 0 To DgvEmployee.Rows.Count - 1
                DgvEmployee.Rows(e.RowIndex).Cells("check").Value = True
            Next
        End If


    End Sub

    ''' <summary>
    ''' Uses the same row choice as OK_Button_Click but returns twelve keyed fields: the id, name
    ''' and personal id plus entry date, company, office, division, department, unit, grade,
    ''' employee type and position. It stores them in myRetObj and closes the form.
    ''' </summary>
    Private Function dlgEmployee_Accept() As Boolean

        Dim objCollection As New Collection
        Dim employee_id, employee_name, employee_personalid As String
        Dim employee_npwp As String
        Dim employee_entrydate As String
        Dim company_id As String
        Dim office_id As String
        Dim division_id As String
        Dim department_id As String
        Dim unit_id As String
        Dim grade_id As String
        Dim employeetype_id As String
        Dim position_id As String

        employee_id = "" : employee_name = "" : employee_personalid = ""

        'declare nilai kosong atau tidak diisi
        employee_npwp = "" : employee_entrydate = "" : company_id = ""
        office_id = "" : division_id = "" : department_id = ""
        unit_id = "" : grade_id = "" : employeetype_id = ""
        position_id = ""

        'bikin variabel yang nampung datagrid yang di check
        Dim checkrow As Integer
        ' This is the same scan as in OK_Button_Click: the last ticked row wins, and row 0 is used
        ' when nothing is ticked.
        For baris = 0 To DgvEmployee.RowCount - 1
            If (DgvEmployee.Rows(baris).Cells("check").Value = True) Then
                checkrow = baris
            End If
        Next

        employee_id = DgvEmployee.Rows(checkrow).Cells("employee_id").Value
        objCollection.Add(employee_id, "employee_id")

        employee_name = DgvEmployee.Rows(checkrow).Cells("employee_name").Value
        objCollection.Add(employee_name, "employee_name")

        employee_personalid = DgvEmployee.Rows(checkrow).Cells("employee_personalid").Value
        objCollection.Add(employee_personalid, "employee_personalid")

        ' Whatever type this cell holds is converted to String on assignment, so a date value
        ' arrives as text in the current culture's format.
        employee_entrydate = DgvEmployee.Rows(checkrow).Cells("employee_entrydate").Value
        objCollection.Add(employee_entrydate, "employee_entrydate")

        ' As with the other fields, the key equals the grid column name, so the caller reads for
        ' example Item("company_id").
        company_id = DgvEmployee.Rows(checkrow).Cells("company_id").Value
        objCollection.Add(company_id, "company_id")

        office_id = DgvEmployee.Rows(checkrow).Cells("office_id").Value
        objCollection.Add(office_id, "office_id")

        division_id = DgvEmployee.Rows(checkrow).Cells("division_id").Value
        objCollection.Add(division_id, "division_id")

        department_id = DgvEmployee.Rows(checkrow).Cells("department_id").Value
        objCollection.Add(department_id, "department_id")

        ' Division, department and unit are returned as separate keys; nothing here checks that
        ' they belong together.
        unit_id = DgvEmployee.Rows(checkrow).Cells("unit_id").Value
        objCollection.Add(unit_id, "unit_id")

        grade_id = DgvEmployee.Rows(checkrow).Cells("grade_id").Value
        objCollection.Add(grade_id, "grade_id")

        employeetype_id = DgvEmployee.Rows(checkrow).Cells("employeetype_id").Value
        objCollection.Add(employeetype_id, "employeetype_id")

        ' position_id is the last key added, making twelve entries in all. A caller that looks up
        ' a key not added here gets an exception from Collection.
        position_id = DgvEmployee.Rows(checkrow).Cells("position_id").Value
        objCollection.Add(position_id, "position_id")

        ' The collection reaches the caller through myRetObj, just as on the OK path, and replaces
        ' any earlier value.
        myRetObj = objCollection

        ' Closes without setting DialogResult, so the caller has to read myRetObj to see the
        ' selection.
        Me.Close()

    End Function

    ''' <summary>
    ''' This handler is also bound to btn_load.Click, so both handlers run on every click; this one
    ''' does nothing.
    ''' </summary>
    Private Sub btn_load_Click_1(ByVal sender As Object, ByVal e As EventArgs) Handles btn_load.Click
    End Sub
#End Region

End Class
