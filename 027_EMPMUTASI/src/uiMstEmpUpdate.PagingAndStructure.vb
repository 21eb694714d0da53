' Drives the employee form's pager buttons, sends small files to the web service, and loads
' mutation and contract rows picked in a selection dialog into two grids. Pager clicks write the
' target page number into bnpage and then call uiMstEmployee_Retrieve, so that text box carries
' the page from the click to the retrieval. Load_struktur calls Open_struktur, which prefills
' dlgSelect_Mutation from the form's current fields. It then splits the returned tblComp rows by
' mutation type into the form's mutation and contract tables, converting dialog dates through
' DialogDate. The remaining event handlers here have empty bodies.
Imports System.IO
Partial Public Class uiMstEmpUpdate
    Inherits uiBase


#Region " Windows Form Designer generated code "

#End Region

    Private Sub bnMoveLastItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveLastItem.Click
        ' The button is disabled while the retrieval runs and re-enabled after the Try block,
        ' whether or not the retrieval failed.
        Me.bnMoveLastItem.Enabled = False
        Try
            ' CInt throws if the total-pages text is not numeric. The exception is swallowed by
            ' the empty Catch, so the grid is simply not reloaded.
            Me.bnpage.Text = CInt(Me.bntotalPages.Text)
            Me.uiMstEmployee_Retrieve()
        Catch ex As Exception

        End Try
        Me.bnMoveLastItem.Enabled = True
    End Sub

    Private Sub bnMoveFirstItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveFirstItem.Click
        Me.bnMoveFirstItem.Enabled = False
        Try
            ' Resetting bnpage before retrieving is what makes the retrieval fetch the first page.
            Me.bnpage.Text = 1
            Me.uiMstEmployee_Retrieve()
        Catch ex As Exception

        End Try
        Me.bnMoveFirstItem.Enabled = True
    End Sub

    Private Sub bnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnRefresh.Click

        ' bnpage is left unchanged here, so this reloads whatever page is currently shown.
        Me.uiMstEmployee_Retrieve()
    End Sub

    Public Sub UploadFile(ByVal filename As String)
        Try
            Dim strFileSize As String
            Dim filedata() As Byte
            Dim FileNm As String
            FileNm = Path.GetFileName(filename)
            Dim myFile As New FileInfo(filename)
            Dim sizeInBytes As Long = myFile.Length
            ' VB's / does floating division against a decimal megabyte of 1,000,000 bytes. For
            ' example, 999,999 bytes gives 0.999999 and is uploaded, while exactly 1,000,000 bytes
            ' gives 1.0 and is rejected.
            Dim convertToMByte As Double = Convert.ToDouble(myFile.Length / 1000000)

            If convertToMByte < 1 Then
                Dim fs As New FileStream(filename, FileMode.Open, FileAccess.Read)
                Dim br As New BinaryReader(fs)
                ' The whole file is read in one call. The length fits Int32 because anything of
                ' one million bytes or more has already been turned away.
                filedata = br.ReadBytes(Convert.ToInt32(sizeInBytes))
                br.Close()

                ' The upload is keyed by the bare file name from GetFileName and the employee id
                ' currently shown on the form. The stream stays open until after this call
                ' returns.
                Dim status As String = wsDataset.UploadFile(filedata, FileNm, Me.obj_Employee_id.Text)
                fs.Close()
                fs.Dispose()
                MessageBox.Show("File upload status: " + status, "File Upload")
            Else
                ' Oversized files are dropped silently, with no message to the user.
                Exit Sub
            End If

        Catch ex As Exception
            ' Any failure, from opening the file to the web-service call, ends up here as a
            ' message box.
            MessageBox.Show(ex.Message.ToString(), "Upload Error")
        End Try

    End Sub

#Region " PRIVATE_PROPERTY "
    Private Sub obj_Department_id_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles obj_Department_id.SelectedIndexChanged
    End Sub

    Private Sub obj_Unit_id_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles obj_Unit_id.SelectedIndexChanged
    End Sub
    Private Sub DgvMstEmployeemutation_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs)
    End Sub
    Private Sub DgvMstEmployeemutation_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
    End Sub

    Private Sub DgvMstEmployeemutation_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs)
    End Sub

    Private Sub DgvMstEmployeecontract_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
    End Sub

    Private Sub DgvMstEmployeecontract_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub

    Private Sub cboDivision_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDivision.SelectedIndexChanged
    End Sub

    Private Sub cboOffice_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboOffice.SelectedIndexChanged
    End Sub

    Private Sub obj_directorat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

