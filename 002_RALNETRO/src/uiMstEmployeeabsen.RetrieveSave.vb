Imports RALNETRO.clsUtil
Partial Public Class uiMstEmployeeabsen
    Inherits uiBase

    ''' <summary>
    ''' Caption for the message boxes shown by the save path.
    ''' </summary>
    Private Const mUiName As String = "Master Employee Absen"


    ''' <summary>
    ''' Binds each header control's Text to one column of tbl_MstEmployee_Temp, so these controls
    ''' read and write the current row through BindingContext(tbl_MstEmployee_Temp), and the
    ''' EndCurrentEdit calls in the save path commit what they hold. A control accepts only one
    ''' binding per property, so calling this a second time on the same controls throws when a
    ''' binding is added.
    ''' </summary>
    Private Function BindingStart() As Boolean
        obj_Employee_id.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_id"))
        obj_Employee_name.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_name"))
        obj_Employee_personalid.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_personalid"))
        obj_Employee_entrydate.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_entrydate"))
        obj_Employee_gender.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_gender"))
        obj_Employee_religion.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_religion"))
        obj_Employee_maritalstatus.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_maritalstatus"))
        obj_Employee_bloodtype.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_bloodtype"))
        obj_Employee_citizenship.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_citizenship"))
        ' Formatting is on with the pattern "#,##0.00", so 1234.5 is shown as "1,234.50". A DBNull
        ' value shows the null value 0. OnPropertyChanged writes the text back to the row on every
        ' change, not only when focus leaves the control.
        obj_Employee_height.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_height", True, DataSourceUpdateMode.OnPropertyChanged, 0, "#,##0.00"))
        obj_Employee_weight.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_weight", True, DataSourceUpdateMode.OnPropertyChanged, 0, "#,##0.00"))
        obj_Employee_jamsostek.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_jamsostek"))
        obj_Employee_address1.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_address1"))
        obj_Employee_address2.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_address2"))
        obj_Employee_notelp1.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_notelp1"))
        obj_Employee_notelp2.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_notelp2"))
        obj_Employee_npwp.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_npwp"))
        obj_Division_id.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "division_id"))
        obj_Department_id.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "department_id"))
        obj_Unit_id.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "unit_id"))
        obj_Grade_id.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "grade_id"))
        obj_Race_id.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "race_id"))
        obj_Employee_photo.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_photo"))
        obj_Position_id.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "position_id"))
        obj_Employee_deleted.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_deleted"))
        obj_Employeetype_id.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employeetype_id"))
        obj_Employeetypedetail_id.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employeetypedetail_id"))
        obj_Ptkp_id.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "ptkp_id"))
        obj_Office_id.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "office_id"))
        obj_Company_id.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "company_id"))
        obj_Employee_jamsostekflag.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_jamsostekflag"))
        obj_Employee_createdate.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_createdate"))
        obj_Employee_modifyby.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_modifyby"))
        obj_Employee_modifydate.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_modifydate"))
        obj_Employee_createby.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_createby"))
        Return True
    End Function
    ''' <summary>
    ''' Starts a blank record. It empties the header table, replaces the detail table with a fresh
    ''' one and rebinds the grid to it. It then adds one empty header row and records both table
    ''' sizes as the baseline for change detection.
    ''' </summary>
    Private Function uiMstAbsen_NewData() As Boolean
        RaiseEvent FormBeforeNew()

        tbl_MstEmployee_Temp.Clear()
        tbl_MstAbsen.Clear()
        tbl_MstAbsen = clsDataset.CreateTblMstAbsen()
        ' New detail rows start with employee_personalid 0. The save path overwrites this with the
        ' master's employee_id on rows that are still in the Added state.
        tbl_MstAbsen.Columns("employee_personalid").DefaultValue = 0
        DgvMstabsen.DataSource = tbl_MstAbsen
        ' Pending header edits are committed before AddNew, so the row being left keeps its
        ' values.
        Me.BindingContext(tbl_MstEmployee_Temp).EndCurrentEdit()
        Try
            BindingContext(tbl_MstEmployee_Temp).AddNew()
            Me.BindingContext(tbl_MstEmployee_Temp).EndCurrentEdit()
            Me.BindingContext(tbl_MstAbsen).EndCurrentEdit()
            ' These sizes are the baseline that uiMstAbsen_ConfirmSaveBeforeMove compares against.
            ' tbl_MstEmployeetraining_Size holds the size of tbl_MstAbsen.
            tbl_MstEmployee_Temp_Size = GetDataTableSize(tbl_MstEmployee_Temp)
            tbl_MstEmployeetraining_Size = GetDataTableSize(tbl_MstAbsen)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Builds one filter string and fetches a single page of employees into tbl_MstEmployee. The
    ''' string starts from List_Criteria and each checked filter adds a parenthesised term joined by
    ''' AND. It then reads the total count from the first row and works out the page count.
    ''' </summary>
    Private Function uiMstAbsen_Retrieve() As Boolean

        Dim _vcab As String = ""
        Dim startRowIndex As Integer = 0
        Dim TotalRows As Integer
        Dim categoryname As String
        Dim criteria_ As String = ""
        Dim Where_ As String = ""
        Dim tb_temp As New TextBox()

        categoryname = CType(cboCategories.SelectedItem, String)
        _vcab = Where_ 'batal
        Try
            ' The page size is fixed at 20 through the bnrow box, so Page > 0 always holds below.
            bnrow.Text = 20 'jumlah data yang ingin ditampilkan dalam siklus masing-masing retriving
            Page = bnrow.Text

            If Page > 0 Then

                Where_ = List_Criteria

                If chkCategories.Checked Then
                    ' Only the branch that matches the selected category runs. ID and NIK go
                    ' through RefParser, while NAME goes through RefParserLike.
                    If categoryname = "ID" Then
                        criteria_ = RefParser("employee_id", txtSearch)
                        ' The first term stands alone and each later term is prefixed with AND.
                        ' With an empty List_Criteria and both office and division checked, the
                        ' result is " (office term)  AND  (division term) ".
                        If Where_ = "" Then Where_ = " (" & criteria_ & ") " Else Where_ = Where_ & " AND  (" & criteria_ & ") "
                    End If
                    If categoryname = "NIK" Then
                        criteria_ = RefParser("employee_personalid", txtSearch)
                        If Where_ = "" Then Where_ = " (" & criteria_ & ") " Else Where_ = Where_ & " AND  (" & criteria_ & ") "
                    End If
                    If categoryname = "NAME" Then
                        criteria_ = RefParserLike("employee_name", txtSearch)
                        If Where_ = "" Then Where_ = " (" & criteria_ & ") " Else Where_ = Where_ & " AND  (" & criteria_ & ") "
                    End If
                End If

                If chkOffice.Checked Then
                    ' tb_temp carries the combo value to RefParser in the same place where
                    ' txtSearch is passed above. It is reused by each of the filters that follow.
                    If cboOffice.SelectedValue = "0" Then
                        tb_temp.Text = "0"
                    Else
                        tb_temp.Text = cboOffice.SelectedValue
                    End If
                    criteria_ = RefParser("office_id", tb_temp)
                    If Where_ = "" Then Where_ = " (" & criteria_ & ") " Else Where_ = Where_ & " AND  (" & criteria_ & ") "
                End If

                If chkDivision.Checked Then
                    If cboDivision.SelectedValue = "0" Then
                        tb_temp.Text = "0"
                    Else
                        tb_temp.Text = cboDivision.SelectedValue
                    End If
                    criteria_ = RefParser("division_id", tb_temp)
                    If Where_ = "" Then Where_ = " (" & criteria_ & ") " Else Where_ = Where_ & " AND  (" & criteria_ & ") "
                End If

                If chkDepartment.Checked Then
                    If cboDepartment.SelectedValue = "0" Then
                        tb_temp.Text = "0"
                    Else
                        tb_temp.Text = cboDepartment.SelectedValue
                    End If
                    criteria_ = RefParser("department_id", tb_temp)
                    If Where_ = "" Then Where_ = " (" & criteria_ & ") " Else Where_ = Where_ & " AND  (" & criteria_ & ") "
                End If

                If chkUnit.Checked Then
                    If cboUnit.SelectedValue = "0" Then
                        tb_temp.Text = "0"
                    Else
                        tb_temp.Text = cboUnit.SelectedValue
                    End If
                    criteria_ = RefParser("unit_id", tb_temp)
                    If Where_ = "" Then Where_ = " (" & criteria_ & ") " Else Where_ = Where_ & " AND  (" & criteria_ & ") "
                End If

                ' The advanced text is added verbatim as a raw condition, and only when it is not
                ' blank.
                If chkAdvSearch.Checked Then
                    If Trim(txtAdvSearch.Text) <> "" Then
                        criteria_ = " " & txtAdvSearch.Text & " "
                        If Where_ = "" Then Where_ = " (" & criteria_ & ") " Else Where_ = Where_ & " AND  (" & criteria_ & ") "
                    End If
                End If

                _vcab = Where_

                ' bnpage.Text gives the page number and Page gives the rows per page.
                DataFillPage(tbl_MstEmployee, "empMstEmployee_SelectWS", _vcab, bnpage.Text, Page, _CHANNEL)
                If (tbl_MstEmployee.Rows.Count > 0) Then
                    ' Every returned row carries the overall count in its "rows" column. With no
                    ' rows, TotalRows stays 0.
                    TotalRows = tbl_MstEmployee.Rows(0).Item("rows")
                End If
                DgvMstEmployee.DataSource = tbl_MstEmployee
                ' Page count is the ceiling of TotalRows / Page. For 45 rows: 45 Mod 20 = 5 > 0,
                ' so Floor(2.25) + 1 = 3. For 40 rows: 40 / 20 = 2. For 0 rows the result is 0.
                bntotalPages.Text = IIf(TotalRows Mod Page > 0, Math.Floor(TotalRows / Page) + 1, TotalRows / Page)
                FormatToolbarList()
            End If
        Catch ex As Exception
            ' The error is shown and False is returned. The success path has no Return, so it also
            ' yields the Boolean default False.
            MsgBox(ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Builds the same filters as uiMstAbsen_Retrieve but with columns prefixed by master_employee.
    ''' It fetches every match in one call, with no paging, through the
    ''' "empMstEmployee_Employeetraining" source and _company.
    ''' </summary>
    Private Function uiMstAbsen_Retrieve_() As Boolean

        Dim categoryname As String
        Dim _vcab As String = ""
        Dim criteria_ As String = ""
        Dim Where_ As String = ""
        Dim tb_temp As New TextBox()

        categoryname = CType(cboCategories.SelectedItem, String)
        Where_ = List_Criteria

        'cari kosong criteria and fill in employee which is located where cboOffice.selectedvalue
        'kosong dengan adanya "0" pada tb_temp

        If chkCategories.Checked Then
            If categoryname = "ID" Then
                criteria_ = RefParser("master_employee.employee_id", txtSearch)
                If Where_ = "" Then Where_ = " (" & criteria_ & ") " Else Where_ = Where_ & " AND  (" & criteria_ & ") "
            End If
            If categoryname = "NIK" Then
                criteria_ = RefParser("master_employee.employee_personalid", txtSearch)
                If Where_ = "" Then Where_ = " (" & criteria_ & ") " Else Where_ = Where_ & " AND  (" & criteria_ & ") "
            End If
            If categoryname = "NAME" Then
                criteria_ = RefParserLike("master_employee.employee_name", txtSearch)
                If Where_ = "" Then Where_ = " (" & criteria_ & ") " Else Where_ = Where_ & " AND  (" & criteria_ & ") "
            End If
        End If

        If chkOffice.Checked Then
            If cboOffice.SelectedValue = "0" Then
                tb_temp.Text = "0"
            Else
                tb_temp.Text = cboOffice.SelectedValue
            End If
            criteria_ = RefParser("master_employee.office_id", tb_temp)
            If Where_ = "" Then Where_ = " (" & criteria_ & ") " Else Where_ = Where_ & " AND  (" & criteria_ & ") "
        End If

        If chkDivision.Checked Then
            If cboDivision.SelectedValue = "0" Then
                tb_temp.Text = "0"
            Else
                tb_temp.Text = cboDivision.SelectedValue
            End If
            criteria_ = RefParser("master_employee.division_id", tb_temp)
            If Where_ = "" Then Where_ = " (" & criteria_ & ") " Else Where_ = Where_ & " AND  (" & criteria_ & ") "
        End If

        If chkDepartment.Checked Then
            If cboDepartment.SelectedValue = "0" Then
                tb_temp.Text = "0"
            Else
                tb_temp.Text = cboDepartment.SelectedValue
            End If
            criteria_ = RefParser("master_employee.department_id", tb_temp)
            If Where_ = "" Then Where_ = " (" & criteria_ & ") " Else Where_ = Where_ & " AND  (" & criteria_ & ") "
        End If

        If chkUnit.Checked Then
            If cboUnit.SelectedValue = "0" Then
                tb_temp.Text = "0"
            Else
                tb_temp.Text = cboUnit.SelectedValue
            End If
            criteria_ = RefParser("master_employee.unit_id", tb_temp)
            If Where_ = "" Then Where_ = " (" & criteria_ & ") " Else Where_ = Where_ & " AND  (" & criteria_ & ") "
        End If

        If chkAdvSearch.Checked Then
            If Trim(txtAdvSearch.Text) <> "" Then
                criteria_ = " " & txtAdvSearch.Text & " "
                If Where_ = "" Then Where_ = " (" & criteria_ & ") " Else Where_ = Where_ & " AND  (" & criteria_ & ") "
            End If
        End If

        _vcab = Where_

        ' The table is cleared before the fill, so a failed fill leaves it empty rather than
        ' stale.
        tbl_MstEmployee.Clear() 'Add atau ambil dari DB
        Try
            DataFill(tbl_MstEmployee, "empMstEmployee_Employeetraining", _vcab, _company)
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Saves through the web service. It commits pending edits, then proceeds only if either table
    ''' has changes. It stamps added detail rows with the master's employee_id and sends only the
    ''' detail changes, together with that key and UserName. FormAfterSave reports the outcome as
    ''' SaveSuccess, SaveError or Nochanges.
    ''' </summary>
    Private Function uiMstAbsen_Save() As Boolean

        Dim whereCondition As Object = New Object()
        Dim KeyValue As Object = New Object()
        Dim j As Integer = 0
        Dim ds As New DataSet()
        Me.Cursor = Cursors.WaitCursor
        Dim SaveResult As FormSaveResult

        ' Raised while whereCondition is still a plain placeholder object. It is taken from the
        ' header row only further down.
        RaiseEvent FormBeforeSave(whereCondition)

        Me.BindingContext(tbl_MstEmployee_Temp).EndCurrentEdit()
        Dim dtMstEmployee_Temp As DataTable = tbl_MstEmployee_Temp.GetChanges()

        ' EndEdit pushes an in-progress grid cell into the row before EndCurrentEdit and
        ' GetChanges run, otherwise the last typed value would be missed.
        Me.DgvMstabsen.EndEdit()
        Me.BindingContext(tbl_MstAbsen).EndCurrentEdit()


        Dim dttbl_MstabsenTemp As DataTable = tbl_MstAbsen.GetChanges()


        ' GetChanges returns Nothing for a table with no added, modified or deleted rows, so this
        ' passes when either table has changes.
        If (Not (dtMstEmployee_Temp) Is Nothing) Or (Not (dttbl_MstabsenTemp) Is Nothing) Then

            Try
                Dim state As DataRowState
                ' The header is the first row of the temp table. If that table is empty this
                ' throws and takes the SaveError path.
                state = tbl_MstEmployee_Temp.Rows(0).RowState
                whereCondition = tbl_MstEmployee_Temp.Rows(0)("employee_id")
                KeyValue = tbl_MstEmployee_Temp.Rows(0)("employee_id")


                If Not (dttbl_MstabsenTemp Is Nothing) Then
                    For j = 0 To tbl_MstAbsen.Rows.Count - 1
                        If tbl_MstAbsen.Rows(j).RowState = DataRowState.Added Then
                            ' The link key goes into employee_personalid and replaces the default
                            ' 0 set when the record was started.
                            tbl_MstAbsen.Rows(j)("employee_personalid") = KeyValue
                        End If
                    Next
                    ' GetChanges is taken again because the earlier copy was made before the
                    ' stamping and lacks the key.
                    dttbl_MstabsenTemp = tbl_MstAbsen.GetChanges()
                    ds.Tables.Add(dttbl_MstabsenTemp)

                    ' The service receives the detail changes under the table name
                    ' "tbl_MstAbsen_Temp".
                    ds.Tables(ds.Tables.Count - 1).TableName = "tbl_MstAbsen_Temp"
                End If


                '------------------------------------------------------------------

                Dim ws As Boolean = wsDataset.uiMstAbsen_Save(ds, KeyValue, UserName)
                ' A False reply becomes an exception, so it shares the error message and the
                ' SaveError result.
                If ws = False Then Throw New Exception("Cannot Save Data")
                ' Only the detail table is accepted, and only after the service succeeds.
                ' tbl_MstEmployee_Temp keeps its pending state, so later GetChanges calls still
                ' see it.
                tbl_MstAbsen.AcceptChanges()
                SaveResult = FormSaveResult.SaveSuccess
                MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Catch ex As Exception
                SaveResult = FormSaveResult.SaveError
                MessageBox.Show("Data Cannot Be Saved" & vbCrLf & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
            End Try
        Else
            ' With nothing changed, nothing is sent and the user is told all changes are saved.
            SaveResult = FormSaveResult.Nochanges
            MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        ' Raised for every outcome, including no changes, with employee_id when the header row was
        ' read and the placeholder otherwise.
        RaiseEvent FormAfterSave(whereCondition, SaveResult)
        Me.Cursor = Cursors.Arrow
    End Function
End Class
