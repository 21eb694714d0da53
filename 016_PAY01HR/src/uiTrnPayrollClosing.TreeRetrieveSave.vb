Imports C1.Win.C1FlexGrid
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Data.SqlClient


Partial Public Class uiTrnPayrollClosing
    Inherits uiBase


    ''' <summary>
    ''' Adds one tree node per month row of the year given in parent, each one level below level.
    ''' The month table is reloaded and rebound to DgvTrnPayrollPosting on every call, then
    ''' filtered. The shared row field is the insert position: each node goes in at row, and row
    ''' then advances so the next month lands below it.
    ''' </summary>
    Function recursive(ByVal parent As String, ByVal tbl As DataTable, ByVal level As Integer) As Boolean
        Dim sName As String = ""
        Dim t As TreeNode
        Dim thNama As String
        Dim dr As DataRow
        Dim dv As DataView

        Dim nodeLevel As Integer = 0

        t = New TreeNode

        thNama = ""
        ' The criteria passed is "", so the whole month table is fetched and the year is picked by
        ' the RowFilter below, not by the query.
        Me.DataFill(tbl_TrnPayrollPostingBulan, "TrnPayrollClosingBulan_SelectWS", thNama, _CHANNEL)
        Me.DgvTrnPayrollPosting.DataSource = tbl_TrnPayrollPostingBulan

        ' The filter compares payroll_year as quoted text. For example, parent "2024" gives
        ' payroll_year='2024', which keeps only that year's months in DefaultView.
        tbl_TrnPayrollPostingBulan.DefaultView.RowFilter = "payroll_year='" & parent & "' "
        dv = tbl_TrnPayrollPostingBulan.DefaultView


        For i As Integer = 0 To dv.Count - 1

            ' Children always sit one level deeper than the level passed in. For example, a year
            ' node at level 0 gets month nodes at level 1.
            nodeLevel = level + 1
            dr = dv(i).Row
            Call uiTrnMaster_Project_NodeLoadMonth(dr, nodeLevel)
            ' The height is set on the node just inserted at row, so this must run before row is
            ' incremented.
            Me.DgvMstProject.Rows(row).Height = 30
            row = row + 1
            ' The tree is shown down to the new node's level so that the inserted months are
            ' expanded.
            DgvMstProject.Tree.Show(nodeLevel)

        Next

        Return True
    End Function
    
    ''' <summary>
    ''' Column 5 holds the isposted value written by uiTrnMaster_Project_NodeLoad. Posted rows get a
    ''' bold font and all other rows get a regular font. The background is white in both cases.
    ''' </summary>
    Public Overridable Sub SetColorGroup(ByVal mrow As Integer)
        If DgvMstProject(mrow, 5) = True Then
            Me.DgvMstProject.Rows(mrow).StyleNew.BackColor = Color.White
            Me.DgvMstProject.Rows(mrow).Style.Font = New Font("Tahoma", 8, FontStyle.Bold)

        Else
            Me.DgvMstProject.Rows(mrow).StyleNew.BackColor = Color.White
            Me.DgvMstProject.Rows(mrow).Style.Font = New Font("Tahoma", 8, FontStyle.Regular)

        End If
    End Sub
    ''' <summary>
    ''' Works like recursive, but one level lower: it adds department nodes under one month. The
    ''' posting table is filled one page at a time, so only rows on the current page can appear as
    ''' children.
    ''' </summary>
    Function recursiveDept(ByVal parent As String, ByVal tbl As DataTable, ByVal level As Integer) As Boolean
        Dim sName As String = ""
        Dim t As TreeNode
        Dim thNama As String
        Dim dr As DataRow
        Dim dv As DataView

        Dim nodeLevel As Integer = 0

        t = New TreeNode

        thNama = ""
        ' The current page number from bnpage and the Page setting are passed to the paged fill.
        ' Changing either one changes which rows are available to the filter.
        Me.DataFillPage(tbl_TrnPayrollPosting, "TrnPayrollPosting_SelectWS", thNama, Me.bnpage.Text, Me.Page, _CHANNEL)
        Me.DgvTrnPayrollPosting.DataSource = tbl_TrnPayrollPosting

        ' The filter matches on payroll_month alone. For example, parent "3" keeps every loaded
        ' row where payroll_month='3'.
        tbl_TrnPayrollPosting.DefaultView.RowFilter = "payroll_month='" & parent & "' "
        dv = tbl_TrnPayrollPosting.DefaultView


        For i As Integer = 0 To dv.Count - 1


            nodeLevel = level + 1
            dr = dv(i).Row
            Call uiTrnMaster_Project_NodeLoad(dr, nodeLevel)
            Me.DgvMstProject.Rows(row).Height = 30
            ' SetColorGroup reads column 5, which NodeLoad has just filled. It therefore has to
            ' run after NodeLoad and before row advances.
            Call SetColorGroup(row)

            row = row + 1
            DgvMstProject.Tree.Show(nodeLevel)
        Next

        Return True
    End Function

    ''' <summary>
    ''' Inserts a department node at row and copies year, month, department id and name, and
    ''' isposted into columns 7, 8, 3, 4 and 5. format_DgvTree gives columns 3, 7 and 8 a width of
    ''' 0. The function has no Return, so its result is False.
    ''' </summary>
    Public Function uiTrnMaster_Project_NodeLoad(ByVal drow As DataRow, ByVal level As Integer) As Boolean
        DgvMstProject.Rows.InsertNode(row, level)
        DgvMstProject(row, 7) = drow("payroll_year")
        DgvMstProject(row, 8) = drow("payroll_month")
        DgvMstProject(row, 3) = drow("department_id")
        DgvMstProject(row, 4) = drow("department_name")
        DgvMstProject(row, 5) = drow("isposted")

    End Function

    ''' <summary>
    ''' Inserts a year node at row, with the year in column 1.
    ''' </summary>
    Public Function uiTrnMaster_Project_NodeLoadYear(ByVal drow As DataRow, ByVal level As Integer) As Boolean
        DgvMstProject.Rows.InsertNode(row, level)
        DgvMstProject(row, 1) = drow("payrollclosing_year")

    End Function
    ''' <summary>
    ''' Month nodes reuse columns 3 and 4 for the year and the closed flag. In department nodes,
    ''' those same columns hold the department id and name.
    ''' </summary>
    Public Function uiTrnMaster_Project_NodeLoadMonth(ByVal drow As DataRow, ByVal level As Integer) As Boolean
        DgvMstProject.Rows.InsertNode(row, level)
        DgvMstProject(row, 2) = drow("payrollclosing_month")
        DgvMstProject(row, 3) = drow("payrollclosing_year")
        DgvMstProject(row, 4) = drow("payrollclosing_isclosed")


    End Function
    ''' <summary>
    ''' Builds a filter string by starting from List_Criteria and adding one parenthesised clause
    ''' for each ticked filter, joined with AND. For example, ticking office 5 and department 7
    ''' gives " (office clause) AND  (department clause) ". The filter is then used to refill
    ''' tbl_TrnPayrollPosting.
    ''' </summary>
    Private Function uiTrnPayrollPosting_Retrieve_() As Boolean
        Dim Temp_Criteria As String = vbEmptyStr
        Dim Temp_txtSearch As New TextBox
        Dim Temp_chooseCategory As String
        Dim Temp_ComboSearch As String = vbEmptyStr
        Dim IsValid As Boolean
        Dim ex As Exception
        Dim criteria As String

        Temp_chooseCategory = CType(Me.cboCategories.SelectedItem, String)
        criteria = vbEmptyStr


        Temp_Criteria = Me.List_Criteria

        If Me.chkCategories.Checked = True Then
            ' Only the category named in cboCategories adds a clause. Any other value leaves the
            ' criteria unchanged.
            If Temp_chooseCategory = "ID" Then
                Temp_ComboSearch = clsUtil.RefParser("master_employee.employee_id", Me.txtSearch)

                If Temp_Criteria = "" Then
                    Temp_Criteria = " (" & Temp_ComboSearch & ") "
                Else
                    Temp_Criteria = Temp_Criteria & " AND  (" & Temp_ComboSearch & ") "
                End If
            End If

            If Temp_chooseCategory = "NIK" Then
                Temp_ComboSearch = clsUtil.RefParser("master_employee.employee_personalid", Me.txtSearch)
                If Temp_Criteria = "" Then
                    Temp_Criteria = " (" & Temp_ComboSearch & ") "
                Else
                    Temp_Criteria = Temp_Criteria & " AND  (" & Temp_ComboSearch & ") "
                End If
            End If

            If Temp_chooseCategory = "NAME" Then
                ' Names use RefParserLike, while ID and NIK use RefParser, so names are matched by
                ' pattern rather than exactly.
                Temp_ComboSearch = clsUtil.RefParserLike("master_employee.employee_name", Me.txtSearch)
                If Temp_Criteria = "" Then
                    Temp_Criteria = " (" & Temp_ComboSearch & ") "
                Else
                    Temp_Criteria = Temp_Criteria & " AND  (" & Temp_ComboSearch & ") "
                End If
            End If

         
        End If

        If Me.chkOffice.Checked = True Then
            ' A combo value of "0" is passed through as "0". A scratch TextBox carries the value
            ' because RefParser takes a TextBox rather than a string.
            If Me.cboOffice.SelectedValue = "0" Then
                Temp_txtSearch.Text = "0"
            Else
                Temp_txtSearch.Text = Me.cboOffice.SelectedValue
            End If
            Temp_ComboSearch = clsUtil.RefParser("master_employee.office_id", Temp_txtSearch)
            If Temp_Criteria = "" Then
                Temp_Criteria = " (" & Temp_ComboSearch & ") "
            Else
                Temp_Criteria = Temp_Criteria & " AND  (" & Temp_ComboSearch & ") "
            End If
        End If

        If Me.chkDivision.Checked = True Then
            If Me.cboDivision.SelectedValue = "0" Then
                Temp_txtSearch.Text = "0"
            Else
                Temp_txtSearch.Text = Me.cboDivision.SelectedValue
            End If
            Temp_ComboSearch = clsUtil.RefParser("master_employee.division_id", Temp_txtSearch)
            If Temp_Criteria = "" Then
                Temp_Criteria = " (" & Temp_ComboSearch & ") "
            Else
                Temp_Criteria = Temp_Criteria & " AND  (" & Temp_ComboSearch & ") "
            End If
        End If

        If Me.chkDepartment.Checked = True Then
            If Me.cboDepartment.SelectedValue = "0" Then
                Temp_txtSearch.Text = "0"
            Else
                Temp_txtSearch.Text = Me.cboDepartment.SelectedValue
            End If
            Temp_ComboSearch = clsUtil.RefParser("master_employee.department_id", Temp_txtSearch)
            If Temp_Criteria = "" Then
                Temp_Criteria = " (" & Temp_ComboSearch & ") "
            Else
                Temp_Criteria = Temp_Criteria & " AND  (" & Temp_ComboSearch & ") "
            End If
        End If

        If Me.chkUnit.Checked = True Then
            If Me.cboUnit.SelectedValue = "0" Then
                Temp_txtSearch.Text = "0"
            Else
                Temp_txtSearch.Text = Me.cboUnit.SelectedValue
            End If
            Temp_ComboSearch = clsUtil.RefParser("master_employee.unit_id", Temp_txtSearch)
            If Temp_Criteria = "" Then
                Temp_Criteria = " (" & Temp_ComboSearch & ") "
            Else
                Temp_Criteria = Temp_Criteria & " AND  (" & Temp_ComboSearch & ") "
            End If
        End If

        If Me.chkAdvSearch.Checked = True Then
            ' Blank advanced text is skipped. Any other text is inserted into the criteria exactly
            ' as typed, padded with spaces.
            If Trim(Me.txtAdvSearch.Text) <> "" Then
                Temp_ComboSearch = " " & Me.txtAdvSearch.Text & " "
                If Temp_Criteria = "" Then
                    Temp_Criteria = " (" & Temp_ComboSearch & ") "
                Else
                    Temp_Criteria = Temp_Criteria & " AND  (" & Temp_ComboSearch & ") "
                End If
            End If
        End If


        criteria = Temp_Criteria

        ' The table is cleared before the fill, so the new results replace earlier ones instead of
        ' adding to them.
        Me.tbl_TrnPayrollPosting.Clear()
        Try

            ' Any exception from the fill is shown in a message box and does not reach the caller.
            Call DataFill(Me.tbl_TrnPayrollPosting, "empMstEmployee_EmployeeShift", criteria, _company)

        Catch ex

            MsgBox(ex.Message)
        End Try

        Return IsValid
    End Function
    ''' <summary>
    ''' Ends pending edits on the header and detail tables and collects their changes. New detail
    ''' rows are stamped with the year and month of the first header row, and the detail changes are
    ''' packed into a DataSet. FormBeforeSave and FormAfterSave frame the attempt, with the wait
    ''' cursor shown in between.
    ''' </summary>
    Private Function uiTrnPayrollPosting_Save() As Boolean

        Dim tbl_header As System.Data.DataTable
        Dim tbl_detail As System.Data.DataTable

        Dim dsTable As System.Data.DataSet

        Dim success As Boolean

        Dim val As Object = New Object
        Dim val2 As Object = New Object

        Dim x As Integer = 0
        Dim _result As FormSaveResult
        dsTable = New DataSet
        Cursor = Cursors.WaitCursor

        RaiseEvent FormBeforeSave(val)
        ' Pending binding edits are committed first so that GetChanges includes values still being
        ' edited.
        Me.BindingContext(tbl_TrnPayrollPosting_Temp).EndCurrentEdit()
        tbl_header = tbl_TrnPayrollPosting_Temp.GetChanges()

        Me.DgvTrnPayrollPostingDetil.EndEdit()
        Me.BindingContext(tbl_TrnPayrollPostingDetil).EndCurrentEdit()
        tbl_detail = tbl_TrnPayrollPostingDetil.GetChanges()

        ' Changes in either table lead to the save path. If neither table has changes, the result
        ' is Nochanges and a message says so.
        If Not tbl_header Is Nothing Or Not tbl_detail Is Nothing Then

            Try

                Dim stat As DataRowState

                ' This requires the header table to have at least one row. Row 0 supplies the
                ' state, year and month.
                stat = tbl_TrnPayrollPosting_Temp.Rows(0).RowState
                val2 = tbl_TrnPayrollPosting_Temp.Rows(0).Item("Payroll_year")
                val = tbl_TrnPayrollPosting_Temp.Rows(0).Item("Payroll_month")

                If Not tbl_detail Is Nothing Then
                    For x = 0 To tbl_TrnPayrollPostingDetil.Rows.Count - 1
                        If tbl_TrnPayrollPostingDetil.Rows(x).RowState = DataRowState.Added Then

                            tbl_TrnPayrollPostingDetil.Rows(x).Item("Payroll_year") = val2
                            tbl_TrnPayrollPostingDetil.Rows(x).Item("Payroll_month") = val

                        End If
                    Next

                    ' GetChanges is called again after the stamping so the copy includes the year
                    ' and month just written.
                    tbl_detail = tbl_TrnPayrollPostingDetil.GetChanges()
                    dsTable.Tables.Add(tbl_detail)
                    ' The table is renamed so it can be found by name inside dsTable.
                    dsTable.Tables(dsTable.Tables.Count - 1).TableName = "tbl_TrnPayrollPostingdetil_Temp"
                End If

                If Not success Then Throw New Exception("Cannot Save Data")

                _result = FormSaveResult.SaveSuccess
                MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                _result = FormSaveResult.SaveError
                MessageBox.Show("Data Cannot Be Saved" & vbCrLf _
                                & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally

            End Try
        Else
            _result = FormSaveResult.Nochanges
            MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        ' FormAfterSave is raised on every path with val and the result. On the no-changes path,
        ' val is still the blank Object created at the start.
        RaiseEvent FormAfterSave(val, _result)
        Cursor = Cursors.Arrow

    End Function

End Class
