' Runs a report of per-employee figures for a chosen department, unit, month and year. On load,
' cached tables fill the month, department and unit combo boxes and a year list. RetrieveReport
' starts a clsThreadAbsen worker on a background thread, then keeps the UI loop running until
' ReceiveThread sets the shared finish or worker flags. It then turns each row of the returned
' DataSet's first table into a numbered Datasource.clsAbsen and sets three report parameters.
' Opening the unit drop-down reloads the units, filtered by the selected department.
Imports System.Threading

Public Class uiRptAbsen

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Only its Url is used here. Load sets it from ServiceUrl, and RetrieveReport hands it to the
    ''' worker thread.
    ''' </summary>
    Private wsDataset As New wsDalvoRio.wsDalvoRio
    Private WithEvents fLoadingIndicator As New frmLoading

    ''' <summary>
    ''' Written by ReceiveThread and read by RetrieveReport after the wait loop ends. A result left
    ''' over from an earlier run is cleared before the next run starts.
    ''' </summary>
    Private dataset As DataSet
    Private criteria As String

    ''' <summary>
    ''' Handshake flags between RetrieveReport and ReceiveThread. The wait loop runs while worker is
    ''' True and stops when finish becomes True or worker is set to False.
    ''' </summary>
    Public worker As Boolean = True
    Public finish As Boolean = False

    Private tbl_MstMonth As New DataTable
    Private tbl_Department As New DataTable
    Private tbl_MstEmployee_unit As New DataTable

    ''' <summary>
    ''' Returns one clsAbsen per row of the fetched table, numbered from 1. If no DataSet comes
    ''' back, or an error is caught, it returns whatever list was built so far, which may be empty.
    ''' </summary>
    Public Overrides Function RetrieveReport() As System.Collections.ArrayList
        Dim listClsReports As New ArrayList
        Dim mds As New DataSet
        Dim view As DataView

        Dim datasource As New Datasource.clsAbsen
        Dim dt As DataTable

        Dim rp1 As New Microsoft.Reporting.WinForms.ReportParameter
        Dim rp2 As New Microsoft.Reporting.WinForms.ReportParameter
        Dim rp3 As New Microsoft.Reporting.WinForms.ReportParameter

        dt = New DataTable

        Dim dep As String = ""
        Dim uni As String = ""
        Dim crit_bulan As String = ""
        Dim noindex As Integer = 1

        fLoadingIndicator.Show()
        fLoadingIndicator.SetMessage("")
        fLoadingIndicator.Refresh()
        'CONTOH MENGGUNAKAN THREAD
        Try
            Try
                ' Clears the previous run's rows. The field itself is replaced when ReceiveThread
                ' delivers the new result.
                If (dataset IsNot Nothing) Then
                    dataset.Clear()
                End If
                ' Start the thread that retrieves the report.
                Dim t As Thread
                ' The worker gets a new DataSet, the service URL, this form, the current combo
                ' selections and year text, the channel, a zero, the proxy settings and the web
                ' credentials.
                Dim rptsvr As New clsThreadAbsen(mds, wsDataset.Url, Me, obj_department.SelectedValue, obj_Month.SelectedValue, obj_Year.Text, obj_Unit_id.SelectedValue _
                                                        , _CHANNEL, 0, proxy, proxyip, proxyport, UserNameweb, UserPassword)

                t = New Thread(AddressOf rptsvr.RetrieveReport)
                ' As a background thread, it does not keep the process alive when the application
                ' exits.
                t.IsBackground = True
                t.Start()
                ' Pumps Windows messages so the form stays responsive while it waits. The loop has
                ' no timeout, so it ends only when ReceiveThread sets finish to True or worker to
                ' False.
                While worker = True
                    Application.DoEvents()
                    If finish = True Then
                        worker = False
                    End If
                End While
                ' Resets the flags so that the next RetrieveReport call waits again.
                worker = True
                finish = False
                ' With no DataSet, dt stays the empty table created earlier, so the row loop below
                ' does nothing.
                If dataset IsNot Nothing Then
                    dt = dataset.Tables(0)
                End If
                ' crit_bulan is still empty here, so the filter keeps every row.
                dt.DefaultView.RowFilter = crit_bulan
                'CONTOH MENGGUNAKAN THREAD
            Catch ex As Exception
                ' Only the message is kept. The outer Catch shows it in a MessageBox.
                Throw New Exception(ex.Message)
            Finally
            End Try


            view = dt.DefaultView

            ' Numeric columns fall back to 0 and text columns to "" when the value is DBNull.
            For intCount As Integer = 0 To view.Count - 1
                datasource = New Datasource.clsAbsen
                With datasource
                    .employee_personalid = clsUtil.IsDbNull(view.Item(intCount).Item("employee_personalid"), "")
                    .nik = clsUtil.IsDbNull(view.Item(intCount).Item("nik"), "")
                    .dinas = clsUtil.IsDbNull(view.Item(intCount).Item("dinas"), 0)
                    .q = clsUtil.IsDbNull(view.Item(intCount).Item("q"), 0)
                    .menit = clsUtil.IsDbNull(view.Item(intCount).Item("menit"), 0)
                    .sakit = clsUtil.IsDbNull(view.Item(intCount).Item("sakit"), 0)
                    .izin = clsUtil.IsDbNull(view.Item(intCount).Item("izin"), 0)
                    .tk = clsUtil.IsDbNull(view.Item(intCount).Item("tk"), 0)
                    .hdr = clsUtil.IsDbNull(view.Item(intCount).Item("hdr"), 0)
                    .hakcuti = clsUtil.IsDbNull(view.Item(intCount).Item("hakcuti"), 0)
                    .dipakai = clsUtil.IsDbNull(view.Item(intCount).Item("dipakai"), 0)
                    .sisacuti = clsUtil.IsDbNull(view.Item(intCount).Item("sisacuti"), 0)
                    .cuti_tahunan = clsUtil.IsDbNull(view.Item(intCount).Item("cuti_tahunan"), 0)
                    .cuti_bersama = clsUtil.IsDbNull(view.Item(intCount).Item("cuti_bersama"), 0)
                    .cuti_extra = clsUtil.IsDbNull(view.Item(intCount).Item("cuti_extra"), 0)
                    .shift = clsUtil.IsDbNull(view.Item(intCount).Item("shift"), 0)
                    .uangshift = clsUtil.IsDbNull(view.Item(intCount).Item("uangshift"), 0)
                    .jmljamlembur = clsUtil.IsDbNull(view.Item(intCount).Item("jmljamlembur"), 0)
                    .uangmknlembur = clsUtil.IsDbNull(view.Item(intCount).Item("uangmknlembur"), 0)

                    ' Unlike the other text columns, employee_name and position_name become
                    ' Nothing rather than "" when the value is DBNull.
                    If view.Item(intCount).Item("employee_name") Is System.DBNull.Value Then
                        .employee_name = Nothing
                    Else
                        .employee_name = clsUtil.IsDbNull(view.Item(intCount).Item("employee_name"), "")
                    End If
                    If view.Item(intCount).Item("position_name") Is System.DBNull.Value Then
                        .position_name = Nothing
                    Else
                        .position_name = clsUtil.IsDbNull(view.Item(intCount).Item("position_name"), "")
                    End If

                    .hkx1 = clsUtil.IsDbNull(view.Item(intCount).Item("hkx1"), 0)
                    .hkx2 = clsUtil.IsDbNull(view.Item(intCount).Item("hkx2"), 0)
                    .hlx2 = clsUtil.IsDbNull(view.Item(intCount).Item("hlx2"), 0)
                    .hlx3 = clsUtil.IsDbNull(view.Item(intCount).Item("hlx3"), 0)
                    .hlx4 = clsUtil.IsDbNull(view.Item(intCount).Item("hlx4"), 0)
                    .jamuml = clsUtil.IsDbNull(view.Item(intCount).Item("jamuml"), 0)

                    .department_name = clsUtil.IsDbNull(view.Item(intCount).Item("department_name"), "")
                    .unit_name = clsUtil.IsDbNull(view.Item(intCount).Item("unit_name"), "")
                    .absen_createby = clsUtil.IsDbNull(view.Item(intCount).Item("absen_createby"), "")
                    .absen_createdate = clsUtil.IsDbNull(view.Item(intCount).Item("absen_createdate"), "")
                    .absen_modifyby = clsUtil.IsDbNull(view.Item(intCount).Item("absen_modifyby"), "")
                    .absen_modifydate = clsUtil.IsDbNull(view.Item(intCount).Item("absen_modifydate"), "")
                    ' Sequence number in view order, so the third row of the view gets 3.
                    .no = noindex

                End With
                noindex = noindex + 1
                listClsReports.Add(datasource)
            Next

            ' An empty or "0" selected value means no department was chosen, and the label becomes
            ' " All Department" with a leading space. The unit label below is left blank in that
            ' case.
            If obj_department.SelectedValue = "" Or obj_department.SelectedValue = "0" Then
                dep = " All Department"
            Else
                dep = obj_department.Text
            End If
            If obj_Unit_id.SelectedValue = "" Or obj_Unit_id.SelectedValue = "0" Then
                uni = ""
            Else
                uni = obj_Unit_id.Text
            End If

            rp1 = New Microsoft.Reporting.WinForms.ReportParameter("dep", dep)
            rp2 = New Microsoft.Reporting.WinForms.ReportParameter("unit", uni)
            ' Combines the month's display text, a space, and the year text.
            rp3 = New Microsoft.Reporting.WinForms.ReportParameter("bulan", obj_Month.Text + " " + obj_Year.Text)

            ' Each call passes a one-element array, so the three parameters are set one after
            ' another.
            objReportViewer.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter() {rp1})
            objReportViewer.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter() {rp2})
            objReportViewer.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter() {rp3})
        Catch ex As Exception
            ' The error is not rethrown. The caller still gets the list as it stood when the
            ' failure happened.
            MessageBox.Show(ex.Message)
        Finally
            fLoadingIndicator.Hide()
        End Try

        Return listClsReports
    End Function

    ''' <summary>
    ''' Callback that delivers the result. Passing mfinish True, or mworker False, releases the wait
    ''' loop in RetrieveReport.
    ''' </summary>
    Public Sub ReceiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        dataset = mds
        finish = mfinish
        worker = mworker
    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Sets the report definition, the data source name that the report binds to, and the service
    ''' URL before any report can be retrieved.
    ''' </summary>
    Private Sub uiRptSlipGaji_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        rptRdlcName = "TELTETRA.rptdalvorio.rdlc"
        DataSourceName = "TELTETRA_Datasource_clsAbsen"
        wsDataset.Url = ServiceUrl

        ' Combos are filled only when Browser is set and the control is named MainControl, or when
        ' there is no Browser and the product is not TransBrowser. The year list is filled in
        ' every case.
        If (Browser IsNot Nothing And Me.Name = "MainControl") Or (Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then
            DataFillFromCache(tbl_MstMonth, "gcMstGeneral_Select", "general_type = 'Month_name'", "")
            DataFillFromCache(tbl_Department, "gcMstDepartment_Select", "", "")
            ComboLink(obj_Month, "general_code", "general_name", tbl_MstMonth, True)
            ComboLink(obj_department, "department_id", "department_name", tbl_Department, True)

            DataFillFromCache(tbl_MstEmployee_unit, "gc_Mstunit_SelectComboDefault", "", "")
            ComboLink(obj_Unit_id, "unit_id", "unit_name", tbl_MstEmployee_unit, True)


        End If

        obj_Year.Items.Clear()
        ' Years from 2010 through next year inclusive, so the list holds current year minus 2010
        ' plus 2 entries.
        For i As Integer = 2010 To Date.Now.Year + 1
            obj_Year.Items.Add(i)
        Next


    End Sub

    ''' <summary>
    ''' Reloads units on every drop-down, filtering on the selected department_id formatted into the
    ''' filter string. The result replaces the unfiltered list that was loaded at startup.
    ''' </summary>
    Private Sub obj_unit_id_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Unit_id.DropDown
        obj_Unit_id.Enabled = True
        DataFillFromCache(tbl_MstEmployee_unit, "gc_Mstunit_SelectComboDefault", String.Format("department_id='{0}'", obj_department.SelectedValue), "")
        ComboLink(obj_Unit_id, "unit_id", "unit_name", tbl_MstEmployee_unit, True)
    End Sub
End Class
