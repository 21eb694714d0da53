' Builds the attendance report rows for the inherited report viewer. RetrieveReport shows a
' loading form and starts a clsThreadAbsensi worker on a background thread, passing it the date
' range, channel, proxy settings and credentials. It then pumps UI events until the worker flags
' change, reads the first table of the dataset handed over through ReceiveThread, and maps each
' row into a clsAbsensiDetil. The form's Load handler must run first to set the report file, data
' source name and service URL.
Option Explicit On
Public Class uiRptAbsensi
    Inherits uiRptBase
    Dim wsDataset As New wsReportAbs.wsAbsensi
    Private WithEvents fLoadingIndicator As New frmLoading
    Private dataset As DataSet
    Private criteria As String
    ''' <summary>
    ''' worker and finish are a handshake shared with the background thread. RetrieveReport waits
    ''' while worker is True, and ReceiveThread overwrites both flags.
    ''' </summary>
    Public worker As Boolean = True
    Public finish As Boolean = False
    Public Overrides Function RetrieveReport() As ArrayList
        Dim lists As New ArrayList
        Dim dts As New DataSet
        Dim data As DataView
        Dim filter As String
        Dim i As Integer
        Dim mDetail As New Datasource.clsAbsensiDetil
        Dim mParam, mFilter As Microsoft.Reporting.WinForms.ReportParameter
        mParam = New Microsoft.Reporting.WinForms.ReportParameter
        mFilter = New Microsoft.Reporting.WinForms.ReportParameter
        Dim dtz As New DataTable
        filter = ""
        fLoadingIndicator.Show()
        fLoadingIndicator.SetMessage("")
        fLoadingIndicator.Refresh()
        ' Any exception below is shown in a message box, and the caller gets whatever rows were added
        ' before the failure.
        Try
            Try
                ' This only empties the previous run's tables, because ReceiveThread replaces the
                ' field with a new dataset.
                If Not dataset Is Nothing Then dataset.Clear()
                Dim thRecruitment As New clsThreadAbsensi(dts, wsDataset.Url, Me, obj_datefrom.Value, obj_dateto.Value, _CHANNEL, 0, proxy, proxyip, proxyport, UserNameweb, UserPassword)
                Dim thrdRecruitment As New Threading.Thread(AddressOf thRecruitment.RetrieveReport)
                thrdRecruitment.IsBackground = True
                thrdRecruitment.Start()
                ' The loop exits when finish becomes True, or when ReceiveThread sets worker to
                ' False directly. DoEvents keeps the loading form painted and lets other UI events
                ' run while the loop spins.
                While worker = True
                    Application.DoEvents()
                    'check thread if finish process
                    If finish = True Then
                        worker = False
                    End If
                End While
                ' Resetting both flags here lets the next RetrieveReport call wait again instead
                ' of returning at once.
                worker = True
                finish = False
                'reset status thread
                If Not dataset Is Nothing Then dtz = dataset.Tables(0)
                ' filter is always empty here, so no rows are filtered out.
                dtz.DefaultView.RowFilter = filter
            Catch ex As Exception
                Throw New Exception(ex.Message)
            Finally

            End Try
            data = dtz.DefaultView

            ' Columns are looked up by name, so a missing column throws and ends up in the outer
            ' message box.
            For i = 0 To data.Count - 1

                mDetail = New Datasource.clsAbsensiDetil
                With mDetail
                    .departemen = clsUtil.IsDbNull(data.Item(i).Item("department_name"), "")
                    .division = clsUtil.IsDbNull(data.Item(i).Item("division_name"), "")
                    .NIK = clsUtil.IsDbNull(data.Item(i).Item("employee_personalid"), "")
                    .employee_name = clsUtil.IsDbNull(data.Item(i).Item("employee_name"), "")
                    .position = clsUtil.IsDbNull(data.Item(i).Item("position_name"), "")
                    .tgl_absen = clsUtil.IsDbNull(data.Item(i).Item("absence_date"), "")
                    .jam_masuk = clsUtil.IsDbNull(data.Item(i).Item("absence_tin"), "")
                    .jam_keluar = clsUtil.IsDbNull(data.Item(i).Item("absence_tout"), "")
                    .terlambat = clsUtil.IsDbNull(data.Item(i).Item("telat"), "")
                    .status_hari = clsUtil.IsDbNull(data.Item(i).Item("absence_code"), "")
                    .status_absen = clsUtil.IsDbNull(data.Item(i).Item("status_absen"), "")
                    .shift_in = clsUtil.IsDbNull(data.Item(i).Item("shift_starttime"), "")
                    .shift_out = clsUtil.IsDbNull(data.Item(i).Item("shift_endtime"), "")
                End With

                lists.Add(mDetail)

            Next

            mParam = New Microsoft.Reporting.WinForms.ReportParameter("ReportTitle", "Report HRD")
            ' Both dates use dd-MM-yyyy and are joined with " s/d ".
            mFilter = New Microsoft.Reporting.WinForms.ReportParameter("periode", "Periode : " & obj_datefrom.Value.ToString("dd-MM-yyyy") & " s/d " & obj_dateto.Value.ToString("dd-MM-yyyy"))
            objReportViewer.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter() {mParam})
            objReportViewer.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter() {mFilter})
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            fLoadingIndicator.Hide()
        End Try
        Return lists
    End Function

    ''' <summary>
    ''' Takes the result dataset and the loop flags in one call.
    ''' </summary>
    Public Sub ReceiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        dataset = mds
        finish = mfinish
        worker = mworker
    End Sub

    Private Sub uiRptAbsensi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' These names tell the inherited viewer which embedded report definition and data source
        ' to bind the returned list to.
        rptRdlcName = "HRDABSRPTWS.RptAbsensi.rdlc"
        DataSourceName = "HRDABSRPTWS_Datasource_clsAbsensiDetil"
        wsDataset.Url = ServiceUrl
    End Sub
End Class
