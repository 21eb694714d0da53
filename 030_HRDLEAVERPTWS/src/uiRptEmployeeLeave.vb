Imports Microsoft.Reporting.WinForms
Imports HRDLEAVERPTWS.Datasource

''' <summary>
''' Report form for employee leave. RetrieveReport builds a filter string from the search box and
''' the organisation combos, then fetches rows on a background clsThreadPegawaiComplete. It waits
''' for that thread to report back through ReceiveThread, then maps each row into a
''' clsEmployeeComplete for the report viewer.
''' </summary>
Public Class uiRptEmployeeLeave : Inherits uiRptBase
    ''' <summary>
    ''' Only the URL of this service object is used here: Load sets it from ServiceUrl and
    ''' RetrieveReport passes it to the worker thread.
    ''' </summary>
    Private wsDataset As New wsreport.wsCuti
    ''' <summary>
    ''' Filled by ReceiveThreadByte; RetrieveReport only clears it at the start of each run.
    ''' </summary>
    Public dataset As DataSet
    ''' <summary>
    ''' Filled by ReceiveThread; its first table is the row source for the report.
    ''' </summary>
    Private mdataset As DataSet
    ''' <summary>
    ''' worker and finish form a handshake with the wait loop in RetrieveReport. The loop runs while
    ''' worker is True and ends once finish is True, and both are reset after each run.
    ''' </summary>
    Public worker As Boolean = True
    Public finish As Boolean = False

    ''' <summary>
    ''' criteria holds the filter built by RetrieveReport and handed to the worker thread.
    ''' </summary>
    Dim criteria, procedure As String
    ''' <summary>
    ''' Shown for the whole fetch and hidden either in the Catch before rethrowing or in the Finally
    ''' after mapping.
    ''' </summary>
    Private WithEvents fLoadingIndicator As New frmLoading
    ''' <summary>
    ''' Lookup tables that DataFillFromCache fills and ComboLink binds to the organisation combos;
    ''' each dropdown refills its table with the current parent selection.
    ''' </summary>
    Private tbl_MstMonth As New DataTable
    Private tbl_company As New DataTable
    Private tbl_office As New DataTable
    Private tbl_directorat As New DataTable
    Private tbl_Division As New DataTable
    Private tbl_department As New DataTable
    Private tbl_unit As New DataTable

    '================com======================================
    Private tbl_comp As New DataTable
    Private tbl_dircom As New DataTable
    ''' <summary>
    ''' The "com" tables back the combos wired by the Handles clauses below.
    ''' </summary>
    Private tbl_officecom As New DataTable
    Private tbl_divisicom As New DataTable
    Private tbl_deptcom As New DataTable

    ''' <summary>
    ''' Returns one clsEmployeeComplete per fetched row, numbered from 1, and sets the ReportTitle
    ''' and periode parameters on the viewer.
    ''' </summary>
    Public Overrides Function RetrieveReport() As ArrayList
        Dim ReportList As New ArrayList
        Dim ds As New DataSet
        Dim vwTable As DataView
        Dim st As Integer
        Dim objReportObj As New Datasource.clsEmployeeComplete
        Dim reportTitle As ReportParameter
        Dim reportTitle1 As ReportParameter
        reportTitle = New ReportParameter()
        reportTitle1 = New ReportParameter()
        Dim pcategory As String
        ' Only the categories "NIK" and "Nama" add a condition; any other selection leaves
        ' reporting empty.
        pcategory = CType(obj_category.SelectedItem, String)
        Dim parameter, reporting As String
        parameter = ""
        reporting = ""
        Dim tbl_worksched As New DataTable
        Dim rowfilter As String = ""

        ' NIK uses RefParser on employee_personalid and Nama uses RefParserLike on employee_name.
        ' The result is wrapped in parentheses, so the first condition becomes " (parameter) ".
        If chk_category.Checked = True Then
            If pcategory = "NIK" Then
                parameter = clsUtil.RefParser("employee_personalid", txt_category)
                If reporting = "" Then
                    reporting = " (" & parameter & ") "
                Else
                    reporting = reporting & " AND  (" & parameter & ") "
                End If
            End If
            If pcategory = "Nama" Then
                parameter = clsUtil.RefParserLike("employee_name", txt_category)
                If reporting = "" Then
                    reporting = " (" & parameter & ") "
                Else
                    reporting = reporting & " AND  (" & parameter & ") "
                End If
            End If
        End If

        ' Organisation levels are added top-down, and a value of "0" counts as no selection. For
        ' example, company C1, office O2, division "0" and department "0" give "b.company_id='C1'
        ' and b.office_id ='O2'". A mix where a lower level is set but a higher one is "0" matches
        ' no branch and leaves criteria as it was.
        criteria = reporting
        If criteria = "" Then
            If obj_company.SelectedValue <> "0" And obj_office_id.SelectedValue <> "0" And obj_Division.SelectedValue <> "0" And obj_department.SelectedValue <> "0" Then
                criteria = "b.company_id='" & obj_company.SelectedValue & "' and b.office_id ='" & obj_office_id.SelectedValue & "' and b.division_id ='" & obj_Division.SelectedValue & " 'and b.department_id ='" & obj_department.SelectedValue & "'"
            ElseIf obj_company.SelectedValue <> "0" And obj_office_id.SelectedValue <> "0" And obj_Division.SelectedValue <> "0" And obj_department.SelectedValue = "0" Then
                criteria = "b.company_id='" & obj_company.SelectedValue & "' and b.office_id ='" & obj_office_id.SelectedValue & "' and b.division_id ='" & obj_Division.SelectedValue & "'"
            ElseIf obj_company.SelectedValue <> "0" And obj_office_id.SelectedValue <> "0" And obj_Division.SelectedValue = "0" And obj_department.SelectedValue = "0" Then
                criteria = "b.company_id='" & obj_company.SelectedValue & "' and b.office_id ='" & obj_office_id.SelectedValue & "'"
            ElseIf obj_company.SelectedValue <> "0" And obj_office_id.SelectedValue = "0" And obj_Division.SelectedValue = "0" And obj_department.SelectedValue = "0" Then
                criteria = "b.company_id='" & obj_company.SelectedValue & "'"
            ElseIf obj_company.SelectedValue <> "0" And obj_office_id.SelectedValue = "0" And obj_Division.SelectedValue = "0" And obj_department.SelectedValue = "0" Then
                criteria = "b.company_id='" & obj_company.SelectedValue & "'"
            ElseIf obj_company.SelectedValue = "0" And obj_office_id.SelectedValue = "0" And obj_Division.SelectedValue = "0" And obj_department.SelectedValue = "0" Then
                criteria = ""
            End If
        ElseIf Not criteria = "" Then
            If obj_company.SelectedValue <> "0" And obj_office_id.SelectedValue <> "0" And obj_Division.SelectedValue <> "0" And obj_department.SelectedValue <> "0" Then
                criteria = criteria & " and b.company_id='" & obj_company.SelectedValue & "' and b.office_id ='" & obj_office_id.SelectedValue & "' and b.division_id ='" & obj_Division.SelectedValue & " 'and b.department_id ='" & obj_department.SelectedValue & "'"
            ElseIf obj_company.SelectedValue <> "0" And obj_office_id.SelectedValue <> "0" And obj_Division.SelectedValue <> "0" And obj_department.SelectedValue = "0" Then
                criteria = criteria & " and b.company_id='" & obj_company.SelectedValue & "' and b.office_id ='" & obj_office_id.SelectedValue & "' and b.division_id ='" & obj_Division.SelectedValue & "'"
            ElseIf obj_company.SelectedValue <> "0" And obj_office_id.SelectedValue <> "0" And obj_Division.SelectedValue = "0" And obj_department.SelectedValue = "0" Then
                criteria = criteria & " and b.company_id='" & obj_company.SelectedValue & "' and b.office_id ='" & obj_office_id.SelectedValue & "'"
            ElseIf obj_company.SelectedValue <> "0" And obj_office_id.SelectedValue = "0" And obj_Division.SelectedValue = "0" And obj_department.SelectedValue = "0" Then
                criteria = criteria & " and b.company_id='" & obj_company.SelectedValue & "'"
            ElseIf obj_company.SelectedValue <> "0" And obj_office_id.SelectedValue = "0" And obj_Division.SelectedValue = "0" And obj_department.SelectedValue = "0" Then
                criteria = criteria & " and b.company_id='" & obj_company.SelectedValue & "'"
            ElseIf obj_company.SelectedValue = "0" And obj_office_id.SelectedValue = "0" And obj_Division.SelectedValue = "0" And obj_department.SelectedValue = "0" Then
                criteria = reporting
            End If
        End If

        ' The year text is reused below as the periode report parameter.
        Dim thn As String = obj_tahun.Text


        ' Refresh forces the indicator to paint before the blocking wait starts.
        fLoadingIndicator.Show()
        fLoadingIndicator.SetMessage("")
        fLoadingIndicator.Refresh()

        Try
            ' Clears rows left from a previous run in the field that ReceiveThreadByte fills.
            If Not dataset Is Nothing Then
                dataset.Clear()
            End If
            ' The thread gets this form as a constructor argument together with the year, the
            ' filter and the service URL.
            Dim threadPegawai As New clsThreadPegawaiComplete(ds, wsDataset.Url, obj_tahun.Text, criteria, Me, "", "", 0, proxy, proxyip, proxyport, UserNameweb, UserPassword)
            Dim thread As New Threading.Thread(AddressOf threadPegawai.RetrieveReport)
            ' A background thread does not keep the process alive if the application exits during
            ' the fetch.
            thread.IsBackground = True
            thread.Start()
            ' Application.DoEvents keeps the form responsive while waiting. The loop ends when the
            ' callback sets finish to True or sets worker to False.
            While worker
                Application.DoEvents()
                If finish Then
                    worker = False
                End If
            End While
            ' Resets the handshake so the next call waits again instead of falling straight
            ' through.
            worker = True
            finish = False
            ' If no dataset came back, tbl_worksched stays the empty table declared above and the
            ' report list is empty.
            If Not mdataset Is Nothing Then
                tbl_worksched = mdataset.Tables(0)
            End If

            ' rowfilter is an empty string, so the view keeps every row.
            tbl_worksched.DefaultView.RowFilter = rowfilter
        Catch ex As Exception
            ' Hides the indicator before rethrowing; the new exception carries only the original
            ' message.
            fLoadingIndicator.Hide()
            Throw New Exception(ex.Message)
        Finally

        End Try

        vwTable = tbl_worksched.DefaultView

        Try

            ' Each view row becomes one report object, so a view with 3 rows gives objects
            ' numbered 1, 2 and 3.
            For st = 0 To vwTable.Count - 1
                objReportObj = New Datasource.clsEmployeeComplete
                With objReportObj
                    .no = st + 1
                    .employee_id = clsUtil.IsDbNull(vwTable.Item(st).Item("employee_id"), "")
                    .employee_name = clsUtil.IsDbNull(vwTable.Item(st).Item("employee_name"), "")
                    .nik = clsUtil.IsDbNull(vwTable.Item(st).Item("employee_personalid"), "")
                    ' A database null entry date becomes Nothing rather than a default value.
                    If Not vwTable.Item(st).Item("employee_entrydate") Is DBNull.Value Then
                        .entrydate = clsUtil.IsDbNull(vwTable.Item(st).Item("employee_entrydate"), "")
                    Else
                        .entrydate = Nothing
                    End If

                    .division_name = clsUtil.IsDbNull(vwTable.Item(st).Item("division_name"), "")
                    .department_name = clsUtil.IsDbNull(vwTable.Item(st).Item("department_name"), "")
                    .unit_name = clsUtil.IsDbNull(vwTable.Item(st).Item("unit_name"), "")
                    .grade_name = clsUtil.IsDbNull(vwTable.Item(st).Item("grade_name"), "")
                    .race_name = clsUtil.IsDbNull(vwTable.Item(st).Item("race_name"), "")
                    .position_name = clsUtil.IsDbNull(vwTable.Item(st).Item("position_name"), "")
                    .office_name = clsUtil.IsDbNull(vwTable.Item(st).Item("office_name"), "")
                    .company_name = clsUtil.IsDbNull(vwTable.Item(st).Item("company_name"), "")
                    ' The leave figures default to 0 when the column is null.
                    .total_leave = clsUtil.IsDbNull(vwTable.Item(st).Item("total_leave"), 0)
                    .cuti_pakai = clsUtil.IsDbNull(vwTable.Item(st).Item("cuti_pakai"), 0)
                    .sisa_cuti = clsUtil.IsDbNull(vwTable.Item(st).Item("sisa_cuti"), 0)
                End With
                ReportList.Add(objReportObj)
            Next
            ' ReportTitle is fixed text and periode is the selected year; the two are set in
            ' separate SetParameters calls.
            Dim reportTitle2 As New ReportParameter("ReportTitle", "LAPORAN CUTI DATA KARYAWAN")
            reportTitle1 = New ReportParameter("periode", thn)
            objReportViewer.LocalReport.SetParameters(New ReportParameter() {reportTitle2})
            objReportViewer.LocalReport.SetParameters(New ReportParameter() {reportTitle1})
        Catch ex As Exception
            ' A failure while mapping is shown in a message box, and the rows built so far are
            ' still returned.
            MessageBox.Show(ex.Message)
        Finally
            ' Hides the indicator on every path through the mapping block.
            fLoadingIndicator.Hide()
        End Try

        Return ReportList
    End Function
    ''' <summary>
    ''' Callback that stores the fetched dataset in mdataset and sets the flags; finish True or
    ''' worker False ends the wait loop in RetrieveReport.
    ''' </summary>
    Public Sub ReceiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        mdataset = mds
        finish = mfinish
        worker = mworker
    End Sub

    ''' <summary>
    ''' Same handshake as ReceiveThread but stores into dataset, which RetrieveReport only clears.
    ''' </summary>
    Public Sub ReceiveThreadByte(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        dataset = mds
        finish = mfinish
        worker = mworker
    End Sub
    Private Sub Condition()
    End Sub

    ''' <summary>
    ''' Adds years from the current year plus years down to the current year minus years, newest
    ''' first. For example, years = 2 adds five entries.
    ''' </summary>
    Private Sub LoadYears(ByVal years As Integer, ByVal cmb As ComboBox)
        Dim i As Integer
        Dim curDate As Date = Date.Now
        Dim topYear As Integer = Date.Now.Year + years
        Dim bottomYear As Integer = Date.Now.Year - years
        For i = topYear To bottomYear Step -1
            cmb.Items.Add(i)
        Next
    End Sub

    ''' <summary>
    ''' Sets the report definition and data source names before any report is retrieved, points the
    ''' service at ServiceUrl and fills the year list.
    ''' </summary>
    Private Sub uiRptEmployeeComplete_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        rptRdlcName = "HRDLEAVERPTWS.RptPegawaiComplete.rdlc"
        dataSourceName = "HRDLEAVERPTWS_Datasource_clsEmployeeComplete"
        wsDataset.Url = ServiceUrl

        LoadYears(2, obj_tahun)

        ' VB's And binds tighter than Or, so the combos load either with a browser and a form
        ' named MainControl, or with no browser outside TransBrowser. Neither operator
        ' short-circuits, so every operand is evaluated.
        If Not Browser Is Nothing And Me.Name = "MainControl" Or Browser Is Nothing And (Application.ProductName <> "TransBrowser") Then
            DataFillFromCache(tbl_department, "gcMstDepartment_Select", "")
            DataFillFromCache(tbl_officecom, "gc_MstOffice_SelectComboDefault", "")
            ComboLink(obj_office_id, "office_id", "office_name", tbl_officecom, True)
            ComboLink(obj_department, "department_id", "department_name", tbl_department, True)

            DataFillFromCache(tbl_comp, "gc_Mstcompany_SelectComboDefault", "")
            ComboLink(obj_company, "company_id", "company_name", tbl_comp, True)
            DataFillFromCache(tbl_divisicom, "gc_Mstdivision_SelectComboDefault", "")
            ComboLink(obj_Division, "division_id", "division_name", tbl_divisicom, True)

        End If

    End Sub

    Private Sub obj_directorat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Refills tbl_office with the offices of the selected company and rebinds the office combo.
    ''' </summary>
    Private Sub obj_office_id_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DataFillFromCache(tbl_office, "gc_MstOffice_SelectComboDefault", String.Format("company_id='{0}'", obj_company.SelectedValue))
        ComboLink(obj_office_id, "office_id", "office_name", tbl_office, True)
    End Sub

    ''' <summary>
    ''' Refills tbl_department filtered by the selected company, office and division.
    ''' </summary>
    Private Sub obj_department_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DataFillFromCache(tbl_department, "gc_MstDepartment_SelectComboDefault", String.Format("company_id='{0}' and office_id='{1}' and division_id='{2}'", obj_company.SelectedValue, obj_office_id.SelectedValue, obj_Division.SelectedValue))
        ComboLink(obj_department, "Department_id", "Department_name", tbl_department, True)

    End Sub

    ''' <summary>
    ''' Reloads the full company list each time the combo opens.
    ''' </summary>
    Private Sub obj_company_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles obj_company.DropDown
        DataFillFromCache(tbl_comp, "gc_Mstcompany_SelectComboDefault", "")
        ComboLink(obj_company, "company_id", "company_name", tbl_comp, True)
    End Sub

    ''' <summary>
    ''' Enables the office combo and limits it to the selected company, so the list follows a
    ''' changed company choice.
    ''' </summary>
    Private Sub obj_office_id_DropDown1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles obj_office_id.DropDown
        obj_office_id.Enabled = True
        DataFillFromCache(tbl_officecom, "gc_MstOffice_SelectComboDefault", String.Format("company_id='{0}' ", obj_company.SelectedValue))
        ComboLink(obj_office_id, "office_id", "office_name", tbl_officecom, True)
    End Sub


    ''' <summary>
    ''' Divisions are limited by both the selected company and office.
    ''' </summary>
    Private Sub obj_Division_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles obj_Division.DropDown
        obj_Division.Enabled = True

        DataFillFromCache(tbl_divisicom, "gc_Mstdivision_SelectComboDefault", String.Format("company_id='{0}'  and office_id='{1}'", obj_company.SelectedValue, obj_office_id.SelectedValue))
        ComboLink(obj_Division, "division_id", "division_name", tbl_divisicom, True)
    End Sub


    ''' <summary>
    ''' Departments are limited by company, office and division, matching the top-down order
    ''' RetrieveReport expects.
    ''' </summary>
    Private Sub obj_department_DropDown1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles obj_department.DropDown
        obj_department.Enabled = True

        DataFillFromCache(tbl_deptcom, "gc_Mstdepartment_SelectComboDefault", String.Format("company_id='{0}'and office_id='{1}' and division_id='{2}'", obj_company.SelectedValue, obj_office_id.SelectedValue, obj_Division.SelectedValue))
        ComboLink(obj_department, "department_id", "department_name", tbl_deptcom, True)
    End Sub
End Class
