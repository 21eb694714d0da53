' Builds the data for an all-employee salary recap report (a local RDLC report) and can export the
' fetched rows to CSV. RetrieveReport starts a background thread that calls the web service, then
' pumps UI messages until ReceiveThread stores the returned DataSet and flips the shared
' finish/worker flags. It maps each row of the first table into a clsSalsummary item for the
' report, and keeps that table in tbl_Export for the export button. On load, it sets up the
' report, loads the month, department and unit combos from cache, and fills the year list. The
' unit combo is reloaded for the chosen department each time it drops down.
Imports System.Threading
Imports HRDSALRPT.ClsHRSalRpt
Imports Microsoft.Reporting.WinForms
Imports System.Web.Services


Public Class uiRptRekapGajiAll
    Inherits uiRptBase
    ''' <summary>
    ''' Web service proxy; its Url is set on load and handed to the worker thread on every
    ''' RetrieveReport call.
    ''' </summary>
    Dim wsDataset As New wsRekapSal.wsRekapSal
    Private WithEvents fLoadingIndicator As New frmLoading
    ''' <summary>
    ''' Result delivered by ReceiveThread; RetrieveReport reads its first table once the wait loop
    ''' ends.
    ''' </summary>
    Private dataset As DataSet
    Private criteria As String
    ''' <summary>
    ''' Handshake flags: the wait loop runs while worker is True and stops once finish becomes True.
    ''' RetrieveReport sets them back to True/False afterwards.
    ''' </summary>
    Public worker As Boolean = True
    Public finish As Boolean = False

    Private tbl_MstMonth As DataTable = New DataTable()
    Private tbl_Department As DataTable = New DataTable()
    Private tbl_Unit As DataTable = New DataTable

    ''' <summary>
    ''' Last table fetched by RetrieveReport; this is what Button1 exports.
    ''' </summary>
    Private tbl_Export As DataTable = New DataTable()

    Public Overrides Function RetrieveReport() As ArrayList
        Dim Retval As ArrayList = New ArrayList
        Dim msgret As New DataSet
        Dim view As DataView
        Dim tmpdt As String
        Dim loopdt As Integer

        Dim rptDataItem As HRDSALRPT.Datasource.clsSalsummary = New HRDSALRPT.Datasource.clsSalsummary
        Dim Rptparam As New ReportParameter
        Dim Rptparamdate As New ReportParameter

        Dim datatable As DataTable = New DataTable

        tmpdt = ""

        fLoadingIndicator.Show()
        fLoadingIndicator.SetMessage("")
        fLoadingIndicator.Refresh()
        ' Any failure here, including the one rethrown below, is caught and shown to the user. The caller
        ' gets the rows added so far, possibly none, and the loading form is hidden either way.
        Try

            Try
                If Not dataset Is Nothing Then
                    ' Empties the previous run's rows before the new request is started.
                    dataset.Clear()
                End If
                'Introducing Thread
                Dim clsthread As clsThreadRekapAll = _
                    New clsThreadRekapAll(msgret, wsDataset.Url, Me, obj_department.SelectedValue, obj_unit_id.SelectedValue, obj_Month.SelectedValue, obj_Year.Text, _CHANNEL, 0, proxy, proxyip, proxyport, UserNameweb, UserPassword)
                Dim thrLoadData As Thread = New Thread(AddressOf clsthread.RetrieveReport)
                ' A background thread does not keep the process alive if the application closes
                ' mid-request.
                thrLoadData.IsBackground = True
                thrLoadData.Start()

                'Application being execute more safety
                While worker

                    ' Keeps the loading form and the rest of the UI painting while this thread
                    ' polls the flags set by ReceiveThread.
                    System.Windows.Forms.Application.DoEvents()
                    If finish Then
                        worker = False
                        Exit While
                    End If
                End While

                ' Restores the flags for the next call; if worker stayed False, the next While
                ' loop would be skipped and the old or cleared dataset read at once.
                worker = True
                finish = False
                ' If no DataSet arrived, datatable stays the new empty table, so the loop below
                ' adds nothing and an empty list is returned.
                If Not dataset Is Nothing Then
                    datatable = dataset.Tables(0)
                End If

                datatable.DefaultView.RowFilter = tmpdt
            Catch ex As Exception
                Throw New Exception(ex.Message)
            Finally

            End Try

            view = datatable.DefaultView
            ' Stored whether or not rows came back, so an export after a failed fetch sees an
            ' empty table.
            tbl_Export = datatable

            For loopdt = 0 To view.Count - 1

                rptDataItem = New HRDSALRPT.Datasource.clsSalsummary

                With rptDataItem
                    ' Row numbers are 1-based: the view's first row (index 0) gets no = 1.
                    .no = loopdt + 1
                    .employee_personalid = IsDbNull(view.Item(loopdt)("employee_personalid"), "")
                    .employee_name = IsDbNull(view.Item(loopdt)("employee_name"), "")
                    .rekening_no = IsDbNull(view.Item(loopdt)("employeerekening_no"), "")
                    .division_name = IsDbNull(view.Item(loopdt)("division_name"), "")
                    .department_name = IsDbNull(view.Item(loopdt)("department_name"), "")
                    .unit_name = IsDbNull(view.Item(loopdt)("unit_name"), "")
                    .position_name = IsDbNull(view.Item(loopdt)("position_name"), "")
                    .employee_entrydate = IsDbNull(view.Item(loopdt)("employee_entrydate"), "")
                    .Gaji_pokok = IsDbNull(view.Item(loopdt)("Gaji_Pokok"), 0)
                    .Uang_Lembur = IsDbNull(view.Item(loopdt)("Uang_Lembur"), 0)
                    .Uang_makan = IsDbNull(view.Item(loopdt)("Uang_makan"), 0)
                    .Uang_Transport = IsDbNull(view.Item(loopdt)("Uang_Transport"), 0)
                    .UML = IsDbNull(view.Item(loopdt)("UML"), 0)
                    .Tunj_Jabatan = IsDbNull(view.Item(loopdt)("Tunj_Jabatan"), 0)
                    .Tunjangan_Kemahalan = IsDbNull(view.Item(loopdt)("Tunjangan_Kemahalan"), 0)
                    .Fixed_Over_Time = IsDbNull(view.Item(loopdt)("Fixed_Over_Time"), 0)
                    .Lain_lain_penambah = IsDbNull(view.Item(loopdt)("Lain_lain_penambah"), 0)
                    ' Kerajinan alone is tested for DBNull explicitly; a null value gives 0.
                    If view.Item(loopdt)("Kerajinan") IsNot DBNull.Value Then
                        .kerajinan = IsDbNull(view.Item(loopdt)("Kerajinan"), 0)
                    Else
                        .kerajinan = 0
                    End If

                    .iuran_koperasi = IsDbNull(view.Item(loopdt)("iuran_koperasi"), 0)
                    .koperasi_wajib = IsDbNull(view.Item(loopdt)("koperasi_wajib"), 0)
                    .pinjaman = IsDbNull(view.Item(loopdt)("pinjaman"), 0)
                    .potongan_lain = IsDbNull(view.Item(loopdt)("potongan_lain"), 0)
                    .jamsostek = IsDbNull(view.Item(loopdt)("jamsostek"), 0)
                    .take_home_pay = IsDbNull(view.Item(loopdt)("take_home_pay"), 0)
                    .pkp = IsDbNull(view.Item(loopdt)("pkp"), 0)
                    .pajak = IsDbNull(view.Item(loopdt)("pajak"), 0)
                    ' Month uses the combo's displayed text, not its SelectedValue, so the report
                    ' shows the month name.
                    .bulan = obj_Month.Text
                    .tahun = obj_Year.Text
                End With

                Retval.Add(rptDataItem)
            Next

            Rptparam = New ReportParameter("ReportTitle", "Report HRD")
            Rptparamdate = New ReportParameter("periode", "")

            ' Each SetParameters call passes one parameter, so the title and the empty period are
            ' set separately.
            objReportViewer.LocalReport.SetParameters(New ReportParameter() {Rptparam})
            objReportViewer.LocalReport.SetParameters(New ReportParameter() {Rptparamdate})

        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(" Failed to Load Report " & vbNewLine & " Message : " & ex.Message, "Failed", Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
        Finally
            fLoadingIndicator.Hide()
        End Try

        Return Retval
    End Function

    Public Sub ReceiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        ' The dataset is assigned before the flags change, so it is already in place when the wait
        ' loop sees finish and exits.
        dataset = mds
        finish = mfinish
        worker = mworker
    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub uiRptSlipGaji_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        'Setting Report Configuration
        rptRdlcName = "HRDSALRPT.rptRekapGajiAll.rdlc"
        DataSourceName = "HRDSALRPT_Datasource_clsSalsummary"

        ' Must be set here because RetrieveReport passes wsDataset.Url to the worker thread.
        wsDataset.Url = ServiceUrl
        'End Report Configuration

        If Not Browser Is Nothing And Me.Name = "MainControl" Or (Browser Is Nothing And Application.ProductName <> "TransBrowser") Then

            ' Combos are filled only when And binds before Or: (a Browser exists and the control
            ' is named "MainControl") or (no Browser and the product is not "TransBrowser").
            DataFillFromCache(tbl_MstMonth, "gcMstGeneral_Select", "general_type = 'Month_name'", "")
            DataFillFromCache(tbl_Department, "gcMstDepartment_Select", "", "")
            DataFillFromCache(tbl_Unit, "gcMstUnit_Select", "", "")

            ComboLink(obj_Month, "general_code", "general_name", tbl_MstMonth, True)
            ComboLink(obj_department, "department_id", "department_name", tbl_Department, True)
            ComboLink(obj_unit_id, "unit_id", "unit_name", tbl_Unit, True)

        End If


        Me.obj_Year.Items.Clear()
        ' Years run from 2012 to next year inclusive, which is (current year − 2011) + 1 entries.
        For i = 2012 To Date.Now.Year + 1
            Me.obj_Year.Items.Add(i)
        Next

    End Sub

    ''' <summary>
    ''' Returns False only when ConvertToCsv reports failure. An empty table, a cancelled dialog or
    ''' a caught exception all still return True.
    ''' </summary>
    Function ExportToCsv(ByVal dt As DataTable) As Boolean

        Dim pathCvs As String = ""
        Dim ds As DataTable = New DataTable()
        Dim status As Boolean = False

        Dim dlg As SaveFileDialog = New SaveFileDialog()
        With dlg
            .FileName = Me.Name & "1.csv"
            .DefaultExt = "csv"
            .Filter = "All Files (*.*)|*.*|CSV (*.csv)|*.csv|Text Files (*.txt)|*.txt"
            ' FilterIndex is 1-based, so 2 preselects the CSV entry of the filter list.
            .FilterIndex = 2
            .Title = "Save File As"

        End With

        ds = dt

        If Not ds Is Nothing And ds.Rows.Count <> 0 Then


            If dlg.ShowDialog() = DialogResult.OK Then
                pathCvs = dlg.FileName

                Try
                    ' The Finally block restores the arrow cursor even when the conversion throws.
                    Cursor = Cursors.WaitCursor
                    status = clsUtil.ConvertToCsv(ds, pathCvs)
                    If Not status Then
                        System.Windows.Forms.MessageBox.Show(" Failed to Export ", "Failed", Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
                        dlg.Dispose()
                        Return False
                    End If

                    System.Windows.Forms.MessageBox.Show("Data Has Been Exported.")
                Catch ex As Exception
                    System.Windows.Forms.MessageBox.Show(" Failed to Export " & vbNewLine & " Message : " & ex.Message, "Failed", Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)

                Finally
                    Cursor = Cursors.Arrow
                End Try
            End If
        End If

        dlg.Dispose()
        Return True
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The Boolean result is ignored; ExportToCsv already reports success or failure to the
        ' user.
        ExportToCsv(tbl_Export)
    End Sub

    Private Sub obj_unit_id_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_unit_id.DropDown
        obj_unit_id.Enabled = True
        ' Reloads the units each time the list opens, filtered by the current department, using a
        ' different cache query than the load. For example, a department value of 5 gives the
        ' filter department_id='5'.
        DataFillFromCache(tbl_Unit, "gc_Mstunit_SelectComboDefault", String.Format("department_id='{0}'", obj_department.SelectedValue), "")
        ComboLink(obj_unit_id, "unit_id", "unit_name", tbl_Unit, True)
    End Sub

End Class
