' Builds an employee leave detail report. RetrieveReport turns the filter controls into a criteria
' string and hands it to a clsThreadPegawaicutidetil running on a background thread, together with
' the service URL and the chosen year. It then pumps the UI message loop until that worker calls
' ReceiveThread, which stores the rows in mdataset and sets the finish and worker flags the loop
' polls. Each row of the first returned table becomes a numbered clsEmployeeCutidetil, and the
' list goes back to the base report with title and period parameters. The Load handler and the
' combo DropDown handlers fill the company, office, division and department lists, each filtered
' by the choices above it.
Imports System
Imports System.Data
Imports System.Windows
Imports Microsoft.Reporting.WinForms
Imports System.Collections


Public Class uiRptEmpLeavedetil
    Inherits HRDLEAVERPTWS.uiRptBase

    ''' <summary>
    ''' Only the Url of this object is used: Load sets it to ServiceUrl and RetrieveReport passes it
    ''' to the worker.
    ''' </summary>
    Dim wsDataset As New wsreport.wsCuti
    Public dataset As DataSet
    ''' <summary>
    ''' Set by ReceiveThread; RetrieveReport reads only its first table.
    ''' </summary>
    Dim mdataset As DataSet
    ''' <summary>
    ''' worker and finish form the handshake with the background worker. The wait loop runs while
    ''' worker is True, and finish True ends it. RetrieveReport resets both to True/False afterwards
    ''' so the next run starts from the same state.
    ''' </summary>
    Public worker As Boolean = True
    Public finish As Boolean = False
    ''' <summary>
    ''' True only while RetrieveReport is fetching rows; btnLoad_Click checks it.
    ''' </summary>
    Dim running As Boolean = False
    Dim criteria As String
    Dim procedure As String
    Private WithEvents fLoadingIndicator As New frmLoading
    Dim tbl_MstMonth As New DataTable
    Dim tbl_company As New DataTable
    Dim tbl_office As New DataTable
    Dim tbl_directorat As New DataTable
    Dim tbl_Division As New DataTable
    Dim tbl_department As New DataTable
    Dim tbl_unit As New DataTable
    Dim tbl_comp As New DataTable
    Dim tbl_dircom As New DataTable
    ''' <summary>
    ''' Tables backing the combos, refilled each time a DropDown handler runs.
    ''' </summary>
    Dim tbl_officecom As New DataTable
    Dim tbl_divisicom As New DataTable
    Dim tbl_deptcom As New DataTable

    Public Overrides Function RetrieveReport() As ArrayList
        Dim lc_Objects As New ArrayList
        Dim params_1 As ReportParameter
        Dim Phase As String
        Dim pDataset As New DataSet
        Dim pDataView As DataView
        Dim pFilter As String
        Dim Dw As System.Nullable(Of DateTime)
        Dim category As String = obj_category.SelectedItem

        Dim pCounter As Integer
        Dim lc_Object As New Datasource.clsEmployeeCutidetil
        Dim params_2, params_3 As ReportParameter
        Dim params_4 As New ReportParameter

        params_2 = New ReportParameter
        params_1 = New ReportParameter

        'Criteria
        Dim par_condition As String = ""
        Dim par_by As String = ""
        Dim cardinality As DataTable = New DataTable()
        pFilter = ""
        ' Only one text condition can result: par_by is still empty at each check, and category
        ' equals at most one of "NIK" and "Nama". For example, "NIK" gives par_by = " (<condition
        ' on employee_personalid>) ".
        If Me.chk_category.Checked = True Then
            If (category = "NIK") Then
                par_condition = RefParser("employee_personalid", txt_category)
                If par_by = "" Then
                    par_by = " (" & par_condition & ") "
                Else
                    par_by = par_by & " AND " & " (" & par_condition & ") "
                End If
            End If
            If (category = "Nama") Then
                par_condition = RefParserLike("employee_name", txt_category)
                If par_by = "" Then
                    par_by = " (" & par_condition & ") "
                Else
                    par_by = par_by & " AND " & " (" & par_condition & ") "
                End If
            End If
        End If
        criteria = par_by

        ' "0" means no selection. A level is added only when every level above it is also set. For
        ' example, company C1, office O2 and the other two at "0" give "b.company_id='C1' and
        ' b.office_id ='O2'". A combination that skips a level, such as company "0" with an office
        ' chosen, matches no branch and leaves criteria unchanged.
        If criteria = "" Then
            If (obj_company.SelectedValue <> "0" And obj_office_id.SelectedValue <> "0" And obj_Division.SelectedValue <> "0" And obj_department.SelectedValue <> "0") Then
                criteria = "b.company_id='" & SqlText(obj_company.SelectedValue) & "' and b.office_id ='" & SqlText(obj_office_id.SelectedValue) & "' and b.division_id ='" & SqlText(obj_Division.SelectedValue) & " 'and b.department_id ='" & SqlText(obj_department.SelectedValue) & "'"
            ElseIf (obj_company.SelectedValue <> "0" And obj_office_id.SelectedValue <> "0" And obj_Division.SelectedValue <> "0" And obj_department.SelectedValue = "0") Then
                criteria = "b.company_id='" & SqlText(obj_company.SelectedValue) & "' and b.office_id ='" & SqlText(obj_office_id.SelectedValue) & "' and b.division_id ='" & SqlText(obj_Division.SelectedValue) & "'"
            ElseIf (obj_company.SelectedValue <> "0" And obj_office_id.SelectedValue <> "0" And obj_Division.SelectedValue = "0" And obj_department.SelectedValue = "0") Then
                criteria = "b.company_id='" & SqlText(obj_company.SelectedValue) & "' and b.office_id ='" & SqlText(obj_office_id.SelectedValue) & "'"
            ElseIf (obj_company.SelectedValue <> "0" And obj_office_id.SelectedValue = "0" And obj_Division.SelectedValue = "0" And obj_department.SelectedValue = "0") Then
                criteria = "b.company_id='" & SqlText(obj_company.SelectedValue) & "'"
            ElseIf (obj_company.SelectedValue = "0" And obj_office_id.SelectedValue = "0" And obj_Division.SelectedValue = "0" And obj_department.SelectedValue = "0") Then
                criteria = ""
            End If
        Else
            ' Same ladder as above, appended after the text condition with " and ". With no
            ' organisation choice, the text condition is used alone.
            If criteria <> "" Then
                If (obj_company.SelectedValue <> "0" And obj_office_id.SelectedValue <> "0" And obj_Division.SelectedValue <> "0" And obj_department.SelectedValue <> "0") Then
                    criteria = criteria & " and " & "b.company_id='" & SqlText(obj_company.SelectedValue) & "' and b.office_id ='" & SqlText(obj_office_id.SelectedValue) & "' and b.division_id ='" & SqlText(obj_Division.SelectedValue) & " 'and b.department_id ='" & SqlText(obj_department.SelectedValue) & "'"
                ElseIf (obj_company.SelectedValue <> "0" And obj_office_id.SelectedValue <> "0" And obj_Division.SelectedValue <> "0" And obj_department.SelectedValue = "0") Then
                    criteria = criteria & " and " & "b.company_id='" & SqlText(obj_company.SelectedValue) & "' and b.office_id ='" & SqlText(obj_office_id.SelectedValue) & "' and b.division_id ='" & SqlText(obj_Division.SelectedValue) & "'"
                ElseIf (obj_company.SelectedValue <> "0" And obj_office_id.SelectedValue <> "0" And obj_Division.SelectedValue = "0" And obj_department.SelectedValue = "0") Then
                    criteria = criteria & " and " & "b.company_id='" & SqlText(obj_company.SelectedValue) & "' and b.office_id ='" & SqlText(obj_office_id.SelectedValue) & "'"
                ElseIf (obj_company.SelectedValue <> "0" And obj_office_id.SelectedValue = "0" And obj_Division.SelectedValue = "0" And obj_department.SelectedValue = "0") Then
                    criteria = criteria & " and " & "b.company_id='" & SqlText(obj_company.SelectedValue) & "'"
                ElseIf (obj_company.SelectedValue = "0" And obj_office_id.SelectedValue = "0" And obj_Division.SelectedValue = "0" And obj_department.SelectedValue = "0") Then
                    criteria = criteria
                End If
            End If
        End If

        ' Kept as text for the "periode" report parameter; the worker gets the year separately as
        ' an Integer.
        Dim ldt_period As String = obj_tahun.Text

        ' Set before the indicator appears so a Load click during the wait returns False.
        running = True
        fLoadingIndicator.Show()
        fLoadingIndicator.SetMessage("")
        fLoadingIndicator.Refresh()
        Try
            Try

                If dataset IsNot Nothing Then dataset.Clear()
                ' CInt throws if the year box is empty or not numeric. The outer Catch shows
                ' that in a message box.
                Dim t As New clsThreadPegawaicutidetil(pDataset, wsDataset.Url, CInt(obj_tahun.Text), criteria, Me, "", "", 0, proxy, proxyip, proxyport, UserNameweb, UserPassword)
                ' A background thread does not keep the process alive when the application exits.
                Dim thread As New System.Threading.Thread(AddressOf t.RetrieveReport)
                thread.IsBackground = True
                thread.Start()
                ' Pumps the message loop until the background thread reports completion through
                ' ReceiveThread. DoEvents lets other UI events run during the wait; a Load clicked
                ' meanwhile is ignored (btnLoad_Click).
                While worker
                    System.Windows.Forms.Application.DoEvents()
                    If finish = True Then worker = False
                End While
                worker = True
                finish = False

                ' If no dataset arrived, cardinality stays the empty table created above and the
                ' loop below adds nothing.
                If Not mdataset Is Nothing Then

                    cardinality = mdataset.Tables(0)

                End If
                ' pFilter is always "" here, so the view shows every row.
                cardinality.DefaultView.RowFilter = pFilter
            Catch ex As Exception
                ' Rethrows only the message, so the outer Catch shows it in a message box and
                ' Finally still hides the indicator and clears running.
                Throw New Exception(ex.Message)
            End Try
            pDataView = cardinality.DefaultView
            ' One object per view row, numbered from 1: view row 0 gets no = 1.
            For pCounter = 0 To pDataView.Count - 1
                lc_Object = New Datasource.clsEmployeeCutidetil
                With lc_Object
                    .no = pCounter + 1
                    ' IsDbNull gets "" as the fallback for text columns and 0 for the leave
                    ' counts.
                    .employee_id = IsDbNull(pDataView.Item(pCounter)("employee_id"), "")
                    .employee_name = IsDbNull(pDataView.Item(pCounter)("employee_name"), "")
                    .nik = IsDbNull(pDataView.Item(pCounter)("employee_personalid"), "")
                    ' A null entry date becomes Dw, which is never assigned and so holds Nothing.
                    If pDataView.Item(pCounter)("employee_entrydate") IsNot DBNull.Value Then
                        .entrydate = IsDbNull(pDataView.Item(pCounter)("employee_entrydate"), "")
                    Else
                        .entrydate = Dw
                    End If
                    .division_name = IsDbNull(pDataView.Item(pCounter)("division_name"), "")
                    .department_name = IsDbNull(pDataView.Item(pCounter)("department_name"), "")
                    .unit_name = IsDbNull(pDataView.Item(pCounter)("unit_name"), "")
                    .grade_name = IsDbNull(pDataView.Item(pCounter)("grade_name"), "")
                    .office_name = IsDbNull(pDataView.Item(pCounter)("office_name"), "")
                    .company_name = IsDbNull(pDataView.Item(pCounter)("company_name"), "")
                    .total_leave = IsDbNull(pDataView.Item(pCounter)("leave_total"), 0)
                    .cuti_pakai = IsDbNull(pDataView.Item(pCounter)("cuti_pakai"), 0)
                    .sisa_cuti = IsDbNull(pDataView.Item(pCounter)("sisa_cuti"), 0)
                    .leave_year = IsDbNull(pDataView.Item(pCounter)("leave_year"), "")
                    .cuti_name = IsDbNull(pDataView.Item(pCounter)("cuti_name"), "")
                End With
                lc_Objects.Add(lc_Object)
            Next
            params_4 = New ReportParameter("ReportTitle", "LAPORAN CUTI DATA KARYAWAN")
            params_2 = New ReportParameter("periode", ldt_period)
            ' Each parameter is set with its own SetParameters call.
            Me.objReportViewer.LocalReport.SetParameters(New ReportParameter() {params_4})
            Me.objReportViewer.LocalReport.SetParameters(New ReportParameter() {params_2})
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        Finally
            fLoadingIndicator.Hide()
            running = False
        End Try
        ' Returned even after an error, so the caller may get an empty or partly filled list.
        Return lc_Objects
    End Function

    ''' <summary>
    ''' A Load clicked while the report still waits for its rows is ignored.
    ''' </summary>
    Public Overrides Function btnLoad_Click() As Boolean
        If running Then Return False
        Return MyBase.btnLoad_Click()
    End Function

    ''' <summary>
    ''' Completion callback for the worker, which received Me. mdataset is stored before the flags,
    ''' so the rows are in place by the time the wait loop sees finish True or worker False.
    ''' </summary>
    Public Sub ReceiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        mdataset = mds
        finish = mfinish
        worker = mworker
    End Sub
    ''' <summary>
    ''' Stores the result in the public dataset field rather than in mdataset. RetrieveReport reads
    ''' only mdataset, so rows delivered this way are not turned into report objects.
    ''' </summary>
    Public Sub ReceiveThreadByte(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        dataset = mds
        finish = mfinish
        worker = mworker
    End Sub


    Private Sub Condition()

    End Sub

    ''' <summary>
    ''' Escapes a value for a quoted SQL literal by doubling single quotes, so O'Neil becomes
    ''' O''Neil. Concatenating with "" turns Nothing into an empty string before CStr.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Return CStr(value & "").Replace("'", "''")
    End Function


    ''' <summary>
    ''' Adds years from the newest down. With years = 2 and current year Y, the list is Y+2, Y+1, Y,
    ''' Y-1, Y-2: five entries.
    ''' </summary>
    Private Sub LoadYears(ByVal years As Integer, ByVal cmb As System.Windows.Forms.ComboBox)
        Dim dtToday As DateTime = Date.Now
        Dim i As Integer
        For i = Year(Now) + years To Year(Now) - years Step -1
            cmb.Items.Add(i)
        Next i
    End Sub

    Private Sub uiRptEmployeeComplete_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Report definition and data source names the base report uses to render the list that
        ' RetrieveReport returns.
        rptRdlcName = "HRDLEAVERPTWS.RptPegawaiCutiDetil.rdlc"
        DataSourceName = "HRDLEAVERPTWS_Datasource_clsEmployeeCutidetil"
        wsDataset.Url = ServiceUrl
        LoadYears(2, obj_tahun)

        ' The combos are filled here only when hosted in a Browser as "MainControl", or when run
        ' with no Browser under any product name other than the one checked. Otherwise they stay
        ' empty until a DropDown handler fills them.
        If ((Not Browser Is Nothing) And (Me.Name = "MainControl")) Or (Browser Is Nothing And Application.ProductName <> "TransBrowser") Then
            DataFillFromCache(tbl_department, "gcMstDepartment_Select")

            DataFillFromCache(tbl_officecom, "gc_MstOffice_SelectComboDefault")
            ComboLink(Me.obj_office_id, "office_id", "office_name", tbl_officecom)

            ComboLink(Me.obj_department, "department_id", "department_name", tbl_department)

            DataFillFromCache(Me.tbl_comp, "gc_Mstcompany_SelectComboDefault")
            ComboLink(Me.obj_company, "company_id", "company_name", tbl_comp)

            DataFillFromCache(Me.tbl_divisicom, "gc_Mstdivision_SelectComboDefault")
            ComboLink(Me.obj_Division, "division_id", "division_name", tbl_divisicom)
        End If
    End Sub

    Private Sub obj_directorat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub obj_office_id_DropDown(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Offices are limited to the selected company.
        DataFillFromCache(tbl_office, "gc_MstOffice_SelectComboDefault", String.Format("company_id='{0}'", SqlText(obj_company.SelectedValue)))
        ComboLink(Me.obj_office_id, "office_id", "office_name", tbl_office)
    End Sub

    Private Sub obj_department_DropDown(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Departments are limited to the selected company, office and division.
        DataFillFromCache(tbl_department, "gc_MstDepartment_SelectComboDefault", String.Format("company_id='{0}' and office_id='{1}' and division_id='{2}'", SqlText(obj_company.SelectedValue), SqlText(obj_office_id.SelectedValue), SqlText(obj_Division.SelectedValue)))
        ComboLink(Me.obj_department, "Department_id", "Department_name", tbl_department)


    End Sub

    ''' <summary>
    ''' Reloads the full company list every time the list opens.
    ''' </summary>
    Private Sub obj_company_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_company.DropDown
        DataFillFromCache(Me.tbl_comp, "gc_Mstcompany_SelectComboDefault")
        ComboLink(Me.obj_company, "company_id", "company_name", tbl_comp)

    End Sub


    ''' <summary>
    ''' Enables the combo and loads offices for the selected company only. Opening it with no
    ''' company chosen filters on the company SelectedValue as it stands.
    ''' </summary>
    Private Sub obj_office_id_DropDown1(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_office_id.DropDown
        obj_office_id.Enabled = True
        DataFillFromCache(Me.tbl_officecom, "gc_MstOffice_SelectComboDefault", String.Format("company_id='{0}' ", SqlText(obj_company.SelectedValue)))
        ComboLink(Me.obj_office_id, "office_id", "office_name", tbl_officecom)

    End Sub

    ''' <summary>
    ''' Divisions are filtered by both company and office, matching the ladder in RetrieveReport,
    ''' where division counts only when both are set.
    ''' </summary>
    Private Sub obj_Division_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Division.DropDown
        obj_Division.Enabled = True
        DataFillFromCache(Me.tbl_divisicom, "gc_Mstdivision_SelectComboDefault", String.Format("company_id='{0}'  and office_id='{1}'", SqlText(obj_company.SelectedValue), SqlText(obj_office_id.SelectedValue)))
        ComboLink(Me.obj_Division, "division_id", "division_name", tbl_divisicom)

    End Sub

    ''' <summary>
    ''' Departments are filtered by company, office and division, the three levels RetrieveReport
    ''' requires before it adds department_id to the criteria.
    ''' </summary>
    Private Sub obj_department_DropDown1(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_department.DropDown
        obj_department.Enabled = True
        DataFillFromCache(Me.tbl_deptcom, "gc_Mstdepartment_SelectComboDefault", String.Format("company_id='{0}'  and office_id='{1}' and division_id='{2}'", SqlText(obj_company.SelectedValue), SqlText(obj_office_id.SelectedValue), SqlText(obj_Division.SelectedValue)))
        ComboLink(Me.obj_department, "department_id", "department_name", tbl_deptcom)


    End Sub

End Class
