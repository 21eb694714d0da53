' Builds the data rows for the exited-employees report. RetrieveReport starts a background
' clsThreadPegawaiOut with the chosen month and year plus the connection settings, then pumps UI
' messages until the shared finish flag turns True. ReceiveThread stores the fetched DataSet and
' the worker/finish flags, so those fields are the state shared between the two threads. Each row
' of the first table becomes a clsPGturnover item, and the title and period parameters are set on
' the viewer. The Load handler runs first and names the RDLC, the data source and the service URL
' used later.
Imports System.Windows.Forms
Imports Microsoft.Reporting.WinForms
Imports System.Web.Services
Imports System.Data.SqlClient

Imports C1.C1Zip

Imports System.Threading
Imports HRDPEGAWAIRPTWS.Datasource
Imports HRDPEGAWAIRPTWS.wsReport


Public Class uiRptRekapPegawaiOut
    Inherits HRDPEGAWAIRPTWS.uiRptBase
    Dim wsDataset As HRDPEGAWAIRPTWS.wsReport.wsPegawai = New HRDPEGAWAIRPTWS.wsReport.wsPegawai
    Dim WithEvents fLoadingIndicator As New frmLoading
    Dim dataset As DataSet
    Dim criteria As String 'Sql parameter
    ''' <summary>
    ''' While worker is True the wait loop in RetrieveReport keeps spinning; finish turning True
    ''' through ReceiveThread stops it on the next pass.
    ''' </summary>
    Public worker As Boolean = True
    Public finish As Boolean = False

    Public Overrides Function RetrieveReport() As System.Collections.ArrayList
        Dim result As New ArrayList
        Dim ds As New DataSet
        Dim dv As DataView

        Dim formatfilter As String
        Dim i As Integer

        Dim obj As New clsPGturnover
        Dim rptHead As New ReportParameter
        Dim rptDate As New ReportParameter

        Dim dtTable As New DataTable

        formatfilter = "" 'return filter atas text 
        fLoadingIndicator.Show()
        fLoadingIndicator.SetMessage("")
        fLoadingIndicator.Refresh()

        Try
            Try
                ' Empties rows left from the previous run before the thread delivers a new
                ' DataSet.
                If Not dataset Is Nothing Then dataset.Clear()
                ' The form itself is passed in with the month, year, proxy and login settings, so
                ' the thread can hand its result back to this instance.
                Dim t As New clsThreadPegawaiOut(ds, wsDataset.Url, Me, "", (Me.obj_bulan.Value), CInt(Me.obj_tahun.Text), criteria, _CHANNEL, 0, proxy, proxyip, proxyport, UserNameweb, UserPassword)
                Dim th As Thread = New Thread(AddressOf t.RetrieveReport)
                th.IsBackground = True
                th.Start()
                ' Application.DoEvents keeps the form responsive while waiting; the loop ends only
                ' after finish becomes True.
                While worker
                    Application.DoEvents()
                    If finish Then worker = False
                End While
                ' Resetting both flags lets the next call wait again.
                worker = True : finish = False
                ' If no DataSet arrived, dtTable stays the empty table created above, so the loop
                ' adds nothing and an empty list is returned.
                If Not dataset Is Nothing Then dtTable = dataset.Tables(0)
                ' An empty RowFilter keeps every row.
                dtTable.DefaultView.RowFilter = formatfilter
            Catch ex As Exception
                ' Only the message is carried to the outer handler, which shows it.
                Throw New Exception(ex.Message)
            Finally
            End Try

            dv = dtTable.DefaultView


            For i = 0 To dv.Count - 1
                obj = New clsPGturnover
                With obj
                    ' Numbering is 1-based in view order; the third row gets no 3.
                    .no = i + 1
                    .employee_personalid = CStr(IsDbNull(dv.Item(i)("employee_personalid"), ""))
                    .employee_name = CStr(IsDbNull(dv.Item(i)("employee_name"), ""))
                    .division = CStr(IsDbNull(dv.Item(i)("division_name"), ""))
                    .department = CStr(IsDbNull(dv.Item(i)("department_name"), ""))
                    .position = CStr(IsDbNull(dv.Item(i)("position_name"), ""))
                    ' Dates become a two-digit day, full month name and four-digit year; a null
                    ' date leaves the property unset.
                    If dv.Item(i)("employee_entrydate") IsNot DBNull.Value Then .employee_entrydate = Format(dv.Item(i)("employee_entrydate"), "dd MMMM yyyy")
                    If dv.Item(i)("employeeexit_outdate") IsNot DBNull.Value Then .employee_outdate = Format(dv.Item(i)("employeeexit_outdate"), "dd MMMM yyyy")

                    .employeeexit_reason = CStr(IsDbNull(dv.Item(i)("employeeexit_reason"), ""))
                End With
                result.Add(obj)
            Next

            rptHead = New ReportParameter("ReportTitle", "LAPORAN KARYAWAN KELUAR")
            rptDate = New ReportParameter("periode", formatfilter)

            ' Each parameter is set in its own call; periode receives the empty filter text.
            objReportViewer.LocalReport.SetParameters(New ReportParameter() {rptHead})
            objReportViewer.LocalReport.SetParameters(New ReportParameter() {rptDate})
        Catch ex As Exception
            ' On any failure the user sees the message and the method still returns the items
            ' built so far, possibly none.
            MessageBox.Show(ex.Message)
        Finally
            fLoadingIndicator.Hide()
        End Try

        Return result
    End Function


    Public Sub ReceiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        dataset = mds
        finish = mfinish
        worker = mworker
    End Sub

    Private Sub uiRptRekapPegawaiOut_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        rptRdlcName = "HRDPEGAWAIRPTWS.RptRekapPegawaiKeluar.rdlc"
        DataSourceName = "HRDPEGAWAIRPTWS_Datasource_clsPGturnover"

        ' ServiceUrl comes from the base form; RetrieveReport hands this URL to the thread.
        wsDataset.Url = ServiceUrl
    End Sub
End Class
