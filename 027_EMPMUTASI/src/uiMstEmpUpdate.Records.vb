Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Math
Imports Microsoft.Reporting.WinForms.ReportViewer
Imports System.Windows.Forms.DataGrid
Imports System.ComponentModel

Partial Public Class uiMstEmpUpdate

    Inherits uiBase

#Region "Form Utility"

    ''' <summary>
    ''' Clears every binding made by BindingStart, so it must run before BindingStart binds the same
    ''' controls again; WinForms throws if a second binding targets a property that is already
    ''' bound. It always returns True.
    ''' </summary>
    Private Function BindingStop() As Boolean

        obj_Employee_id.DataBindings.Clear()
        obj_Employee_name.DataBindings.Clear()
        obj_Employee_personalid.DataBindings.Clear()
        obj_Employee_entrydate.DataBindings.Clear()
        obj_Employee_outdate.DataBindings.Clear()
        obj_Employee_jamsostek.DataBindings.Clear()
        obj_employee_fingerid.DataBindings.Clear()
        obj_Employee_Idno.DataBindings.Clear()
        obj_Employee_npwp.DataBindings.Clear()
        obj_Division_id.DataBindings.Clear()
        obj_Department_id.DataBindings.Clear()
        obj_Unit_id.DataBindings.Clear()
        obj_Grade_id.DataBindings.Clear()
        obj_Employee_photo.DataBindings.Clear()
        obj_Position_id.DataBindings.Clear()
        obj_Employee_deleted.DataBindings.Clear()
        obj_employeetype_id.DataBindings.Clear()
        obj_employeetypedetail_id.DataBindings.Clear()
        obj_Ptkp_id.DataBindings.Clear()
        obj_Office_id.DataBindings.Clear()
        obj_Company_id.DataBindings.Clear()
        obj_Employee_jamsostekflag.DataBindings.Clear()
        obj_employee_CostCenter.DataBindings.Clear()
        obj_employee_createdate.DataBindings.Clear()
        obj_employee_modifyby.DataBindings.Clear()
        obj_employee_modifydate.DataBindings.Clear()
        obj_employee_createby.DataBindings.Clear()
        obj_email.DataBindings.Clear()
        obj_definitif.DataBindings.Clear()
        obj_serviceno.DataBindings.Clear()
        obj_Employee_bpjsflag.DataBindings.Clear()
        obj_bpjskesehatan_no.DataBindings.Clear()
        obj_sk_no.DataBindings.Clear()
        obj_struktur_date.DataBindings.Clear()

        Return True

    End Function

    ''' <summary>
    ''' Binds each form control to one column of tbl_MstEmployee_Temp: text boxes through Text,
    ''' combo boxes through SelectedValue and check boxes through Checked. The combos show the right
    ''' item only when their lists hold the stored id. The method always returns True, and the usual
    ''' order is BindingStop first, then this.
    ''' </summary>
    Private Function BindingStart() As Boolean

        obj_Employee_id.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_id"))
        obj_Employee_name.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_name"))
        obj_Employee_personalid.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_personalid"))
        obj_Employee_entrydate.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_entrydate"))
        obj_Employee_outdate.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_outdate"))
        obj_Employee_jamsostek.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_jamsostek"))
        obj_employee_fingerid.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_fingerid"))
        obj_Employee_Idno.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_idno"))
        obj_Employee_npwp.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_npwp"))
        obj_Division_id.DataBindings.Add(New Binding("SelectedValue", tbl_MstEmployee_Temp, "division_id"))
        obj_Department_id.DataBindings.Add(New Binding("SelectedValue", tbl_MstEmployee_Temp, "department_id"))
        obj_Unit_id.DataBindings.Add(New Binding("SelectedValue", tbl_MstEmployee_Temp, "unit_id"))
        obj_Grade_id.DataBindings.Add(New Binding("SelectedValue", tbl_MstEmployee_Temp, "grade_id"))
        obj_Employee_photo.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_photo"))
        obj_Position_id.DataBindings.Add(New Binding("SelectedValue", tbl_MstEmployee_Temp, "position_id"))
        obj_Employee_deleted.DataBindings.Add(New Binding("Checked", tbl_MstEmployee_Temp, "employee_deleted"))
        obj_employeetype_id.DataBindings.Add(New Binding("SelectedValue", tbl_MstEmployee_Temp, "employeetype_id"))
        obj_employeetypedetail_id.DataBindings.Add(New Binding("SelectedValue", tbl_MstEmployee_Temp, "employeetypedetail_id"))
        obj_Ptkp_id.DataBindings.Add(New Binding("SelectedValue", tbl_MstEmployee_Temp, "ptkp_id"))
        obj_Office_id.DataBindings.Add(New Binding("SelectedValue", tbl_MstEmployee_Temp, "office_id"))
        obj_Company_id.DataBindings.Add(New Binding("SelectedValue", tbl_MstEmployee_Temp, "company_id"))
        obj_Employee_jamsostekflag.DataBindings.Add(New Binding("Checked", tbl_MstEmployee_Temp, "employee_jamsostekflag"))
        obj_employee_CostCenter.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_costcenter"))
        obj_employee_createdate.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_createdate"))
        obj_employee_modifyby.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_modifyby"))
        obj_employee_modifydate.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_modifydate"))
        obj_employee_createby.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_createby"))
        obj_definitif.DataBindings.Add(New Binding("Checked", tbl_MstEmployee_Temp, "status_posisi"))
        obj_email.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_mail"))
        obj_serviceno.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "service_no"))
        obj_Employee_bpjsflag.DataBindings.Add(New Binding("Checked", tbl_MstEmployee_Temp, "employee_bpjs"))
        obj_bpjskesehatan_no.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "bpjs_kesehatan_no"))
        obj_sk_no.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_skno"))
        obj_struktur_date.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_mutationdate"))

        Return True

    End Function

    Private Function uiMstEmployee_NewData() As Boolean

        Dim row As DataRow
        ' The picture is cleared first so a new record never shows the photo of the one that was
        ' shown before.
        PictureBox1.Image = Nothing

        Dim objLastCrit As Object = New Object
        Dim bolstatus As Boolean
        Dim objException As Exception

        ' FormBeforeNew is raised before any table is touched, so handlers still see the previous
        ' record.
        RaiseEvent FormBeforeNew()

        ' The header table is emptied before the defaults are set, so the AddNew below leaves it
        ' with exactly one row.
        tbl_MstEmployee_Temp.Clear()
        objFormError.Clear()
        ' Each lookup column defaults to "0", so the new row's combo boxes are bound to "0" and
        ' not to a null.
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

        ' The mutation table is replaced by a fresh one from clsDataset, and the grid is rebound
        ' to it. Rows added later get employee_id 0 until uiMstEmployee_Save stamps the real key
        ' on them.
        tbl_MstEmployeemutation.Clear()
        tbl_MstEmployeemutation = clsDataset.CreateTblMstEmployeemutation
        tbl_MstEmployeemutation.Columns("employee_id").DefaultValue = 0

        DgvMstmutation.DataSource = tbl_MstEmployeemutation

        ' Any edit still pending on the old row is committed before AddNew, so the binding manager
        ' does not carry it over.
        Me.BindingContext(tbl_MstEmployee_Temp).EndCurrentEdit()


        Try

            ' AddNew followed by EndCurrentEdit commits the blank row at once, so the bound
            ' controls and the size taken below both see it.
            Me.BindingContext(tbl_MstEmployee_Temp).AddNew()
            Me.BindingContext(tbl_MstEmployee_Temp).EndCurrentEdit()

            Me.BindingContext(tbl_MstEmployeemutation).EndCurrentEdit()

            ' The table sizes are recorded right after the blank row is created, so they describe
            ' the table as it was when the new record started.
            tbl_MstEmployee_Temp_Size = GetDataTableSize(tbl_MstEmployee_Temp)
            TBL_MstEmployeemutation_Size = GetDataTableSize(tbl_MstEmployeemutation)

        Catch objException

            ' Only the source of the exception is shown. FormAfterNew is still raised after a
            ' failure.
            MessageBox.Show(objException.Source)

        End Try

        RaiseEvent FormAfterNew()

        Return bolstatus
    End Function

    ''' <summary>
    ''' Builds a filter from the search controls, fills tbl_MstEmployee with one page of results and
    ''' works out the total page count. The first, last and refresh buttons call this method after
    ''' they set bnpage.
    ''' </summary>
    Private Function uiMstEmployee_Retrieve() As Boolean
        Dim Criteria As String
        Dim strcompno As String = ""
        Dim Paht2 As String = ""
        Dim Columns As String
        Dim TotData As Integer = 0
        Dim szTemp As System.Windows.Forms.TextBox
        Dim stritem As String
        Dim objException As Exception


        Dim Prompt As String = ""
        Dim critempty As String = ""
        Dim strArg As String
        szTemp = New TextBox
        stritem = cboCategories.SelectedItem
        Criteria = critempty
        ' The grid table is emptied before any check, so an early exit or an error leaves the grid
        ' with no rows.
        tbl_MstEmployee.Clear()
        Try
            ' The page size is read from bnrow. Text that is not numeric throws here, and the
            ' error is shown by the Catch below.
            Page = bnrow.Text

            ' A page size of zero or less ends the method with no fill. That also keeps the
            ' division in the page count below from getting a zero divisor.
            If Page <= 0 Then
                Exit Function
            End If

            ' The filter starts from List_Criteria. Every check box that is ticked then appends
            ' one clause wrapped in parentheses, joined with " AND ". For example, a List_Criteria
            ' of "" with ID and office ticked gives " (idArg) " and then " (idArg)  AND
            ' (officeArg) ".
            critempty = List_Criteria


            ' At most one clause comes from the category search, chosen by the exact item text
            ' "ID", "NIK" or "NAME". Any other item adds nothing.
            If chkCategories.Checked Then
                If stritem = "ID" Then
                    strArg = RefParser("employee_id", txtSearch)
                    If critempty = "" Then
                        critempty = " (" & strArg & ") "
                    Else
                        critempty = critempty & " AND  (" & strArg & ") "
                    End If
                End If
                If stritem = "NIK" Then
                    strArg = RefParser("employee_personalid", txtSearch)
                    If critempty = "" Then
                        critempty = " (" & strArg & ") "
                    Else
                        critempty = critempty & " AND  (" & strArg & ") "
                    End If
                End If
                If stritem = "NAME" Then
                    ' Only the NAME search uses RefParserLike. ID and NIK use RefParser.
                    strArg = RefParserLike("employee_name", txtSearch)
                    If critempty = "" Then
                        critempty = " (" & strArg & ") "
                    Else
                        critempty = critempty & " AND  (" & strArg & ") "
                    End If
                End If
            End If
            ' RefParser takes a text box, so a throwaway TextBox carries the combo's selected
            ' value. The office, division, department and unit filters all reuse this same box.
            If chkOffice.Checked Then
                ' A selected value of "0" puts "0" in the box, and any other value is copied as it
                ' is.
                If cboOffice.SelectedValue = "0" Then
                    szTemp.Text = "0"
                Else
                    szTemp.Text = cboOffice.SelectedValue
                End If

                strArg = RefParser("office_id", szTemp)
                If critempty = "" Then
                    critempty = " (" & strArg & ") "
                Else
                    critempty = critempty & " AND  (" & strArg & ") "
                End If
            End If

            If chkDivision.Checked Then
                If cboDivision.SelectedValue = "0" Then
                    szTemp.Text = "0"
                Else
                    szTemp.Text = cboDivision.SelectedValue
                End If

                strArg = RefParser("division_id", szTemp)
                If critempty = "" Then
                    critempty = " (" & strArg & ") "
                Else
                    critempty = critempty & " AND  (" & strArg & ") "
                End If
            End If

            If chkDepartment.Checked Then
                If cboDepartment.SelectedValue = "0" Then
                    szTemp.Text = "0"
                Else
                    szTemp.Text = cboDepartment.SelectedValue
                End If

                strArg = RefParser("department_id", szTemp)
                If critempty = "" Then
                    critempty = " (" & strArg & ") "
                Else
                    critempty = critempty & " AND  (" & strArg & ") "
                End If
            End If

            If chkUnit.Checked Then
                If cboUnit.SelectedValue = "0" Then
                    szTemp.Text = "0"
                Else
                    szTemp.Text = cboUnit.SelectedValue
                End If

                strArg = RefParser("unit_id", szTemp)
                If critempty = "" Then
                    critempty = " (" & strArg & ") "
                Else
                    critempty = critempty & " AND  (" & strArg & ") "
                End If
            End If

            ' Advanced text is used only when it is not blank after trimming. It is padded with
            ' spaces and added as its own clause.
            If chkAdvSearch.Checked Then
                If Not Trim(txtAdvSearch.Text) = "" Then
                    strArg = " " & txtAdvSearch.Text & " "
                    If critempty = "" Then
                        critempty = " (" & strArg & ") "
                    Else
                        critempty = critempty & " AND  (" & strArg & ") "
                    End If
                End If
            End If

            Criteria = critempty

            ' The current page number comes from bnpage and the page size from bnrow. Both are
            ' read again at call time, so the first and last buttons must set bnpage before
            ' calling.
            DataFillPage(tbl_MstEmployee, "empMstEmployeemutation_SelectWS", Criteria, CInt(bnpage.Text), Page, _CHANNEL)

            ' The total match count is read from the "rows" column of the first returned row. An
            ' empty result leaves TotData at 0, which gives 0 pages.
            If tbl_MstEmployee.Rows.Count > 0 Then
                TotData = CInt(tbl_MstEmployee.Rows(0)("rows"))
            End If

            DgvMstEmployee.DataSource = tbl_MstEmployee
            ' A partial last page adds one page. For example, 25 rows with a page size of 10 gives
            ' 25 Mod 10 = 5, so Floor(2.5) + 1 = 3. For 20 rows it gives 20 / 10 = 2.
            bntotalPages.Text = IIf(TotData Mod Page > 0, Math.Floor(TotData / Page) + 1, (TotData) / Page)

            FormatToolbarList()
        Catch objException

            ' Any failure, from the page-size conversion to the fill itself, is only shown in a
            ' message box. The method returns its default value.
            MsgBox(objException.Message)

        End Try
    End Function

    ''' <summary>
    ''' Builds the same filter as uiMstEmployee_Retrieve but fills the whole matching set through
    ''' DataFill, with _company and no paging. Here the filter is built outside the Try, so an error
    ''' while building it reaches the caller.
    ''' </summary>
    Private Function uiMstEmployee_Retrieve_() As Boolean
        Dim Criteria As String
        Dim strcompno As String = ""
        Dim Paht2 As String = ""
        Dim Columns As String
        Dim szTemp As System.Windows.Forms.TextBox
        Dim stritem As String
        Dim objException As Exception


        Dim Prompt As String = ""
        Dim critempty As String = ""
        Dim strArg As String
        stritem = cboCategories.SelectedItem
        Columns = ""
        szTemp = New System.Windows.Forms.TextBox
        critempty = List_Criteria

        If chkCategories.Checked Then

            If stritem = "ID" Then
                strArg = RefParser("employee_id", txtSearch)
                If critempty = "" Then
                    critempty = " (" & strArg & ") "
                Else
                    critempty = critempty & " AND  (" & strArg & ") "
                End If
            End If
            If stritem = "NIK" Then
                strArg = RefParser("employee_personalid", txtSearch)
                If critempty = "" Then
                    critempty = " (" & strArg & ") "
                Else
                    critempty = critempty & " AND  (" & strArg & ") "
                End If
            End If

            If stritem = "NAME" Then
                strArg = RefParserLike("employee_name", txtSearch)
                If critempty = "" Then
                    critempty = " (" & strArg & ") "
                Else
                    critempty = critempty & " AND  (" & strArg & ") "
                End If
            End If
        End If

        If chkOffice.Checked Then
            If cboOffice.SelectedValue = "0" Then
                szTemp.Text = "0"
            Else
                szTemp.Text = cboOffice.SelectedValue
            End If

            strArg = RefParser("office_id", szTemp)
            If critempty = "" Then
                critempty = " (" & strArg & ") "
            Else
                critempty = critempty & " AND  (" & strArg & ") "
            End If
        End If

        If chkDivision.Checked Then
            If cboDivision.SelectedValue = "0" Then
                szTemp.Text = "0"
            Else
                szTemp.Text = cboDivision.SelectedValue
            End If

            strArg = RefParser("division_id", szTemp)
            If critempty = "" Then
                critempty = " (" & strArg & ") "
            Else
                critempty = critempty & " AND  (" & strArg & ") "
            End If
        End If

        If chkDepartment.Checked Then
            If cboDepartment.SelectedValue = "0" Then
                szTemp.Text = "0"
            Else
                szTemp.Text = cboDepartment.SelectedValue
            End If

            strArg = RefParser("department_id", szTemp)
            If critempty = "" Then
                critempty = " (" & strArg & ") "
            Else
                critempty = critempty & " AND  (" & strArg & ") "
            End If
        End If

        If chkUnit.Checked Then
            If cboUnit.SelectedValue = "0" Then
                szTemp.Text = "0"
            Else
                szTemp.Text = cboUnit.SelectedValue
            End If

            strArg = RefParser("unit_id", szTemp)
            If critempty = "" Then
                critempty = " (" & strArg & ") "
            Else
                critempty = critempty & " AND  (" & strArg & ") "
            End If
        End If

        If chkAdvSearch.Checked Then
            If Not Trim(txtAdvSearch.Text) = "" Then
                strArg = " " & txtAdvSearch.Text & " "
                If critempty = "" Then
                    critempty = " (" & strArg & ") "
                Else
                    critempty = critempty & " AND  (" & strArg & ") "
                End If
            End If
        End If

        Criteria = critempty
        ' The table is cleared only after the filter has been built, just before the fill.
        tbl_MstEmployee.Clear()
        Try
            DataFill(tbl_MstEmployee, "empMstEmployee_Select", Criteria, _company)
        Catch objException
            MsgBox(objException.Message)

        End Try
    End Function

    ''' <summary>
    ''' Collects the pending changes of the header, mutation and contract tables into one DataSet
    ''' and sends it to the web service in a single call. On success it accepts the changes locally,
    ''' so the next save sees none. It returns False only when the save fails, and "no changes"
    ''' counts as success.
    ''' </summary>
    Private Function uiMstEmployee_Save() As Boolean
        Dim bolstatus As Boolean
        Dim objDs As New DataSet
        Dim objDt As DataTable
        Dim objEmployeeMutation As DataTable
        Dim EmployeeContract As DataTable

        Dim KeyValue As Object = New Object
        Dim i As Integer = 0
        Dim objSaveResult As FormSaveResult

        ' The wait cursor is reset at the end on every path, because the Try catches every
        ' exception inside it.
        Me.Cursor = Cursors.WaitCursor

        RaiseEvent FormBeforeSave(KeyValue)

        ' Each grid or binding edit is committed before GetChanges. Without this, a cell still
        ' being edited would be left out of the save.
        Me.BindingContext(tbl_MstEmployee_Temp).EndCurrentEdit()

        ' GetChanges returns Nothing when a table has no added, changed or deleted rows. The test
        ' below relies on that.
        objDt = tbl_MstEmployee_Temp.GetChanges()

        DgvMstmutation.EndEdit()
        Me.BindingContext(tbl_MstEmployeemutation).EndCurrentEdit()
        ' The name differs from tbl_MstEmployeemutation only in case, and Visual Basic treats both
        ' as the same table. The same holds for the contract table.
        objEmployeeMutation = TBL_MstEmployeemutation.GetChanges()

        DgvMstEmployeecontract.EndEdit()
        Me.BindingContext(tbl_MstEmployeecontract).EndCurrentEdit()
        EmployeeContract = TBL_MstEmployeecontract.GetChanges()

        ' The service is called only when at least one of the three tables has changes. Otherwise
        ' the "no changes" branch runs.
        If (Not (objDt Is Nothing) Or Not (objEmployeeMutation Is Nothing) Or Not (EmployeeContract Is Nothing)) Then
            Try
                ' The key is read from the first header row, so the header table must hold a row
                ' even when only the detail tables changed.
                KeyValue = tbl_MstEmployee_Temp.Rows(0)("employee_id")

                If Not (objDt Is Nothing) Then
                    ' Each table sent is renamed so the service can tell the three apart by name.
                    ' After the call, the header copy is looked up again by this same name.
                    objDs.Tables.Add(objDt)
                    objDs.Tables(objDs.Tables.Count - 1).TableName = "tbl_MstEmployee_Temp"
                End If

                If Not (objEmployeeMutation Is Nothing) Then
                    ' Only rows in the Added state are given the header's key. Modified rows keep
                    ' the key they already carry.
                    For i = 0 To TBL_MstEmployeemutation.Rows.Count - 1
                        If TBL_MstEmployeemutation.Rows(i).RowState = DataRowState.Added Then
                            TBL_MstEmployeemutation.Rows(i)("employee_id") = KeyValue
                        End If
                    Next
                    ' GetChanges is taken again after the key is stamped. The copy made earlier
                    ' does not have the new key values.
                    objEmployeeMutation = TBL_MstEmployeemutation.GetChanges()


                    objDs.Tables.Add(objEmployeeMutation)
                    objDs.Tables(objDs.Tables.Count - 1).TableName = "tbl_MstEmployeemutation_Temp"
                End If


                If Not (EmployeeContract Is Nothing) Then
                    For i = 0 To TBL_MstEmployeecontract.Rows.Count - 1
                        If TBL_MstEmployeecontract.Rows(i).RowState = DataRowState.Added Then
                            TBL_MstEmployeecontract.Rows(i)("employee_id") = KeyValue
                        End If
                    Next
                    EmployeeContract = TBL_MstEmployeecontract.GetChanges()


                    objDs.Tables.Add(EmployeeContract)
                    objDs.Tables(objDs.Tables.Count - 1).TableName = "tbl_MstEmployeecontract_Temp"
                End If

                bolstatus = wsDataset.uiMstEmployee_Save(objDs, CStr(KeyValue), UserName, ext)
                ' A False result from the service is turned into an exception, so it goes through
                ' the same error message and SaveError path as a thrown error.
                If Not bolstatus Then
                    Throw New Exception("Cannot Save Data")
                End If

                ' The header table is emptied and then filled from the copy in objDs under the
                ' same name. AcceptChanges then marks its rows as unchanged.
                If (Not (objDt Is Nothing)) Then
                    Me.TBL_MstEmployee_Temp.Clear()
                    Me.TBL_MstEmployee_Temp.Merge(objDs.Tables("tbl_MstEmployee_Temp"))
                    Me.TBL_MstEmployee_Temp.AcceptChanges()
                End If

                ' The detail tables are accepted in place, whether or not they had changes, so a
                ' save that follows right away finds nothing pending.
                TBL_MstEmployeemutation.AcceptChanges()
                TBL_MstEmployeecontract.AcceptChanges()
                objSaveResult = FormSaveResult.SaveSuccess


                If True Then
                    MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)

                    ' The file named in nmfl is uploaded only after a successful save, so the
                    ' upload uses the employee id saved with the record.
                    If Not nmfl = "" Then
                        UploadFile(nmfl)
                    End If

                End If

            Catch ex As Exception
                ' On failure no table is accepted, so the same changes are still pending and will
                ' be sent again on the next save.
                objSaveResult = FormSaveResult.SaveError

                MessageBox.Show("Data Cannot Be Saved" & vbCrLf & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally

            End Try
        Else
            objSaveResult = FormSaveResult.Nochanges

            If True Then
                MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        End If

        ' FormAfterSave and the position refresh run on every path: success, failure and no
        ' changes.
        RaiseEvent FormAfterSave(KeyValue, objSaveResult)

        uiMstEmployee_RefreshPosition()
        Me.Cursor = Cursors.Arrow
        Return objSaveResult <> FormSaveResult.SaveError

    End Function

    ''' <summary>
    ''' Sends the rows selected in the employee grid to PrnEmployeeReport. The preview flag chooses
    ''' between a preview and a direct print.
    ''' </summary>
    Private Function uiMstEmployee_Print(ByVal preview As Boolean) As Boolean
        Dim selectionList As DataGridViewSelectedRowCollection = Nothing
        Dim printDocument As PrnEmployeeReport = New PrnEmployeeReport
        Dim i As Integer
        Dim bolresult As Boolean


        ' With no row selected, a warning message is set and nothing is printed.
        If DgvMstEmployee.SelectedRows.Count <= 0 Then
            WarningMessage = "Belum ada data yang dipilih"

            Exit Function
        End If

        For i = 0 To DgvMstEmployee.SelectedRows.Count - 1
            ' selectionList is set to the grid's whole SelectedRows collection, so Prepare
            ' receives every selected row.
            selectionList = DgvMstEmployee.SelectedRows
        Next


        printDocument.Prepare(Me, selectionList)
        If preview Then
            printDocument.PreviewDocuments()
        Else
            printDocument.PrintDocuments()
        End If

        Return bolresult
    End Function

    ''' <summary>
    ''' Deletes the grid's current employee, and then its detail rows, only after the user confirms.
    ''' The before and after delete events are raised whether or not anything was deleted.
    ''' </summary>
    Private Function uiMstEmployee_Delete() As Boolean

        Dim rowIndex As Integer

        Dim KeyValue As Object = New Object
        Me.Cursor = Cursors.WaitCursor
        Dim bolstatus As Boolean

        RaiseEvent FormBeforeDelete(KeyValue)

        Me.Cursor = Cursors.WaitCursor

        ' With no current row in the grid, no confirmation is shown and nothing is deleted.
        If Not (DgvMstEmployee.CurrentRow Is Nothing) Then
            Dim szconfirm As String

            szconfirm = MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If szconfirm = vbYes Then
                ' The index is read after the confirmation, so it is the row that is current when
                ' the user answers Yes.
                rowIndex = DgvMstEmployee.CurrentRow.Index

                uiMstEmployee_DeleteRow(rowIndex)

                ' The detail rows are deleted after the header row is removed.
                uiMstEmployee_RowDetilDelete()

            End If

        End If

        RaiseEvent FormAfterDelete(KeyValue)

        Me.Cursor = Cursors.Arrow

        Return bolstatus
    End Function

#End Region
End Class