#End Region

    Public Overridable Function Load_struktur() As Boolean
        Dim Temp_tbl_MstEmployeemutation As New DataTable
        Dim Temp_tbl_MstEmployeecontract As New DataTable
        Dim Temp_Collection As Collection
        Dim row As DataRow
        Dim tbl_emp_mutation As DataTable
        Dim tbl_emp_contract As DataTable
        tbl_emp_mutation = clsDataset.CreateTblMstEmployeemutation()
        tbl_emp_contract = clsDataset.CreateTblMstEmployeecontract()
        Dim row_index As Integer = 1

        Dim obj As Object
        ' Open_struktur returns Nothing when the dialog yields nothing. Otherwise this code
        ' expects a Collection holding a DataTable under the key "tblComp".
        obj = Open_struktur()
        If Not obj Is Nothing Then
            Temp_Collection = obj
            ' A Collection lookup with a missing key throws, and nothing in this method catches
            ' it.
            Temp_tbl_MstEmployeemutation = Temp_Collection("tblComp")
            If tbl_MstEmployeemutation.Rows.Count = 0 Then
            End If

            For i As Integer = 0 To Temp_tbl_MstEmployeemutation.Rows.Count - 1
                ' A null type reads as "" and therefore counts as a mutation. Only rows typed
                ' exactly "Permanent" go to the contract table.
                If clsUtil.IsDbNull(Temp_tbl_MstEmployeemutation.Rows(i).Item("employeemutation_type"), "") <> "Permanent" Then
                    row = tbl_MstEmployeemutation.NewRow()
                    row.Item("employeemutation_type") = clsUtil.IsDbNull(Temp_tbl_MstEmployeemutation.Rows(i).Item("employeemutation_type"), "")
                    row.Item("employeemutation_sk") = clsUtil.IsDbNull(Temp_tbl_MstEmployeemutation.Rows(i).Item("employeemutation_sk"), "")
                    row.Item("office_id") = clsUtil.IsDbNull(Temp_tbl_MstEmployeemutation.Rows(i).Item("office_id"), "")
                    row.Item("division_id") = clsUtil.IsDbNull(Temp_tbl_MstEmployeemutation.Rows(i).Item("division_id"), "")
                    row.Item("department_id") = clsUtil.IsDbNull(Temp_tbl_MstEmployeemutation.Rows(i).Item("department_id"), "")
                    row.Item("unit_id") = clsUtil.IsDbNull(Temp_tbl_MstEmployeemutation.Rows(i).Item("unit_id"), "")
                    row.Item("grade_id") = clsUtil.IsDbNull(Temp_tbl_MstEmployeemutation.Rows(i).Item("grade_id"), "")
                    row.Item("position_id") = clsUtil.IsDbNull(Temp_tbl_MstEmployeemutation.Rows(i).Item("position_id"), "")
                    row.Item("employeemutation_effectivedate") = DialogDate(Temp_tbl_MstEmployeemutation.Rows(i).Item("employeemutation_effectivedate"))
                    row.Item("employeemutation_enddate") = DialogDate(Temp_tbl_MstEmployeemutation.Rows(i).Item("employeemutation_enddate"))
                    row.Item("employeemutation_description") = clsUtil.IsDbNull(Temp_tbl_MstEmployeemutation.Rows(i).Item("employeemutation_description"), "")
                    tbl_MstEmployeemutation.Rows.Add(row)
                    ' The id column is reconfigured on every pass. Rows added after these settings
                    ' are in place receive ids starting at seed 10 and stepping by 10 (10, 20,
                    ' 30).
                    tbl_MstEmployeemutation.Columns("employeemutation_id").DefaultValue = DBNull.Value
                    tbl_MstEmployeemutation.Columns("employeemutation_id").AutoIncrement = True
                    tbl_MstEmployeemutation.Columns("employeemutation_id").AutoIncrementSeed = 10
                    tbl_MstEmployeemutation.Columns("employeemutation_id").AutoIncrementStep = 10
                    ' The grid is rebound after each added row. It ends up showing the form-level
                    ' table, not the local tbl_emp_mutation.
                    DgvMstmutation.DataSource = tbl_MstEmployeemutation
                Else
                    row = tbl_MstEmployeecontract.NewRow()
                    ' A permanent row's mutation SK value is stored as the contract number. Its
                    ' dates are read from the contract columns of the same source row.
                    row.Item("employeecontract_no") = clsUtil.IsDbNull(Temp_tbl_MstEmployeemutation.Rows(i).Item("employeemutation_sk"), "")
                    row.Item("employeetype_id") = clsUtil.IsDbNull(Temp_tbl_MstEmployeemutation.Rows(i).Item("employeetype_id"), "")
                    row.Item("employeetypedetail_id") = clsUtil.IsDbNull(Temp_tbl_MstEmployeemutation.Rows(i).Item("employeetypedetail_id"), "")
                    ' DialogDate throws on text that is not in the dd/MM/yyyy pattern. That
                    ' exception escapes Load_struktur, because this loop is outside any Try.
                    row.Item("employeecontract_startdate") = DialogDate(Temp_tbl_MstEmployeemutation.Rows(i).Item("employeecontract_startdate"))
                    row.Item("employeecontract_enddate") = DialogDate(Temp_tbl_MstEmployeemutation.Rows(i).Item("employeecontract_enddate"))
                    row.Item("employeecontract_description") = clsUtil.IsDbNull(Temp_tbl_MstEmployeemutation.Rows(i).Item("employeecontract_description"), "")
                    tbl_MstEmployeecontract.Rows.Add(row)
                    tbl_MstEmployeecontract.Columns("employeecontract_id").DefaultValue = DBNull.Value
                    tbl_MstEmployeecontract.Columns("employeecontract_id").AutoIncrement = True
                    tbl_MstEmployeecontract.Columns("employeecontract_id").AutoIncrementSeed = 10
                    tbl_MstEmployeecontract.Columns("employeecontract_id").AutoIncrementStep = 10

                    Me.DgvMstEmployeecontract.DataSource = tbl_MstEmployeecontract
                End If

            Next
            Me.tbtnSave.Enabled = True
            Me.tbtnDel.Enabled = False
        Else
            ' The flag records that the dialog was cancelled, so the tables are left as they were.
            bolCancelNewDialog = True

        End If

        Try
            ' Committing any pending edit on both bound tables before measuring them makes the
            ' recorded sizes include that edit.
            Me.BindingContext(tbl_MstEmployeemutation).EndCurrentEdit()
            Me.BindingContext(tbl_MstEmployeecontract).EndCurrentEdit()

            TBL_MstEmployeemutation_Size = clsUtil.GetDataTableSize(tbl_MstEmployeemutation)
            TBL_MstEmployeecontract_Size = clsUtil.GetDataTableSize(tbl_MstEmployeecontract)
        Catch ex As Exception
            MessageBox.Show(ex.Source)
        End Try
        ' These button states are applied on both the loaded path and the cancelled path.
        Me.tbtnRowAdd.Enabled = True
        Me.tbtnSave.Enabled = True
        Me.tbtnDel.Enabled = False

    End Function

    ''' <summary>
    ''' The dialog's date text (its pickers show dd/MM/yyyy) as a date; empty text is no date.
    ''' </summary>
    Private Shared Function DialogDate(ByVal value As Object) As Object
        ' DBNull and Nothing both become "" here, so each returns DBNull.Value rather than a
        ' parsed date.
        Dim text As String = clsUtil.IsDbNull(value, "")
        If text = "" Then Return DBNull.Value
        ' ParseExact with the invariant culture makes the result independent of the machine's
        ' regional date settings.
        Return Date.ParseExact(text, "dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture)
    End Function

    Friend Function Open_struktur()
        Dim dlg As New dlgSelect_Mutation
        ' The form-level employee_id is set from the displayed id before the dialog is prepared,
        ' and then passed to dlgSetDataRequirementEmployee.
        employee_id = obj_Employee_id.Text
        dlg.StartPosition = FormStartPosition.CenterScreen
        dlg.ShowInTaskbar = False
        ' Copying each current field into the dialog makes it open prefilled with the employee's
        ' present structure.
        dlg.obj_Company.Text = obj_Company_id.Text
        dlg.obj_Office.Text = obj_Office_id.Text

        dlg.obj_Division.Text = obj_Division_id.Text
        dlg.obj_Department.Text = obj_Department_id.Text
        dlg.obj_Unit.Text = obj_Unit_id.Text
        dlg.obj_Grade.Text = obj_Grade_id.Text
        dlg.obj_Position.Text = obj_Position_id.Text
        dlg.obj_sk.Text = obj_sk_no.Text
        dlg.obj_struktur_date.Text = obj_struktur_date.Text
        dlg.obj_status.Text = obj_employeetype_id.Text
        dlg.obj_status_detail.Text = obj_employeetypedetail_id.Text
        ' The employee requirement is set before OpenDialog so the dialog has it when it is shown.
        dlg.dlgSetDataRequirementEmployee(employee_id)
        ' The form is passed as both arguments with an empty string. The returned object is handed
        ' back to Load_struktur untyped.
        Dim obj As Object = dlg.OpenDialog(Me, Me, "")

        Return obj
    End Function

    Private Sub DgvMstmutation_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DgvMstmutation.DataError

    End Sub

    Private Sub btn_directorat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click

    End Sub
End Class
