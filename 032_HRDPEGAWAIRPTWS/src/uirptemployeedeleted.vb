Imports HRDPEGAWAIRPTWS.clsUtil
''' <summary>
''' Builds the deleted-employee report. RetrieveReport turns the company, office, division,
''' department and unit combos, plus an optional ID, NIK or name search, into a criteria string. It
''' hands that string to a clsThreadPegawaiDeleted request on a background thread and pumps the UI
''' until the finish flag is raised by ReceiveThread or ReceiveThreadByte. The first table of
''' mdataset is then mapped row by row into Datasource.clsEmployeeDeleted objects, returned as an
''' ArrayList with the ReportTitle parameter set on objReportViewer. The criteria and mdataset
''' fields keep their values from one run to the next. The DropDown handlers reload each combo from
''' cache, filtered by the combos above it, so the hierarchy is picked from company downward.
''' </summary>
Public Class uiRptEmployeeDeleted
    'Untuk tampilan Browse
    Private wsDataset As New wsReport.wsPegawai
    'Prop
    Public dataset As DataSet
    ''' <summary>
    ''' Filled only by ReceiveThread and read after the wait loop in RetrieveReport; nothing here
    ''' clears it, so a run whose callback does not set it reuses the previous result.
    ''' </summary>
    Private mdataset As DataSet
    ''' <summary>
    ''' Handshake flags with the worker: RetrieveReport loops while worker is True and stops once
    ''' finish turns True; after the loop both are put back to True and False so the next run waits
    ''' again.
    ''' </summary>
    Public worker As Boolean = True
    Public finish As Boolean = False
    ''' <summary>
    ''' criteria is a field, not a local, so when none of the branches in RetrieveReport matches it
    ''' keeps the string from the previous call.
    ''' </summary>
    Private criteria, procedure As String
    Private WithEvents fLoadingIndicator As New frmLoading
    Dim tbl_MstMonth As New DataTable
    Dim tbl_department As New DataTable
    Dim tbl_unit As New DataTable
    ''' <summary>
    ''' Lookup tables filled from cache in Load and in the DropDown handlers, each feeding one
    ''' filter combo through ComboLink.
    ''' </summary>
    Dim tbl_comp As New DataTable
    Dim tbl_deptcom As New DataTable
    Dim tbl_Export As New DataTable
    Dim tbl_dircom As New DataTable
    Dim tbl_officecom As New DataTable
    Dim tbl_divisicom As New DataTable
    Public Overrides Function RetrieveReport() As ArrayList
        Dim emp_id As String
        ' SelectedItem is read as text; only "ID", "NIK" and "NAME" add a search term, and any
        ' other value leaves Search empty.
        emp_id = Me.cboCategories.SelectedItem
        Dim alReport As New ArrayList
        'Prepare report parameter
        Dim nmReportTitle As New Microsoft.Reporting.WinForms.ReportParameter
        Dim Reportparam As New Microsoft.Reporting.WinForms.ReportParameter
        Dim rp As New Microsoft.Reporting.WinForms.ReportParameter
        Dim dsCutiReport As New DataSet
        Dim dtCutiReportFiltered As New DataTable
        Dim dvReport As DataView
        Dim pDate As String = ""
        Dim Year As String
        Dim objReport As New Datasource.clsEmployeeDeleted
        Dim i As Integer
        Dim Rn As String = ""
        Dim Search As String = ""
        Dim objSearch As New System.Windows.Forms.TextBox
        ' Search starts empty and emp_id matches at most one of the three values, so only the
        ' first branch of each If/Else can run and Search ends with at most one parenthesised
        ' term.
        If Me.chkCategories.Checked = True Then
            If emp_id = "ID" Then
                Rn = clsUtil.RefParser("employee_id", Me.txtSearch)
                If Search = "" Then
                    Search = " (" & Rn & ") "
                Else
                    Search &= " AND  (" & Rn & ") "
                End If
            End If
            If emp_id = "NIK" Then
                Rn = clsUtil.RefParser("employee_personalid", Me.txtSearch)
                If Search = "" Then
                    Search = " (" & Rn & ") "
                Else
                    Search &= " AND  (" & Rn & ") "
                End If
            End If

            If emp_id = "NAME" Then

                ' Names go through RefParserLike while ID and NIK use RefParser.
                Rn = clsUtil.RefParserLike("employee_name", Me.txtSearch)

                If Search = "" Then
                    Search = " (" & Rn & ") "
                Else
                    Search &= " AND  (" & Rn & ") "
                End If
            End If
        End If

        '1
        If Not Me.chkCategories.Checked Then

            If Me.cboCompany.SelectedValue <> "0" And Me.cboOffice.SelectedValue <> "0" _
                And Me.cboSearchDivision.SelectedValue <> "0" And Me.obj_department.SelectedValue <> "0" _
                And Me.obj_cabang_id.SelectedValue <> "0" Then
                criteria = " b.company_id='" & cboCompany.SelectedValue & "' and b.office_id ='" & cboOffice.SelectedValue & "' and b.division_id ='" & cboSearchDivision.SelectedValue & " ' and b.department_id ='" & obj_department.SelectedValue & "' and b.unit_id ='" & obj_cabang_id.SelectedValue & "'"
                '2
            ElseIf Me.cboCompany.SelectedValue <> "0" And Me.cboOffice.SelectedValue <> "0" _
                And Me.cboSearchDivision.SelectedValue <> "0" And Me.obj_department.SelectedValue <> "0" _
                And Me.obj_cabang_id.SelectedValue = "0" Then
                criteria = " b.company_id='" & cboCompany.SelectedValue & "' and b.office_id ='" & cboOffice.SelectedValue & "' and b.division_id ='" & cboSearchDivision.SelectedValue & " ' and b.department_id ='" & obj_department.SelectedValue & "'"
                '3
            ElseIf Me.cboCompany.SelectedValue <> "0" And Me.cboOffice.SelectedValue <> "0" _
               And Me.cboSearchDivision.SelectedValue <> "0" And Me.obj_department.SelectedValue = "0" _
               And Me.obj_cabang_id.SelectedValue = "0" Then
                criteria = " b.company_id='" & cboCompany.SelectedValue & "' and b.office_id ='" & cboOffice.SelectedValue & "' and b.division_id ='" & cboSearchDivision.SelectedValue & "'"
                '4
            ElseIf Me.cboCompany.SelectedValue <> "0" And Me.cboOffice.SelectedValue <> "0" _
               And Me.cboSearchDivision.SelectedValue = "0" And Me.obj_department.SelectedValue = "0" _
               And Me.obj_cabang_id.SelectedValue = "0" Then
                criteria = " b.company_id='" & cboCompany.SelectedValue & "' and b.office_id ='" & cboOffice.SelectedValue & "'"
                '5
            ElseIf Me.cboCompany.SelectedValue <> "0" And Me.cboOffice.SelectedValue = "0" _
               And Me.cboSearchDivision.SelectedValue = "0" And Me.obj_department.SelectedValue = "0" _
               And Me.obj_cabang_id.SelectedValue = "0" Then
                criteria = " b.company_id='" & cboCompany.SelectedValue & "'"
                '6
            ElseIf Me.cboCompany.SelectedValue <> "0" And Me.cboOffice.SelectedValue = "0" _
               And Me.cboSearchDivision.SelectedValue = "0" And Me.obj_department.SelectedValue = "0" Then
                criteria = " b.company_id='" & cboCompany.SelectedValue & "'"
                '7
            ElseIf Me.cboCompany.SelectedValue = "0" And Me.cboOffice.SelectedValue = "0" _
               And Me.cboSearchDivision.SelectedValue = "0" And Me.obj_department.SelectedValue = "0" Then
                ' With no company, office, division or department chosen the filter is empty; the
                ' unit combo is not tested in this case.
                criteria = ""

            End If

            '2
        ElseIf Me.chkCategories.Checked Then
            If Me.cboCompany.SelectedValue <> "0" And Me.cboOffice.SelectedValue <> "0" _
               And Me.cboSearchDivision.SelectedValue <> "0" And Me.obj_department.SelectedValue <> "0" Then
                criteria = Search & " and b.company_id='" & cboCompany.SelectedValue & "' and b.office_id ='" & cboOffice.SelectedValue & "' and b.division_id ='" & cboSearchDivision.SelectedValue & " 'and b.department_id ='" & obj_department.SelectedValue & "'"
                If Me.obj_cabang_id.SelectedValue <> "0" Then
                    criteria &= " and b.unit_id ='" & obj_cabang_id.SelectedValue & "'"
                End If
            ElseIf Me.cboCompany.SelectedValue <> "0" And Me.cboOffice.SelectedValue <> "0" _
               And Me.cboSearchDivision.SelectedValue <> "0" And Me.obj_department.SelectedValue = "0" Then
                criteria = Search & " and b.company_id='" & cboCompany.SelectedValue & "' and b.office_id ='" & cboOffice.SelectedValue & "' and b.division_id ='" & cboSearchDivision.SelectedValue & "'"
            ElseIf Me.cboCompany.SelectedValue <> "0" And Me.cboOffice.SelectedValue <> "0" _
              And Me.cboSearchDivision.SelectedValue = "0" And Me.obj_department.SelectedValue = "0" Then
                criteria = Search & " and b.company_id='" & cboCompany.SelectedValue & "' and b.office_id ='" & cboOffice.SelectedValue & "'"

            ElseIf Me.cboCompany.SelectedValue <> "0" And Me.cboOffice.SelectedValue = "0" _
           And Me.cboSearchDivision.SelectedValue = "0" And Me.obj_department.SelectedValue = "0" Then
                criteria = Search & " and b.company_id='" & cboCompany.SelectedValue & "'"

            ElseIf Me.cboCompany.SelectedValue = "0" And Me.cboOffice.SelectedValue = "0" _
                       And Me.cboSearchDivision.SelectedValue = "0" And Me.obj_department.SelectedValue = "0" Then
                criteria = Search

            End If
            ' When the category box is checked but no search term was built, the clauses start
            ' with " and "; dropping those five characters turns " and b.company_id='C1'" into
            ' "b.company_id='C1'".
            If Search = "" AndAlso criteria IsNot Nothing AndAlso criteria.StartsWith(" and ") Then
                criteria = criteria.Substring(5)
            End If

        End If
        ' Refresh paints the loading form at once, because the UI thread then stays in the wait
        ' loop below.
        fLoadingIndicator.Show()
        fLoadingIndicator.SetMessage("")
        fLoadingIndicator.Refresh()
        Try
            Try
                ' Clears the public dataset that ReceiveThreadByte fills; the report rows
                ' themselves are built from mdataset.
                If Not dataset Is Nothing Then
                    dataset.Clear()
                End If
                Dim thread As Threading.Thread
                ' The request gets the criteria, the service URL, this form as Me, and the proxy
                ' and web credential values; ReceiveThread and ReceiveThreadByte are the only
                ' members here that end the wait loop.
                Dim req As New clsThreadPegawaiDeleted(dsCutiReport, Me.wsDataset.Url, criteria, Me, "", "", 0, proxy, proxyip, proxyport, UserNameweb, UserPassword)
                thread = New Threading.Thread(AddressOf req.RetrieveReport)
                ' A background thread does not keep the process alive if the application closes
                ' while the request is still running.
                thread.IsBackground = True
                thread.Start()
                ' DoEvents keeps the form responsive while the UI thread polls; the loop exits
                ' when finish becomes True or when worker is set to False directly.
                While worker
                    Application.DoEvents()
                    If finish Then
                        worker = False
                    End If
                End While
                ' Both flags must be reset here, otherwise the next RetrieveReport call would find
                ' worker False and skip waiting altogether.
                worker = True
                finish = False
                ' If no dataset arrived, the empty DataTable created above remains, its view has
                ' zero rows, and an empty list is returned.
                If Not mdataset Is Nothing Then
                    dtCutiReportFiltered = mdataset.Tables(0)
                End If
                ' pDate is still empty here, so the row filter is cleared and every returned row
                ' is kept.
                dtCutiReportFiltered.DefaultView.RowFilter = pDate
            Catch ex As Exception
                ' Only the message is carried over; the outer Catch then empties alReport and
                ' shows it, so on any failure the caller gets an empty list.
                Throw New Exception(ex.Message)
            End Try
            dvReport = dtCutiReportFiltered.DefaultView
            For i = 0 To dvReport.Count - 1
                objReport = New Datasource.clsEmployeeDeleted
                With objReport
                    ''Biodata Pribadi
                    .no = i + 1
                    .employee_id = IsDbNull(dvReport(i)("employee_id"), "")
                    .employee_name = IsDbNull(dvReport(i)("employee_name"), "")
                    ' The employee_personalid column, the same one the NIK search filters on,
                    ' fills nik.
                    .nik = IsDbNull(dvReport(i)("employee_personalid"), "")
                    ' Dates are checked for DBNull first so that a missing date becomes Nothing
                    ' instead of the "" fallback used for text columns.
                    If dvReport(i)("employee_entrydate") IsNot DBNull.Value Then
                        .entrydate = IsDbNull(dvReport(i)("employee_entrydate"), "")
                    Else
                        .entrydate = Nothing
                    End If

                    If dvReport(i)("employee_dateofbirth") IsNot DBNull.Value Then
                        .dateofbirth = IsDbNull(dvReport(i)("employee_dateofbirth"), "")
                    Else
                        .dateofbirth = Nothing
                    End If
                    If dvReport(i)("employee_outdate") IsNot DBNull.Value Then
                        .outdate = IsDbNull(dvReport(i)("employee_outdate"), "")
                    Else
                        .outdate = Nothing
                    End If
                    .placeofbirth_name = IsDbNull(dvReport(i)("placeofbirth_name"), "")
                    .gender = IsDbNull(dvReport(i)("employee_gender"), "")
                    .religion = IsDbNull(dvReport(i)("employee_religion"), "")
                    .bloodtype = IsDbNull(dvReport(i)("employee_bloodtype"), "")
                    .citizenship = IsDbNull(dvReport(i)("employee_citizenship"), "")
                    .jamsostek_no = IsDbNull(dvReport(i)("employee_jamsostek"), "")
                    .fingerid = IsDbNull(dvReport(i)("employee_fingerid"), "")
                    .ktp = IsDbNull(dvReport(i)("employee_idno"), "")
                    .address1 = IsDbNull(dvReport(i)("employee_address1"), "")
                    .address2 = IsDbNull(dvReport(i)("employee_address2"), "")
                    .telp1 = IsDbNull(dvReport(i)("employee_notelp1"), "")
                    .telp2 = IsDbNull(dvReport(i)("employee_notelp2"), "")
                    .npwp = IsDbNull(dvReport(i)("employee_npwp"), "")
                    .division_name = IsDbNull(dvReport(i)("division_name"), "")
                    .department_name = IsDbNull(dvReport(i)("department_name"), "")
                    .unit_name = IsDbNull(dvReport(i)("unit_name"), "")
                    .grade_name = IsDbNull(dvReport(i)("grade_name"), "")
                    .race_name = IsDbNull(dvReport(i)("race_name"), "")
                    .position_name = IsDbNull(dvReport(i)("position_name"), "")
                    .deleted = IsDbNull(dvReport(i)("employee_deleted"), "")

                    .employeetype_name = IsDbNull(dvReport(i)("employeetype_name"), "") 'Staff KHL	
                    .employeetypedetail_name = IsDbNull(dvReport(i)("employeetypedetail_name"), "") 'Staff KHL Akhwat	
                    .ptkp_name = IsDbNull(dvReport(i)("ptkp_name"), "")
                    .jamsostekflag = IsDbNull(dvReport(i)("employee_jamsostekflag"), "")
                    .office_name = IsDbNull(dvReport(i)("office_name"), "")
                    ' Weight and height fall back to 0 rather than "", the only numeric fallbacks
                    ' in this mapping.
                    .weight = IsDbNull(dvReport(i)("employee_weight"), 0)
                    .height = IsDbNull(dvReport(i)("employee_height"), 0)
                    .costcenter = IsDbNull(dvReport(i)("employee_costcenter"), "")
                    .npwp = IsDbNull(dvReport(i)("employee_npwp"), "")
                    .maritalstatus = IsDbNull(dvReport(i)("employee_maritalstatus"), "")
                    .employeerekening_no = IsDbNull(dvReport(i)("employeerekening_no"), "")
                    .employee_mail = IsDbNull(dvReport(i)("employee_mail"), "")
                    .employee_kkno = IsDbNull(dvReport(i)("employee_kkno"), "")
                    .deleted_by = IsDbNull(dvReport(i)("employee_deletedby"), "")
                End With

                alReport.Add(objReport)
            Next

            ' The same fixed title is passed to the ReportTitle parameter on every run.
            nmReportTitle = New Microsoft.Reporting.WinForms.ReportParameter("ReportTitle", "LAPORAN DATA KARYAWAN")
            objReportViewer.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter() {nmReportTitle})
            If Not String.IsNullOrEmpty(Reportparam.Name) Then
                objReportViewer.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter() {Reportparam})
            End If
            If Not String.IsNullOrEmpty(rp.Name) Then
                objReportViewer.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter() {rp})
            End If

        Catch ex As Exception
            alReport.Clear()
            MessageBox.Show(ex.Message)
        Finally
            fLoadingIndicator.Hide()
        End Try
        Return alReport
    End Function
    ''' <summary>
    ''' Callback that stores the result in mdataset, the table RetrieveReport reads after its wait
    ''' loop, and sets the two flags that end that loop.
    ''' </summary>
    Public Sub ReceiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        mdataset = mds
        finish = mfinish
        worker = mworker
    End Sub

    ''' <summary>
    ''' Same handshake as ReceiveThread, but the data goes into the public dataset field, which
    ''' RetrieveReport does not map into report rows.
    ''' </summary>
    Public Sub ReceiveThreadByte(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        dataset = mds
        finish = mfinish
        worker = mworker
    End Sub
    Private Sub Condition()
    End Sub
    Private Sub uiRptEmployeeComplete_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        rptRdlcName = "HRDPEGAWAIRPTWS.RptPegawaidelete.rdlc"
        DataSourceName = "HRDPEGAWAIRPTWS_Datasource_clsEmployeeDeleted"
        wsDataset.Url = ServiceUrl
        ' And binds tighter than Or, so the combos are filled when a Browser exists and this
        ' control is named "MainControl", or when there is no Browser and the product name is not
        ' "TransBrowser". Each table is loaded with an empty filter string before being linked to
        ' its combo.
        If Not Browser Is Nothing And Me.Name = "MainControl" Or Browser Is Nothing And Application.ProductName <> "TransBrowser" Then
            DataFillFromCache(tbl_comp, "gc_Mstcompany_SelectComboDefault", "")
            DataFillFromCache(tbl_officecom, "gc_MstOffice_SelectComboDefault", "")
            DataFillFromCache(tbl_divisicom, "gc_Mstdivision_SelectComboDefault", "")
            DataFillFromCache(tbl_deptcom, "gc_Mstdepartment_SelectComboDefault", "")
            DataFillFromCache(tbl_unit, "gc_AdmMstUnit_SelectComboDefault", "")
            ComboLink(obj_cabang_id, "unit_id", "unit_name", tbl_unit, True)
            ComboLink(cboOffice, "office_id", "office_name", tbl_officecom, True)
            ComboLink(obj_department, "department_id", "department_name", tbl_deptcom, True)
            ComboLink(cboCompany, "company_id", "company_name", tbl_comp, True)
            ComboLink(cboSearchDivision, "division_id", "division_name", tbl_divisicom, True)
        End If
    End Sub
    ''' <summary>
    ''' The dropdown handlers form a cascade: each reloads its list just before opening, filtered by
    ''' the current values of the combos above it, so a change of company shows up the next time
    ''' office is opened.
    ''' </summary>
    Private Sub cboCompany_DropDown(sender As Object, e As System.EventArgs) Handles cboCompany.DropDown
        DataFillFromCache(tbl_comp, "gc_Mstcompany_SelectComboDefault", "")
        ComboLink(cboCompany, "company_id", "company_name", tbl_comp, True)
    End Sub
    Private Sub cboOffice_DropDown(sender As Object, e As System.EventArgs) Handles cboOffice.DropDown
        cboOffice.Enabled = True
        ' Offices are limited to the chosen company; with company "0" the filter asks for
        ' company_id='0'.
        DataFillFromCache(tbl_officecom, "gc_MstOffice_SelectComboDefault", String.Format("company_id='{0}' ", Me.cboCompany.SelectedValue))
        ComboLink(cboOffice, "office_id", "office_name", tbl_officecom, True)
    End Sub
    Private Sub cboSearchDivision_DropDown(sender As Object, e As System.EventArgs) Handles cboSearchDivision.DropDown
        ' Divisions are limited by both company and office, and only rows with isdisabled=0 are
        ' kept.
        DataFillFromCache(tbl_divisicom, "gc_MstDivision_SelectComboDefault", String.Format("company_id='{0}' and office_id='{1}' and isdisabled=0 ", Me.cboCompany.SelectedValue, Me.cboOffice.SelectedValue))
        ComboLink(cboSearchDivision, "division_id", "division_name", tbl_divisicom, True)
    End Sub

    Private Sub obj_department_DropDown(sender As Object, e As System.EventArgs) Handles obj_department.DropDown
        ' Placeholder {1} picks the division, so the company argument in slot {0} never reaches
        ' the filter and departments are limited by division alone.
        DataFillFromCache(tbl_deptcom, "gc_Mstdepartment_SelectComboDefault", String.Format(" division_id ='{1}' and isdisabled=0", Me.cboCompany.SelectedValue, Me.cboSearchDivision.SelectedValue))
        ComboLink(obj_department, "department_id", "department_name", tbl_deptcom, True)
    End Sub
    Private Sub obj_cabang_id_DropDown(sender As Object, e As System.EventArgs) Handles obj_cabang_id.DropDown
        obj_cabang_id.Enabled = True
        ' Units are limited by both the chosen division and the chosen department, again keeping
        ' only rows with isdisabled=0.
        DataFillFromCache(tbl_unit, "gc_MstUnit_SelectComboDefault", String.Format("division_id='{0}' and department_id='{1}' and isdisabled=0", Me.cboSearchDivision.SelectedValue, Me.obj_department.SelectedValue))
        ComboLink(obj_cabang_id, "unit_id", "unit_name", tbl_unit, True)


    End Sub

    ''' <summary>
    ''' Picking a search category enables txtSearch and gives it a white background so a search term
    ''' can be typed.
    ''' </summary>
    Private Sub cboCategories_SelectedValueChanged(sender As Object, e As System.EventArgs) Handles cboCategories.SelectedValueChanged
        Me.txtSearch.Enabled = True
        txtSearch.BackColor = System.Drawing.Color.White
    End Sub

End Class
