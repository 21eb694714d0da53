Imports System.Data
Imports System.Data.SqlClient
Imports Microsoft.Reporting.WinForms

''' <summary>
''' Report screen for complete employee data. RetrieveReport turns the department, unit or
''' search-category controls into a filter string, fetches rows on a background thread through the
''' web service URL, and returns one Datasource.clsEmployeeComplete object per row for the local
''' report.
''' </summary>
Public Class uiRptEmployeeComplete
    ''' <summary>
    ''' Only its Url is used here: Load copies ServiceUrl into it, and RetrieveReport passes it to
    ''' the worker thread.
    ''' </summary>
    Private wsDataset As New HRDPEGAWAIRPTWS.wsReport.wsPegawai
    Public dataset As System.Data.DataSet
    Private mdataset As System.Data.DataSet
    ''' <summary>
    ''' worker and finish are the handshake with the background thread. RetrieveReport polls them,
    ''' and ReceiveThread or ReceiveThreadByte set them from the other thread.
    ''' </summary>
    Public worker As Boolean = True
    Public finish As Boolean = False
    ''' <summary>
    ''' Kept as a field, so each call to RetrieveReport overwrites the filter built by the previous
    ''' call.
    ''' </summary>
    Private criteria As String
    Private procedure As String
    Private WithEvents fLoadingIndicator As New frmLoading
    Private tbl_MstMonth As New DataTable
    Private tbl_department As New DataTable
    Private tbl_unit As New DataTable
    Public Overrides Function RetrieveReport() As System.Collections.ArrayList
        '---------------------------------------------
        Dim dtSet As New DataSet
        Dim dtView As DataView
        Dim dtTable As DataTable = New DataTable
        Dim sortString As String
        Dim i As Integer
        '------------------ delcare if necessary parameters
        Dim department_name As String
        Dim department As ReportParameter = New ReportParameter
        Dim title As ReportParameter = New ReportParameter
        Dim year As ReportParameter = New ReportParameter
        Dim rptds As New Datasource.clsEmployeeComplete

#Region " Criteria declaration "
        Dim ArrList As ArrayList = New ArrayList
        sortString = ""
        ' Department "D1" with unit "0" and the category box unchecked gives b.department_id='D1',
        ' and the department's text becomes the report's department parameter.
        If Not obj_department.SelectedValue = "0" And obj_unit.SelectedValue = "0" And chk_category.Checked = False Then

            criteria = "b.department_id='" & obj_department.SelectedValue & "'"
            department_name = obj_department.Text.ToString()
        ElseIf Not obj_unit.SelectedValue = "0" And chk_category.Checked = False Then

            criteria = If(obj_department.SelectedValue = "0", "", "b.department_id='" & obj_department.SelectedValue & "' and ") & "b.unit_id='" & obj_unit.SelectedValue & "'"
            department_name = obj_unit.Text.ToString()
        ElseIf chk_category.Checked = True And (obj_department.SelectedValue = "0" Or obj_department.SelectedValue <> "0") Then

            If obj_category.SelectedItem = "NIK" Then
                ' Single quotes in the typed text are doubled so they stay inside the SQL string
                ' literal. NIK matches exactly, while Nama and Posisi use a contains match.
                criteria = "b.employee_personalid='" & txt_category.Text.Replace("'", "''") & "'"
            ElseIf obj_category.SelectedItem = "Nama" Then
                criteria = "b.employee_name like '%" & txt_category.Text.Replace("'", "''") & "%'"
            ElseIf obj_category.SelectedItem = "Posisi" Then
                criteria = "i.position_name like '%" & txt_category.Text.Replace("'", "''") & "%'"
            End If
            department_name = ""
        Else
            criteria = ""
            department_name = "All Department"
        End If

