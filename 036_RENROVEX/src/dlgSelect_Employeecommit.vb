''' <summary>
''' A dialog for picking employees: the user filters by department, optionally by name or NIK, loads
''' the matches into DgvEmployee, ticks rows, and confirms. On load the grid columns are built, and
''' btn_load fills tbl_Employee through frmUI.DataFill and binds it to the grid. Ticks are set by
''' cell clicks or the two link labels, and all of them live in the "check" column. OK copies the
''' personal id and name of each ticked row into a new two-column table, which is returned under the
''' key "tblEmployee" in a Collection assigned to myRetObj.
''' </summary>
Public Class dlgSelect_Employeecommit
    Private mDataFiller As clsDataFiller
    ''' <summary>
    ''' Holds the rows loaded by btn_load and becomes the grid's DataSource, so its contents are
    ''' replaced on each load.
    ''' </summary>
    Dim tbl_Employee As DataTable = clsDataset.CreateTblMstEmployee()
    ''' <summary>
    ''' Same schema as tbl_Employee; it is only touched in Load, where it ends up holding a single
    ''' blank row.
    ''' </summary>
    Dim tbl_Employee_temp As DataTable = clsDataset.CreateTblMstEmployee()
    ''' <summary>
    ''' Set from outside through dlgSetDataRequirementEmployee, which the caller uses before showing
    ''' the dialog.
    ''' </summary>
    Private mRequirement As String

#Region "Generate Data Layout"
    ''' <summary>
    ''' Rebuilds the grid's column set so the other handlers can reach cells by the names given
    ''' here, such as "check", "employee_personalid" and "employee_name".
    ''' </summary>
    Private Function FormatDgvMstEmployee(ByRef objDgv As DataGridView) As Boolean
        Dim tmpColumn As DataGridViewColumn

        tmpColumn = CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                        "department_createby", _
                        "department_createby", _
                        "department_createby", _
                        100)


        With objDgv
            ' Clearing first lets the method run again without doubling the columns.
            .Columns.Clear()
            ' The checkbox column comes first and holds the selection mark; every other column is
            ' a text column tied to an employee field.
            .Columns.AddRange(New DataGridViewColumn() {CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, _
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
                            "position_id", _
                            "Position", _
                            "position_id", _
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
                            100)})
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            ' These columns stay in the grid, so their cells can still be read by name, but they
            ' are not displayed.
            .Columns("employee_address1").Visible = False
            .Columns("employee_address2").Visible = False
            .Columns("employee_notelp1").Visible = False
            .Columns("employee_notelp2").Visible = False
            .Columns("employee_createdate").Visible = False
            .Columns("employee_modifyby").Visible = False
            .Columns("employee_modifydate").Visible = False
            .Columns("employee_createby").Visible = False

            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeRows = False
            ' With automatic generation off, binding tbl_Employee shows only the columns defined
            ' above; extra fields in the table get no column.
            .AutoGenerateColumns = False
            ' Because the grid is read-only, the user cannot tick the checkbox directly; ticks are
            ' set in code by CellClick and the link labels.
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
        End With

    End Function
#End Region

#Region "UI Layout Function"
    ''' <summary>
    ''' Called once from Load, before any data is bound.
    ''' </summary>
    Private Function InitLayoutUI() As Boolean
        Me.FormatDgvMstEmployee(Me.DgvEmployee)
    End Function
#End Region

#Region "Populate Layout UI"
    ''' <summary>
    ''' Only stores the id; nothing in this dialog reloads data when it changes.
    ''' </summary>
    Public Function dlgSetDataRequirementEmployee(ByVal requirement_id As String) As Boolean
        Me.mRequirement = requirement_id
    End Function
#End Region

