Imports System.Data
Imports System.Threading
Imports Microsoft.Reporting.WinForms

Public Class uiRptGenderByDept
    ''' <summary>
    ''' Only this proxy's Url is used: it is set from ServiceUrl on load and handed to the worker
    ''' thread.
    ''' </summary>
    Private wsDataset As New wsReport.wsPegawai
    ''' <summary>
    ''' Shown while a report is fetched and hidden in the outer Finally, so it closes even when the
    ''' fetch or row building fails.
    ''' </summary>
    Private WithEvents fLoadingIndicator As New frmLoading

    ''' <summary>
    ''' Written by ReceiveThread from the worker thread and read by RetrieveReport once the wait
    ''' loop ends.
    ''' </summary>
    Private dataset As DataSet
    Private criteria As String
    ''' <summary>
    ''' Public flags polled by the wait loop; worker must be True before each run, or the loop is
    ''' skipped.
    ''' </summary>
    Public worker As Boolean = True
    Public finish As Boolean = False

    ''' <summary>
    ''' Fetches the gender-by-division data on a background thread, waits for it, and turns each row
    ''' into a clsGender item for the report. On any error the message is shown and the list
    ''' returned so far is returned, possibly empty.
    ''' </summary>
    Public Overrides Function RetrieveReport() As System.Collections.ArrayList
        Dim arrParam As New ArrayList
        Dim dsResult As New DataSet

        Dim dtView As DataView
        Dim filter As String
        Dim i As Integer
        Dim objParam As Datasource.clsGender = New Datasource.clsGender
        Dim rvReportParameter As ReportParameter = New ReportParameter
        Dim rvPeriodeParameter As ReportParameter = New ReportParameter
        Dim tblResult As DataTable = New DataTable

        filter = ""

        fLoadingIndicator.Show()
        fLoadingIndicator.SetMessage("")
        fLoadingIndicator.Refresh()

        Try
            Try
                ' Empties the tables of the previous run's dataset before a new fetch replaces the
                ' reference.
                If Not dataset Is Nothing Then dataset.Clear()
                Dim objThread As New clsThreadGender(dsResult, wsDataset.Url, Me, "", criteria, _CHANNEL, 0, proxy, proxyip, proxyport, UserNameweb, UserPassword)
                Dim tReceive As New System.Threading.Thread(AddressOf objThread.RetrieveReport)
                ' A background thread does not keep the application running if the form closes
                ' mid-fetch.
                tReceive.IsBackground = True
                tReceive.Start()

                ' Blocks until the worker calls ReceiveThread, with DoEvents keeping the UI
                ' responsive; finish set True or worker set False ends the loop.
                While worker = True
                    System.Windows.Forms.Application.DoEvents()
                    If Me.finish = True Then worker = False
                End While

                ' Resets the flags so that the next report run waits again.
                worker = True
                Me.finish = False

                ' If no dataset arrived, tblResult stays empty and no rows are produced.
                If Not dataset Is Nothing Then tblResult = dataset.Tables(0)
                tblResult.DefaultView.RowFilter = filter
            Catch ex As Exception
                ' Only the message is passed on; the outer Catch shows it and skips row building.
                Throw New Exception(ex.Message)
            Finally
            End Try

            dtView = tblResult.DefaultView

            ' Each view row yields one item, e.g. 3 divisions give 3 clsGender objects.
            For i = 0 To dtView.Count - 1
                objParam = New Datasource.clsGender

                With objParam
                    .division = IsDbNull(dtView(i)("division"), "")
                    ' Null counts are shown as 0 rather than blank.
                    .male = IsDbNull(dtView(i)("male"), 0)
                    .female = IsDbNull(dtView(i)("female"), 0)
                End With

                arrParam.Add(objParam)
            Next

            rvReportParameter = New ReportParameter("ReportTitle", "LAPORAN KARYAWAN BERDASARKAN GENDER")
            rvPeriodeParameter = New ReportParameter("periode", "")

            ' Each parameter is set in its own call.
            objReportViewer.LocalReport.SetParameters(New ReportParameter() {rvReportParameter})
            objReportViewer.LocalReport.SetParameters(New ReportParameter() {rvPeriodeParameter})
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        Finally
            fLoadingIndicator.Hide()
        End Try

        Return arrParam
    End Function

    ''' <summary>
    ''' Runs on the worker thread and sets the fields polled by the wait loop.
    ''' </summary>
    Public Sub ReceiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        dataset = mds
        finish = mfinish
        worker = mworker
    End Sub

    Private Sub uiRptGenderByDept_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The RDLC name and data source name must match the embedded report and the clsGender type
        ' it binds to.
        rptRdlcName = "HRDPEGAWAIRPTWS.RptGenderByDept.rdlc"
        DataSourceName = "HRDPEGAWAIRPTWS_Datasource_clsGender"

        wsDataset.Url = ServiceUrl
    End Sub

End Class
