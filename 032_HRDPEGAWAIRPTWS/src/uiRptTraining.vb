' Builds the data rows for the training report in the same way as the other report forms.
' RetrieveReport launches clsThreadTraining on a background thread with the selected month, year
' and connection settings, and waits in a DoEvents loop until the finish flag set through
' ReceiveThread ends it. The DataSet stored by ReceiveThread supplies the first table, whose rows
' are copied into clsTraining objects for the RDLC data source. Title and period parameters are
' then pushed to the viewer. The Load handler sets the report resource, the data source name and
' the web service URL before any retrieval.
Imports System.Windows.Forms
Imports Microsoft.Reporting.WinForms
Imports System.Web.Services
Imports System.Data.SqlClient

Imports C1.C1Zip

Imports System.Threading
Imports HRDPEGAWAIRPTWS.Datasource
Imports HRDPEGAWAIRPTWS.wsReport


Public Class uiRptTraining
    Inherits HRDPEGAWAIRPTWS.uiRptBase
    Dim wsDataset As HRDPEGAWAIRPTWS.wsReport.wsPegawai = New HRDPEGAWAIRPTWS.wsReport.wsPegawai
    Dim WithEvents fLoadingIndicator As New frmLoading
    Dim dataset As DataSet
    Dim criteria As String 'Sql parameter
    ''' <summary>
    ''' worker keeps the wait loop alive; finish is the signal that ends it, and both are written by
    ''' ReceiveThread.
    ''' </summary>
    Public worker As Boolean = True
    Public finish As Boolean = False

    Public Overrides Function RetrieveReport() As System.Collections.ArrayList
        Dim result As New ArrayList
        Dim ds As New DataSet
        Dim dv As DataView

        Dim formatfilter As String
        Dim i As Integer

        Dim obj As New clsTraining
        Dim rptHead As New ReportParameter
        Dim rptDate As New ReportParameter

        Dim dtTable As New DataTable

        formatfilter = "" 'return filter atas text 
        fLoadingIndicator.Show()
        fLoadingIndicator.SetMessage("")
        fLoadingIndicator.Refresh()

        Try
            Try
                ' Clears the old rows so a stale table is not reused if the new fetch fails.
                If Not dataset Is Nothing Then dataset.Clear()
                ' Passing Me lets the thread deliver its DataSet and flags back to this form.
                Dim t As New clsThreadTraining(ds, wsDataset.Url, Me, "", (Me.obj_bulan.Value), CInt(Me.obj_tahun.Text), criteria, _CHANNEL, 0, proxy, proxyip, proxyport, UserNameweb, UserPassword)
                Dim th As Thread = New Thread(AddressOf t.RetrieveReport)
                th.IsBackground = True
                th.Start()
                ' The UI thread stays responsive through DoEvents and leaves the loop only once
                ' finish is True.
                While worker
                    Application.DoEvents()
                    If finish Then worker = False
                End While
                ' Both flags go back to their start values so a later run waits again.
                worker = True : finish = False
                ' Without a returned DataSet the empty dtTable is kept and the result list ends up
                ' empty.
                If Not dataset Is Nothing Then dtTable = dataset.Tables(0)
                dtTable.DefaultView.RowFilter = formatfilter
            Catch ex As Exception
                ' The outer handler receives a new exception holding just the message.
                Throw New Exception(ex.Message)
            Finally
            End Try

            dv = dtTable.DefaultView

            For i = 0 To dv.Count - 1
                obj = New clsTraining
                With obj
                    ' Row numbers start at 1 and follow the view order.
                    .no = i + 1
                    .employee_personalid = CStr(IsDbNull(dv.Item(i)("employee_personalid"), ""))
                    .employee_name = CStr(IsDbNull(dv.Item(i)("employee_name"), ""))
                    .division = CStr(IsDbNull(dv.Item(i)("division_name"), ""))
                    .department = CStr(IsDbNull(dv.Item(i)("department_name"), ""))
                    .position = CStr(IsDbNull(dv.Item(i)("position_name"), ""))

                    ' Start and end dates are formatted as day, full month name and year; a null
                    ' date leaves the property unset.
                    If dv.Item(i)("employeetraining_startdate") IsNot DBNull.Value Then .start_date = Format(dv.Item(i)("employeetraining_startdate"), "dd MMMM yyyy")
                    If dv.Item(i)("employeetraining_enddate") IsNot DBNull.Value Then .end_date = Format(dv.Item(i)("employeetraining_enddate"), "dd MMMM yyyy")
                    .Training_Name = CStr(IsDbNull(dv.Item(i)("employeetraining_name"), ""))
                    .Category = CStr(IsDbNull(dv.Item(i)("employeetraining_materitraining"), ""))
                    .Venue = CStr(IsDbNull(dv.Item(i)("employeetraining_place"), ""))
                    ' Venue and Address are both filled from employeetraining_place.
                    .Address = CStr(IsDbNull(dv.Item(i)("employeetraining_place"), ""))
                    .Location = CStr(IsDbNull(dv.Item(i)("employeetraining_location"), ""))
                    .meeting_day = CStr(IsDbNull(dv.Item(i)("employeetraining_hour"), ""))

                    ' The point value is stored as text; a null point gives an empty string.
                    .qty = CStr(IsDbNull(dv.Item(i)("employeetraining_point"), ""))

                End With
                result.Add(obj)
            Next

            rptHead = New ReportParameter("ReportTitle", "TRAINING REPORT")
            rptDate = New ReportParameter("periode", formatfilter)

            ' Each parameter goes in its own call; periode gets the empty filter text.
            objReportViewer.LocalReport.SetParameters(New ReportParameter() {rptHead})
            objReportViewer.LocalReport.SetParameters(New ReportParameter() {rptDate})
        Catch ex As Exception
            ' Any error is shown in a titled error box, and whatever items were built are still
            ' returned.
            MessageBox.Show(ex.Message, "Training Report", MessageBoxButtons.OK, MessageBoxIcon.Error)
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
        rptRdlcName = "HRDPEGAWAIRPTWS.RptTraining.rdlc"
        DataSourceName = "HRDPEGAWAIRPTWS_Datasource_clsTraining"

        ' The URL from the base form is the one RetrieveReport passes to the thread.
        wsDataset.Url = ServiceUrl
    End Sub
End Class