#Region "Button executive event"
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim tblMstEmployee As DataTable
        Dim objBtn As Button
        Dim i As Integer
        Dim objRow As DataRow
        Dim tempRet As Microsoft.VisualBasic.Collection

        tempRet = New Collection
        objBtn = CType(sender, Button)

        tblMstEmployee = New DataTable

        ' The output table only gets its columns inside this branch, so another sender would
        ' return an empty table with no columns.
        If objBtn.Name = "OK_Button" Then

            tblMstEmployee.Clear()
            ' The returned table carries just these two fields, whatever else the grid shows.
            tblMstEmployee.Columns.Add("employee_personalid")
            tblMstEmployee.Columns.Add("employee_name")
            For i = 0 To Me.DgvEmployee.Rows.Count - 1
                ' The cell is compared late-bound: Nothing counts as False, while the string
                ' "True" from LinkCheckdetil converts to True. Rows ticked by CellClick or by the
                ' Check link are therefore both copied.
                If Me.DgvEmployee.Rows(i).Cells("check").Value = True Then
                    objRow = tblMstEmployee.NewRow()

                    objRow("employee_personalid") = Me.DgvEmployee.Rows(i).Cells("employee_personalid").Value
                    objRow("employee_name") = Me.DgvEmployee.Rows(i).Cells("employee_name").Value
                    tblMstEmployee.Rows.Add(objRow)
                End If
            Next
        End If
        ' Close does not end this method, so the result is still built and stored below.
        Me.Close()

        ' A copy is stored under "tblEmployee"; the caller reads the result by that key.
        tempRet.Add(tblMstEmployee.Copy, "tblEmployee")

        Me.myRetObj = tempRet

        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Cancel leaves myRetObj unassigned, so the caller sees the Cancel result and gets no new
        ' collection.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlgSelect_Employee_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Empties the temp table first so the blank row added next is its only row.
        Me.tbl_Employee_temp.Clear()
        ' Committing any pending edit before AddNew keeps it from being mixed into the new row;
        ' the second EndCurrentEdit commits the blank row into the table.
        Me.BindingContext.Item(Me.tbl_Employee_temp).EndCurrentEdit()
        Me.BindingContext.Item(Me.tbl_Employee_temp).AddNew()
        Me.BindingContext.Item(Me.tbl_Employee_temp).EndCurrentEdit()

        ' Columns are defined here, before btn_load binds data, so AutoGenerateColumns is already
        ' off when binding happens.
        InitLayoutUI()
    End Sub

    ''' <summary>
    ''' Builds a filter string from the search boxes, then loads and binds the matching employees.
    ''' </summary>
    Private Sub btn_Load_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_load.Click
        Dim tempWherecom As String = ""
        Dim tempSearch As String = ""
        Dim whereClause As String = ""
        Try

            ' The department condition is always added, even when the box is empty, in which case
            ' it matches department_id =''. Single quotes are doubled so the value stays one
            ' literal, e.g. D'01 becomes department_id ='D''01'.
            tempSearch = "department_id ='" & Me.txtdept_id.Text.Replace("'", "''") & "'"

            ' whereClause is still empty here, so the department condition opens the clause
            ' wrapped in parentheses.
            If whereClause = "" Then
                whereClause = " (" & tempSearch & ") "
            Else
                whereClause = whereClause & " AND  (" & tempSearch & ") "
            End If


            ' chkName and chkNIK clear each other when ticked, so at most one of these two blocks
            ' adds a condition. Example result: " (department_id ='D1')  AND  (<name condition>)
            ' ".
            If Me.chkName.Checked = True Then
                tempSearch = clsUtil.RefParserLike("employee_name", Me.txtEmloyeeName)
                If whereClause = "" Then
                    whereClause = " (" & tempSearch & ") "
                Else
                    whereClause = whereClause & " AND  (" & tempSearch & ") "
                End If
            End If

            If Me.chkNIK.Checked = True Then
                tempSearch = clsUtil.RefParserLike("employee_personalid", Me.txtEmloyeeNIK)
                If whereClause = "" Then
                    whereClause = " (" & tempSearch & ") "
                Else
                    whereClause = whereClause & " AND  (" & tempSearch & ") "
                End If
            End If

            tempWherecom = whereClause
            ' Fills tbl_Employee using the stored query name, the built clause and the last
            ' argument, all passed as strings.
            frmUI.DataFill(Me.tbl_Employee, "empMstEmployee_pkwtSelectcommit", tempWherecom, "100")

            ' Rebinding shows the fresh rows; any ticks on the earlier rows are gone because the
            ' check cells start unset.
            Me.DgvEmployee.DataSource = tbl_Employee


        Catch ex As Exception
            ' Any failure while building or filling is shown as a message, and the grid keeps
            ' whatever it showed before.
            MsgBox(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Clicking any cell ticks that row; clicking again never unticks it, so LinkCleardetil is the
    ''' way to drop ticks.
    ''' </summary>
    Private Sub DgvEmployee_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvEmployee.CellClick
        ' Header clicks arrive with RowIndex -1 and are ignored.
        If e.RowIndex < 0 Then
            Exit Sub
        End If

        For rowIdx As Integer = 0 To Me.DgvEmployee.Rows.Count - 1
            ' Each pass writes to the clicked row only, so the end result is that row ticked.
            Me.DgvEmployee.Rows(e.RowIndex).Cells("check").Value = True

        Next

    End Sub

    ''' <summary>
    ''' Builds a Collection from one ticked row, keyed by field name, and hands it back through
    ''' myRetObj.
    ''' </summary>
    Private Function dlgEmployee_Accept() As Boolean
        Dim mRet As New Collection
        Dim tempdivisionid As String = ""
        Dim tempdepartmentid As String = ""
        Dim tempunitid As String = ""
        Dim temppositionid As String = ""
        Dim tempgradeid As String = ""
        Dim tempcompanyid As String = ""
        Dim tempemployeetype As String = ""
        Dim tempemployeestatus As String = ""
        Dim tempemployeeentry As String = ""
        Dim i As Integer
        Dim k As Integer
        Dim m As Integer
        Dim c As Integer
        Dim tempofficeid As String = ""
        Dim tempemployeeid As String = ""
        Dim tempemployeename As String = ""
        Dim tempemployeeentrydate As String = ""
        Dim tempemployeenik As String = ""
        Dim tempCheck As String
        Dim tempemployeetposis As String = ""

        ' k ends at the last ticked index, e.g. rows 1 and 3 ticked gives k = 3; with nothing
        ' ticked, k stays 0 and the first row is read.
        For i = 0 To Me.DgvEmployee.RowCount - 1
            If Me.DgvEmployee.Rows(i).Cells("check").Value = True Then
                k = i

            End If
        Next

        ' Each value is read by cell name and added under the same name as key, so a caller can
        ' read mRet("employee_id") and so on.
        tempemployeeid = CType(Me.DgvEmployee.Rows(k).Cells("employee_id").Value, String)
        mRet.Add(tempemployeeid, "employee_id")
        tempemployeename = CType(Me.DgvEmployee.Rows(k).Cells("employee_name").Value, String)
        mRet.Add(tempemployeename, "employee_name")
        tempemployeenik = CType(Me.DgvEmployee.Rows(k).Cells("employee_personalid").Value, String)
        mRet.Add(tempemployeenik, "employee_personalid")
        tempemployeeentrydate = CType(Me.DgvEmployee.Rows(k).Cells("employee_entrydate").Value, String)
        mRet.Add(tempemployeeentrydate, "employee_entrydate")
        tempcompanyid = CType(Me.DgvEmployee.Rows(k).Cells("company_id").Value, String)
        mRet.Add(tempcompanyid, "company_id")
        tempofficeid = CType(Me.DgvEmployee.Rows(k).Cells("office_id").Value, String)
        mRet.Add(tempofficeid, "office_id")
        tempdivisionid = CType(Me.DgvEmployee.Rows(k).Cells("division_id").Value, String)
        mRet.Add(tempdivisionid, "division_id")
        tempdepartmentid = CType(Me.DgvEmployee.Rows(k).Cells("department_id").Value, String)
        mRet.Add(tempdepartmentid, "department_id")
        tempunitid = CType(Me.DgvEmployee.Rows(k).Cells("unit_id").Value, String)
        mRet.Add(tempunitid, "unit_id")
        tempgradeid = CType(Me.DgvEmployee.Rows(k).Cells("grade_id").Value, String)
        mRet.Add(tempgradeid, "grade_id")
        tempemployeetype = CType(Me.DgvEmployee.Rows(k).Cells("employeetype_id").Value, String)
        mRet.Add(tempemployeetype, "employeetype_id")
        tempemployeetposis = CType(Me.DgvEmployee.Rows(k).Cells("position_id").Value, String)
        mRet.Add(tempemployeetposis, "position_id")


        ' Replaces any earlier result with this single-row collection.
        Me.myRetObj = mRet
        Me.Close()

    End Function


    Private Sub btn_load_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_load.Click


    End Sub

    ''' <summary>
    ''' Ticking one search option unticks the other, but unticking leaves the other as it was, so
    ''' both may be off.
    ''' </summary>
    Private Sub chkName_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkName.CheckedChanged
        If Me.chkName.Checked = True Then
            Me.chkNIK.Checked = False
        End If
    End Sub

    Private Sub chkNIK_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNIK.CheckedChanged
        If Me.chkNIK.Checked = True Then
            Me.chkName.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Setting Nothing makes every row read as unticked in the OK handler's comparison.
    ''' </summary>
    Private Sub LinkCleardetil_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkCleardetil.LinkClicked
        For rowIdx As Integer = 0 To Me.DgvEmployee.Rows.Count - 1
            Me.DgvEmployee.Rows(rowIdx).Cells("check").Value = Nothing
        Next
    End Sub

    ''' <summary>
    ''' Writes the string "True"; the late-bound comparison in OK and dlgEmployee_Accept converts
    ''' it, so these rows count as ticked.
    ''' </summary>
    Private Sub LinkCheckdetil_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkCheckdetil.LinkClicked
        For rowIdx As Integer = 0 To Me.DgvEmployee.Rows.Count - 1
            Me.DgvEmployee.Rows(rowIdx).Cells("check").Value = "True"
        Next
    End Sub

#End Region

End Class