#End Region
        fLoadingIndicator.Show()
        fLoadingIndicator.SetMessage("")
        fLoadingIndicator.Refresh()
        Try
            ' Empties any dataset left from an earlier run before the new request starts.
            If Not dataset Is Nothing Then
                dataset.Clear()
            End If

            'web service
            Dim workthread As New clsThreadPegawaiComplete(dtSet, wsDataset.Url, _
            obj_bulan.SelectedValue, obj_tahun.Text, criteria, Me, "", "", 0, _
                                                proxy, proxyip, proxyport, _
                                                UserNameweb, UserPassword)
            Dim t As New Threading.Thread(AddressOf workthread.RetrieveReport)

            t.IsBackground = True
            t.Start()
            ' Keeps the UI responsive while waiting. The loop exits when finish turns True or when
            ' a callback sets worker to False directly.
            While worker
                Application.DoEvents()
                If finish Then
                    worker = False
                End If

            End While
            ' Resets the flags so the next call to RetrieveReport waits again instead of returning
            ' at once.
            worker = True
            finish = False

            ' If no dataset arrived through ReceiveThread, dtTable stays the new empty table and
            ' the report gets zero rows.
            If Not (mdataset Is Nothing) Then
                dtTable = mdataset.Tables(0)
            End If
            ' sortString is always empty at this point, so the view is not filtered.
            dtTable.DefaultView.RowFilter = sortString

        Catch ex As Exception
            fLoadingIndicator.Hide()
            ' Hides the loading form first, then raises a new plain Exception that carries only
            ' the original message.
            Throw New Exception(ex.Message)
        Finally
        End Try

        dtView = dtTable.DefaultView
        ' Builds a fresh object for each view row so the ArrayList holds separate instances. The
        ' no field is one-based, so row 0 becomes no = 1.
        For i = 0 To dtView.Count - 1
            rptds = New Datasource.clsEmployeeComplete
            With rptds
                .no = i + 1
                .employee_id = IsDbNull(dtView(i)("employee_id"), "")
                .employee_name = IsDbNull(dtView(i)("employee_name"), "")
                .nik = IsDbNull(dtView(i)("employee_personalid"), "")
                ' Null dates are set to Nothing rather than given a fallback value, so the report
                ' shows them as empty.
                If Not dtView(i)("employee_entrydate") Is System.DBNull.Value Then
                    .entrydate = IsDbNull(dtView(i)("employee_entrydate"), "")
                Else
                    .entrydate = Nothing
                End If

                If Not dtView(i)("employee_dateofbirth") Is System.DBNull.Value Then
                    .dateofbirth = IsDbNull(dtView(i)("employee_dateofbirth"), "")
                Else
                    .dateofbirth = Nothing
                End If

                If Not dtView(i)("employee_outdate") Is System.DBNull.Value Then
                    .outdate = IsDbNull(dtView(i)("employee_outdate"), "")
                Else
                    .outdate = Nothing
                End If

                .placeofbirth_name = IsDbNull(dtView(i)("placeofbirth_name"), "")
                .gender = IsDbNull(dtView(i)("employee_gender"), "")
                .religion = IsDbNull(dtView(i)("employee_religion"), "")
                .bloodtype = IsDbNull(dtView(i)("employee_bloodtype"), "")
                .citizenship = IsDbNull(dtView(i)("employee_citizenship"), "")
                .jamsostek_no = IsDbNull(dtView(i)("employee_jamsostek"), "")
                .bpjs_kesehatan = IsDbNull(dtView(i)("bpjs_kesehatan_no"), "")
                .fingerid = IsDbNull(dtView(i)("employee_fingerid"), "")
                .ktp = IsDbNull(dtView(i)("employee_idno"), "")
                .address1 = IsDbNull(dtView(i)("employee_address1"), "")
                .address2 = IsDbNull(dtView(i)("employee_address2"), "")
                .telp1 = IsDbNull(dtView(i)("employee_notelp1"), "")
                .telp2 = IsDbNull(dtView(i)("employee_notelp2"), "")
                .npwp = IsDbNull(dtView(i)("employee_npwp"), "")
                .division_name = IsDbNull(dtView(i)("division_name"), "")
                .department_name = IsDbNull(dtView(i)("department_name"), "")
                .unit_name = IsDbNull(dtView(i)("unit_name"), "")
                .grade_name = IsDbNull(dtView(i)("grade_name"), "")
                .race_name = IsDbNull(dtView(i)("race_name"), "")
                .position_name = IsDbNull(dtView(i)("position_name"), "")
                .deleted = IsDbNull(dtView(i)("employee_deleted"), "")
                .employeetype_name = IsDbNull(dtView(i)("employeetype_name"), "")
                .employeetypedetail_name = IsDbNull(dtView(i)("employeetypedetail_name"), "")
                .ptkp_name = IsDbNull(dtView(i)("ptkp_name"), "")
                .jamsostekflag = IsDbNull(dtView(i)("employee_jamsostekflag"), "")
                .office_name = IsDbNull(dtView(i)("office_name"), "")
                ' Weight and height get 0 as their fallback, while the other columns get an empty
                ' string.
                .weight = IsDbNull(dtView(i)("employee_weight"), 0)
                .height = IsDbNull(dtView(i)("employee_height"), 0)
                .costcenter = IsDbNull(dtView(i)("employee_costcenter"), "")
                .npwp = IsDbNull(dtView(i)("employee_npwp"), "")
                .maritalstatus = IsDbNull(dtView(i)("employee_maritalstatus"), "")
                .employeerekening_no = IsDbNull(dtView(i)("employeerekening_no"), "")
                .employee_mail = IsDbNull(dtView(i)("employee_mail"), "")
                If Not dtView(i)("employeecontract_enddate") Is System.DBNull.Value Then
                    .endcontract = IsDbNull(dtView(i)("employeecontract_enddate"), "")
                Else
                    .endcontract = Nothing
                End If
                .employee_kkno = IsDbNull(dtView(i)("employee_kkno"), "")
            End With
            ArrList.Add(rptds)
        Next i
        '--------- Parameters

        Dim ReportTitle As New ReportParameter("ReportTitle", "LAPORAN DATA KARYAWAN")
        Dim ReportPeriode As New ReportParameter("periode", "Periode : " & obj_bulan.Text + " " + obj_tahun.Text)


        ' Parameters are set one at a time. Any error here is caught without being rethrown, and
        ' the loading form is hidden in either case.
        Try
            department = New ReportParameter("department", department_name)
            objReportViewer.LocalReport.SetParameters(New ReportParameter() {ReportTitle})
            objReportViewer.LocalReport.SetParameters(New ReportParameter() {ReportPeriode})
            objReportViewer.LocalReport.SetParameters(New ReportParameter() {department})
        Catch ex As Exception
        Finally
            fLoadingIndicator.Hide()
        End Try
        Return ArrList
    End Function

    ''' <summary>
    ''' Called with the worker's result. RetrieveReport reads mds through mdataset, and the flag
    ''' values end its wait loop.
    ''' </summary>
    Public Sub ReceiveThread(ByVal mds As System.Data.DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        mdataset = mds
        finish = mfinish
        worker = mworker
    End Sub

    ''' <summary>
    ''' Stores the result in the public dataset field instead of mdataset, so RetrieveReport's table
    ''' read does not use it.
    ''' </summary>
    Public Sub ReceiveThreadByte(ByVal mds As System.Data.DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        dataset = mds
        finish = mfinish
        worker = mworker
    End Sub

    Private Sub Condition()
        ''------- add criteria 
    End Sub

    ''' <summary>
    ''' Fills the combo in descending order from the current year plus years down to the current
    ''' year minus years. For example, years = 2 in year Y adds Y+2, Y+1, Y, Y-1 and Y-2, which is
    ''' five items.
    ''' </summary>
    Private Sub LoadYears(ByVal years As Integer, ByVal cmb As ComboBox)
        Dim day As DateTime = DateTime.Now
        Dim to_year As Integer = Year(System.DateTime.Now) + years
        Dim i As Integer
        Dim fr_year As Integer = Year(System.DateTime.Now) - years
        For i = to_year To fr_year Step -1
            cmb.Items.Add(i)
        Next
    End Sub

    ''' <summary>
    ''' Sets which rdlc and data source name the report uses, and points the web service at
    ''' ServiceUrl before any retrieval can run.
    ''' </summary>
    Private Sub uiRptEmployeeComplete_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.rptRdlcName = "HRDPEGAWAIRPTWS.RptPegawaiComplete.rdlc"
        Me.DataSourceName = "HRDPEGAWAIRPTWS_Datasource_clsEmployeeComplete"
        Me.wsDataset.Url = Me.ServiceUrl
        Call LoadYears(2, obj_tahun)

        ' And binds tighter than Or here. The lookups load either when hosted in a Browser as
        ' MainControl, or when there is no Browser and the application is not TransBrowser.
        If Not (Me.Browser Is Nothing) And Me.Name = "MainControl" Or _
            (Me.Browser Is Nothing) And Not (Application.ProductName = "TransBrowser") Then
            ' Month names come from the cached general table filtered to general_type
            ' 'Month_name', with general_code as the combo value.
            DataFillFromCache(tbl_MstMonth, "gcMstGeneral_Select", "general_type = 'Month_name'")
            ComboLink(Me.obj_bulan, "general_code", "general_name", tbl_MstMonth, True)

            DataFillFromCache(tbl_department, "gcMstDepartment_Select", "")
            DataFillFromCache(tbl_unit, "gcMstUnit_Select", "")
            ComboLink(Me.obj_department, "department_id", "department_name", tbl_department, True)
            ComboLink(Me.obj_unit, "unit_id", "unit_name", tbl_unit, True)
        End If

    End Sub
End Class
