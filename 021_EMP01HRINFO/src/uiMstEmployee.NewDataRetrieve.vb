Partial Public Class uiMstEmployee
    Inherits uiBase

    ''' <summary>
    ''' Resets the form for entering a new employee. It raises FormBeforeNew first and FormAfterNew
    ''' last, and FormAfterNew is raised even when the Try block fails. It empties the header table
    ''' and gives its lookup id columns a default of "0". It replaces each detail table with a fresh
    ''' instance and rebinds its grid. It then adds one blank header row. No return value is
    ''' assigned, so callers receive the Boolean default, False.
    ''' </summary>
    Private Function uiMstEmployee_NewData() As Boolean
        PictureBox1.Image = Nothing
        Dim kd_max As New Object
        RaiseEvent FormBeforeNew()
        tbl_MstEmployee_Temp.Clear()

        objFormError.Clear()
        obj_race_name.Clear()
        obj_Employee_placeofbirthname.Clear()
        ' These defaults fill the row that AddNew creates further down. The company, office,
        ' division, department, unit, grade, position, employee type, type detail and ptkp columns
        ' therefore start as "0" rather than DBNull.
        tbl_MstEmployee_Temp.Columns("company_id").DefaultValue = "0"
        tbl_MstEmployee_Temp.Columns("office_id").DefaultValue = "0"
        tbl_MstEmployee_Temp.Columns("division_id").DefaultValue = "0"
        tbl_MstEmployee_Temp.Columns("department_id").DefaultValue = "0"
        tbl_MstEmployee_Temp.Columns("unit_id").DefaultValue = "0"
        tbl_MstEmployee_Temp.Columns("grade_id").DefaultValue = "0"
        tbl_MstEmployee_Temp.Columns("position_id").DefaultValue = "0"
        tbl_MstEmployee_Temp.Columns("employeetype_id").DefaultValue = "0"
        tbl_MstEmployee_Temp.Columns("employeetypedetail_id").DefaultValue = "0"
        tbl_MstEmployee_Temp.Columns("ptkp_id").DefaultValue = "0"

        ' Clear runs on the instance the grid is still bound to, and the next line swaps in a new
        ' table. The grid is rebound at the end of the block so it stops showing the old instance.
        tbl_MstEmployeeeducation.Clear()
        tbl_MstEmployeeeducation = clsDataset.CreateTblMstEmployeeeducation()
        ' The header row has no saved key yet, so each detail row starts with employee_id 0.
        tbl_MstEmployeeeducation.Columns("employee_id").DefaultValue = 0
        tbl_MstEmployeeeducation.Columns("employeeeducation_id").DefaultValue = DBNull.Value
        ' With seed 10 and step 10, rows added in the grid get ids 10, 20, 30 and so on. These are
        ' keys local to the table. The same pattern repeats for each detail table below.
        tbl_MstEmployeeeducation.Columns("employeeeducation_id").AutoIncrement = True
        tbl_MstEmployeeeducation.Columns("employeeeducation_id").AutoIncrementSeed = 10
        tbl_MstEmployeeeducation.Columns("employeeeducation_id").AutoIncrementStep = 10
        DgvMstEmployeeeducation.DataSource = tbl_MstEmployeeeducation

        ' Same reset as the education table: clear, recreate, set a 0 employee_id, set 10/10
        ' auto-numbering, and rebind the grid.
        tbl_MstEmployeetrainingexp.Clear()
        tbl_MstEmployeetrainingexp = clsDataset.CreateTblMstEmployeetrainingexp()
        tbl_MstEmployeetrainingexp.Columns("employee_id").DefaultValue = 0
        tbl_MstEmployeetrainingexp.Columns("employeetrainingexp_id").DefaultValue = DBNull.Value
        tbl_MstEmployeetrainingexp.Columns("employeetrainingexp_id").AutoIncrement = True
        tbl_MstEmployeetrainingexp.Columns("employeetrainingexp_id").AutoIncrementSeed = 10
        tbl_MstEmployeetrainingexp.Columns("employeetrainingexp_id").AutoIncrementStep = 10
        DgvMstEmployeetrainingexp.DataSource = tbl_MstEmployeetrainingexp
        ' Same reset for the family table and its grid.
        tbl_MstEmployeefamily.Clear()
        tbl_MstEmployeefamily = clsDataset.CreateTblMstEmployeefamily()
        tbl_MstEmployeefamily.Columns("employee_id").DefaultValue = 0
        tbl_MstEmployeefamily.Columns("employeefamily_id").DefaultValue = DBNull.Value
        tbl_MstEmployeefamily.Columns("employeefamily_id").AutoIncrement = True
        tbl_MstEmployeefamily.Columns("employeefamily_id").AutoIncrementSeed = 10
        tbl_MstEmployeefamily.Columns("employeefamily_id").AutoIncrementStep = 10
        DgvMstEmployeefamily.DataSource = tbl_MstEmployeefamily

        ' Same reset for the work experience table and its grid.
        tbl_MstEmployeeworkexp.Clear()
        tbl_MstEmployeeworkexp = clsDataset.CreateTblMstEmployeeworkexp()
        tbl_MstEmployeeworkexp.Columns("employee_id").DefaultValue = 0
        tbl_MstEmployeeworkexp.Columns("employeeworkexp_id").DefaultValue = DBNull.Value
        tbl_MstEmployeeworkexp.Columns("employeeworkexp_id").AutoIncrement = True
        tbl_MstEmployeeworkexp.Columns("employeeworkexp_id").AutoIncrementSeed = 10
        tbl_MstEmployeeworkexp.Columns("employeeworkexp_id").AutoIncrementStep = 10
        DgvMstEmployeeworkexp.DataSource = tbl_MstEmployeeworkexp

        ' Same reset for the relation table and its grid.
        tbl_MstEmployeerelation.Clear()
        tbl_MstEmployeerelation = clsDataset.CreateTblMstEmployeerelation()
        tbl_MstEmployeerelation.Columns("employee_id").DefaultValue = 0
        tbl_MstEmployeerelation.Columns("employeerelation_id").DefaultValue = DBNull.Value
        tbl_MstEmployeerelation.Columns("employeerelation_id").AutoIncrement = True
        tbl_MstEmployeerelation.Columns("employeerelation_id").AutoIncrementSeed = 10
        tbl_MstEmployeerelation.Columns("employeerelation_id").AutoIncrementStep = 10
        DgvMstEmployeerelation.DataSource = tbl_MstEmployeerelation

        ' Same reset for the contract table and its grid.
        tbl_MstEmployeecontract.Clear()
        tbl_MstEmployeecontract = clsDataset.CreateTblMstEmployeecontract()
        tbl_MstEmployeecontract.Columns("employee_id").DefaultValue = 0
        tbl_MstEmployeecontract.Columns("employeecontract_id").DefaultValue = DBNull.Value
        tbl_MstEmployeecontract.Columns("employeecontract_id").AutoIncrement = True
        tbl_MstEmployeecontract.Columns("employeecontract_id").AutoIncrementSeed = 10
        tbl_MstEmployeecontract.Columns("employeecontract_id").AutoIncrementStep = 10
        DgvMstEmployeecontract.DataSource = tbl_MstEmployeecontract

        ' Same reset for the mutation table and its grid.
        tbl_MstEmployeemutation.Clear()
        tbl_MstEmployeemutation = clsDataset.CreateTblMstEmployeemutation()
        tbl_MstEmployeemutation.Columns("employee_id").DefaultValue = 0
        tbl_MstEmployeemutation.Columns("employeemutation_id").DefaultValue = DBNull.Value
        tbl_MstEmployeemutation.Columns("employeemutation_id").AutoIncrement = True
        tbl_MstEmployeemutation.Columns("employeemutation_id").AutoIncrementSeed = 10
        tbl_MstEmployeemutation.Columns("employeemutation_id").AutoIncrementStep = 10
        DgvMstEmployeemutation.DataSource = tbl_MstEmployeemutation

        ' Same reset for the rekening table and its grid.
        tbl_MstEmployeerekening.Clear()
        tbl_MstEmployeerekening = clsDataset.CreateTblMstEmployeerekening()
        tbl_MstEmployeerekening.Columns("employee_id").DefaultValue = 0
        tbl_MstEmployeerekening.Columns("employeerekening_id").DefaultValue = DBNull.Value
        tbl_MstEmployeerekening.Columns("employeerekening_id").AutoIncrement = True
        tbl_MstEmployeerekening.Columns("employeerekening_id").AutoIncrementSeed = 10
        tbl_MstEmployeerekening.Columns("employeerekening_id").AutoIncrementStep = 10
        DgvMstEmployeeRekening.DataSource = tbl_MstEmployeerekening

        ' Commits any edit still pending on the header binding before a new row is appended.
        ' Otherwise AddNew would have to settle that edit itself.
        Me.BindingContext(tbl_MstEmployee_Temp).EndCurrentEdit()
        Try
            ' Appends the blank header row, which takes the "0" defaults set above. The
            ' EndCurrentEdit calls that follow commit that row and close any open edit on every
            ' detail table.
            Me.BindingContext(tbl_MstEmployee_Temp).AddNew()
            Me.BindingContext(tbl_MstEmployee_Temp).EndCurrentEdit()
            Me.BindingContext(tbl_MstEmployeeeducation).EndCurrentEdit()
            Me.BindingContext(tbl_MstEmployeetrainingexp).EndCurrentEdit()
            Me.BindingContext(tbl_MstEmployeefamily).EndCurrentEdit()
            Me.BindingContext(tbl_MstEmployeeworkexp).EndCurrentEdit()
            Me.BindingContext(tbl_MstEmployeerelation).EndCurrentEdit()
            Me.BindingContext(tbl_MstEmployeecontract).EndCurrentEdit()
            Me.BindingContext(tbl_MstEmployeemutation).EndCurrentEdit()
            Me.BindingContext(tbl_MstEmployeerekening).EndCurrentEdit()
            ' Each table's size is recorded only after the blank row is committed, so these fields
            ' hold the state of a freshly reset form.
            tbl_MstEmployee_Temp_Size = clsUtil.GetDataTableSize(tbl_MstEmployee_Temp)
            tbl_MstEmployeeeducation_Size = clsUtil.GetDataTableSize(tbl_MstEmployeeeducation)
            tbl_MstEmployeetrainingexp_Size = clsUtil.GetDataTableSize(tbl_MstEmployeetrainingexp)
            tbl_MstEmployeefamily_Size = clsUtil.GetDataTableSize(tbl_MstEmployeefamily)
            tbl_MstEmployeeworkexp_Size = clsUtil.GetDataTableSize(tbl_MstEmployeeworkexp)
            tbl_MstEmployeerelation_Size = clsUtil.GetDataTableSize(tbl_MstEmployeerelation)
            tbl_MstEmployeecontract_Size = clsUtil.GetDataTableSize(tbl_MstEmployeecontract)
            TBL_MstEmployeemutation_Size = clsUtil.GetDataTableSize(tbl_MstEmployeemutation)
            tbl_MstEmployeerekening_Size = clsUtil.GetDataTableSize(tbl_MstEmployeerekening)
        Catch ex As Exception
            ' Only the exception's Source is shown, not its Message. Execution continues and
            ' FormAfterNew is still raised.
            MessageBox.Show(ex.Source)
        End Try

        RaiseEvent FormAfterNew()
    End Function
    ''' <summary>
    ''' Loads one page of employees into the list grid. It builds a WHERE fragment from
    ''' List_Criteria and the checked filter controls, calls DataFillPage, and recomputes the total
    ''' page count from the row count the query returns. Any failure inside the Try, including
    ''' non-numeric text in bnrow or bnpage, is shown in a message box.
    ''' </summary>
    Private Function uiMstEmployee_Retrieve() As Boolean
        Dim i As Integer
        Dim WhereClause As String = ""
        Dim lRecCount As Integer = 0
        Dim criteria As String = ""
        Dim Parserstring As String = ""
        Dim s As String
        Dim doption As New TextBox
        s = cboCategories.SelectedItem
        ' At this point criteria is still empty, so WhereClause starts as "". It is overwritten
        ' once all filters have been appended.
        WhereClause = criteria

        ' The list table is emptied before the page-size check. If the method exits early, the
        ' table stays empty.
        tbl_MstEmployee.Clear()
        Try
            ' Page holds the rows-per-page value from bnrow, and it is the divisor for the
            ' total-page calculation below. Exiting when it is 0 or less keeps that division from
            ' running.
            Page = CInt(bnrow.Text)
            If Page <= 0 Then Exit Function
            ' List_Criteria is the base condition, and every enabled filter is ANDed onto it. Each
            ' filter is wrapped in parentheses. For example, an empty base plus office and
            ' division filters gives " (office expr)  AND  (division expr) ".
            criteria = List_Criteria

            If chkCategories.Checked = True Then
                ' Only the branch whose text equals the selected category applies. ID and NIK go
                ' through RefParser, while NAME uses RefParserLike on employee_name. If no
                ' category matches, nothing is added.
                If s = "ID" Then Parserstring = clsUtil.RefParser("employee_id", txtSearch) : If criteria = "" Then criteria = " (" & Parserstring & ") " Else criteria = criteria & " AND  (" & Parserstring & ") "
                If s = "NIK" Then Parserstring = clsUtil.RefParser("employee_personalid", txtSearch) : If criteria = "" Then criteria = " (" & Parserstring & ") " Else criteria = criteria & " AND  (" & Parserstring & ") "
                If s = "NAME" Then Parserstring = clsUtil.RefParserLike("employee_name", txtSearch) : If criteria = "" Then criteria = " (" & Parserstring & ") " Else criteria = criteria & " AND  (" & Parserstring & ") "
            End If
            If chkOffice.Checked = True Then
                ' Both branches put the combo's value into the scratch TextBox doption. RefParser
                ' is called with a control here, just as it is with txtSearch.
                If cboOffice.SelectedValue = "0" Then
                    doption.Text = "0"
                Else
                    doption.Text = cboOffice.SelectedValue
                End If
                ' doption is reused for each id filter below. Every assignment replaces its text
                ' before RefParser reads it.
                Parserstring = clsUtil.RefParser("office_id", doption)
                If criteria = "" Then criteria = " (" & Parserstring & ") " Else criteria = criteria & " AND  (" & Parserstring & ") "
            End If
            If chkDivision.Checked = True Then
                If cboDivision.SelectedValue = "0" Then
                    doption.Text = "0"
                Else
                    doption.Text = cboDivision.SelectedValue
                End If
                Parserstring = clsUtil.RefParser("division_id", doption)
                If criteria = "" Then criteria = " (" & Parserstring & ") " Else criteria = criteria & " AND  (" & Parserstring & ") "
            End If
            ' The department filter follows the same pattern as office and division, but on
            ' department_id.
            If chkDepartment.Checked = True Then
                If cboDepartment.SelectedValue = "0" Then
                    doption.Text = "0"
                Else
                    doption.Text = cboDepartment.SelectedValue
                End If
                Parserstring = clsUtil.RefParser("department_id", doption)
                If criteria = "" Then criteria = " (" & Parserstring & ") " Else criteria = criteria & " AND  (" & Parserstring & ") "
            End If
            ' The unit filter follows the same pattern, but on unit_id.
            If chkUnit.Checked = True Then
                If cboUnit.SelectedValue = "0" Then
                    doption.Text = "0"
                Else
                    doption.Text = cboUnit.SelectedValue
                End If
                Parserstring = clsUtil.RefParser("unit_id", doption)


                If criteria = "" Then criteria = " (" & Parserstring & ") " Else criteria = criteria & " AND  (" & Parserstring & ") "
            End If
            If chkAdvSearch.Checked = True Then
                ' Blank or whitespace-only text adds no condition. Any other text is inserted as
                ' typed, padded with spaces. It must therefore already be a valid condition for
                ' the WHERE clause.
                If Trim(txtAdvSearch.Text) <> "" Then
                    Parserstring = " " & txtAdvSearch.Text & " "

                    If criteria = "" Then criteria = " (" & Parserstring & ") " Else criteria = criteria & " AND  (" & Parserstring & ") "
                End If
            End If
            WhereClause = criteria

            ' The paged fill takes the page number from bnpage and the page size from Page, and
            ' passes _CHANNEL as its last argument.
            DataFillPage(tbl_MstEmployee, "empMstEmployee_SelectWS", WhereClause, CInt(bnpage.Text), Page, _CHANNEL)
            If tbl_MstEmployee.Rows.Count > 0 Then

                ' The total match count is read from the "rows" column of the first returned row.
                ' With no rows, lRecCount stays 0 and the page count becomes 0.
                lRecCount = CInt(tbl_MstEmployee.Rows(0)("rows"))
            End If

            DgvMstEmployee.DataSource = tbl_MstEmployee


            ' This is ceiling division. For example, 45 records with Page 20 gives 45 Mod 20 = 5,
            ' so Floor(2.25) + 1 = 3 pages. Forty records gives 40 / 20 = 2 pages.
            bntotalPages.Text = IIf((lRecCount Mod Page) > 0, Math.Floor(lRecCount / Page) + 1, lRecCount / Page)


            FormatToolbarList()
        Catch ex As Exception
            ' Errors from parsing bnrow or bnpage, from DataFillPage, or from reading the "rows"
            ' value all land here. The grid keeps whatever the table held at that moment.
            MsgBox(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Builds the same filter text as uiMstEmployee_Retrieve, then fills tbl_MstEmployee without
    ''' paging through empMstEmployee_Select, passing _company. It does not update the page count or
    ''' the grid's DataSource. The criteria are built outside the Try block, so exceptions raised
    ''' while building them reach the caller.
    ''' </summary>
    Private Function uiMstEmployee_Retrieve_() As Boolean
        Dim WhereClause As String = ""
        Dim criteria As String = ""
        Dim Parserstring As String = ""
        Dim s As String
        Dim doption As New TextBox

        s = cboCategories.SelectedItem
        ' Starts from the same List_Criteria base, so the two retrieve methods stay consistent
        ' only while their filter blocks match.
        criteria = List_Criteria

        ' Category, office, division, department, unit and advanced filters are combined exactly
        ' as in the paged method, each in parentheses and joined with AND.
        If chkCategories.Checked = True Then
            If s = "ID" Then Parserstring = clsUtil.RefParser("employee_id", txtSearch) : If criteria = "" Then criteria = " (" & Parserstring & ") " Else criteria = criteria & " AND  (" & Parserstring & ") "
            If s = "NIK" Then Parserstring = clsUtil.RefParser("employee_personalid", txtSearch) : If criteria = "" Then criteria = " (" & Parserstring & ") " Else criteria = criteria & " AND  (" & Parserstring & ") "
            If s = "NAME" Then Parserstring = clsUtil.RefParserLike("employee_name", txtSearch) : If criteria = "" Then criteria = " (" & Parserstring & ") " Else criteria = criteria & " AND  (" & Parserstring & ") "
        End If
        If chkOffice.Checked = True Then
            If cboOffice.SelectedValue = "0" Then
                doption.Text = "0"
            Else
                doption.Text = cboOffice.SelectedValue
            End If
            Parserstring = clsUtil.RefParser("office_id", doption)
            If criteria = "" Then criteria = " (" & Parserstring & ") " Else criteria = criteria & " AND  (" & Parserstring & ") "
        End If
        If chkDivision.Checked = True Then
            If cboDivision.SelectedValue = "0" Then
                doption.Text = "0"
            Else
                doption.Text = cboDivision.SelectedValue
            End If
            Parserstring = clsUtil.RefParser("division_id", doption)
            If criteria = "" Then criteria = " (" & Parserstring & ") " Else criteria = criteria & " AND  (" & Parserstring & ") "
        End If
        If chkDepartment.Checked = True Then
            If cboDepartment.SelectedValue = "0" Then
                doption.Text = "0"
            Else
                doption.Text = cboDepartment.SelectedValue
            End If
            Parserstring = clsUtil.RefParser("department_id", doption)
            If criteria = "" Then criteria = " (" & Parserstring & ") " Else criteria = criteria & " AND  (" & Parserstring & ") "
        End If
        If chkUnit.Checked = True Then
            If cboUnit.SelectedValue = "0" Then
                doption.Text = "0"
            Else
                doption.Text = cboUnit.SelectedValue
            End If
            Parserstring = clsUtil.RefParser("unit_id", doption)


            If criteria = "" Then criteria = " (" & Parserstring & ") " Else criteria = criteria & " AND  (" & Parserstring & ") "
        End If
        ' Advanced search text is added verbatim here as well, and only when it is not blank after
        ' Trim.
        If chkAdvSearch.Checked = True Then
            If Trim(txtAdvSearch.Text) <> "" Then
                Parserstring = " " & txtAdvSearch.Text & " "

                If criteria = "" Then criteria = " (" & Parserstring & ") " Else criteria = criteria & " AND  (" & Parserstring & ") "
            End If
        End If

        WhereClause = criteria
        ' The table is cleared just before the fill, so a failed fill leaves it empty.
        tbl_MstEmployee.Clear()
        Try
            ' Only DataFill is guarded by this Try, and its error message is shown to the user.
            DataFill(tbl_MstEmployee, "empMstEmployee_Select", WhereClause, _company)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

End Class
