' Builds the head-office summary report by starting a background thread that fetches salary
' summary data from a web service, then waiting on the UI thread until a callback sets the shared
' finish or worker flags. RetrieveReport turns the first table of the received dataset into
' numbered report rows and sets the report's title, period and department parameters. The form's
' Load handler has to run before a report is retrieved, because it sets the report definition, the
' data source name, the service URL and the month and year lists.
Imports Microsoft.Win32
Imports Microsoft.Reporting.WinForms
Imports C1.C1Zip
Imports System.Threading

Public Class uiRptRekapHOComplete
    Inherits uiRptBase

    Dim wsDataset As New HRDSALRPTWS.wsSalsummary.wsSalsummary
    Public dataset As DataSet
    Private mdataset As DataSet
    Public worker As Boolean = True
    Public finish As Boolean = False
    Private criteria As String
    Private procedure As String
    ''' <summary>
    ''' Kept open only while a report is being retrieved, and hidden in the Finally block even when
    ''' retrieval fails.
    ''' </summary>
    Private WithEvents fLoadingIndicator As frmLoading = New frmLoading
    Dim tbl_MstMonth As New DataTable
    Dim tbl_department As New DataTable
    Dim tbl_unit As New DataTable

    Public Overrides Function RetrieveReport() As ArrayList
        Dim ArrData As New ArrayList
        Dim i As Integer
        Dim ds As DataSet = New DataSet
        Dim dv As DataView
        Dim filter, paramCriteria As String
        filter = ""
        criteria = ""
        paramCriteria = ""
        Dim rpt As Datasource.clsRekapHOComplete = New Datasource.clsRekapHOComplete
        Dim ReportParameter2, ReportParameterCriteria, ReportParameter4 As New ReportParameter
        Dim dtEmployee As New DataTable

        fLoadingIndicator.Show()
        fLoadingIndicator.SetMessage("")

        fLoadingIndicator.Refresh()

        Try
            Try
                ' Only the public dataset is cleared; the rows come from mdataset, which
                ' ReceiveThread replaces.
                If Not dataset Is Nothing Then dataset.Clear()
                Dim thread As System.Threading.Thread
                Dim threadclass As New clsThreadRekapHOComplete(ds, _
                                                    wsDataset.Url _
                                                    , obj_bulan.SelectedValue _
                                                    , obj_tahun.Text _
                                                    , criteria _
                                                    , Me, "", "", 0 _
                                                    , proxy _
                                                    , proxyip _
                                                    , proxyport _
                                                    , UserNameweb _
                                                    , UserPassword)
                thread = New Threading.Thread(AddressOf threadclass.RetrieveReport)
                thread.IsBackground = True
                thread.Start()

                ' Application.DoEvents keeps the form responsive while it waits. The loop ends
                ' when a callback sets finish to True or sets worker to False.
                While worker
                    Application.DoEvents()
                    If finish = True Then
                        worker = False
                    End If
                End While
                ' Resets both flags so the next call waits again instead of leaving the loop at
                ' once.
                worker = True
                finish = False
                ' If no dataset arrived, dtEmployee stays an empty table, so the report gets no
                ' rows.
                If Not mdataset Is Nothing Then dtEmployee = mdataset.Tables(0)
                ' filter is always empty here, so every row stays visible.
                dtEmployee.DefaultView.RowFilter = filter
            Catch ex As Exception
                ' Rethrows only the message, which the outer handler shows in a message box.
                Throw New Exception(ex.Message)
            Finally
            End Try
            dv = dtEmployee.DefaultView

            For i = 0 To dv.Count - 1
                rpt = New Datasource.clsRekapHOComplete
                With rpt
                    ' Rows are numbered from 1 in view order. Each column is read through
                    ' clsUtil.IsDbNull with an empty-string or zero fallback.
                    .no = i + 1
                    .division_name = clsUtil.IsDbNull(dv.Item(i)("division_name"), "")
                    .department_name = clsUtil.IsDbNull(dv.Item(i)("department_name"), "")
                    .office_name = clsUtil.IsDbNull(dv.Item(i)("office_name"), "")
                    .component_name = clsUtil.IsDbNull(dv.Item(i)("component_name"), "")
                    .payroll_amount = clsUtil.IsDbNull(dv.Item(i)("payrollhistory_amount"), 0)
                    .component_id = clsUtil.IsDbNull(dv.Item(i)("component_id"), "")
                    .payroll_id = clsUtil.IsDbNull(dv.Item(i)("payroll_id"), "")
                    .jumlah_employee = clsUtil.IsDbNull(dv.Item(i)("jumlah_employee"), 0)
                End With
                ArrData.Add(rpt)
            Next
            ReportParameter2 = New ReportParameter("ReportTitle", "SUMMARY HEAD OFFICE")
            ' Combines the displayed month name and the year text into the period label.
            ReportParameterCriteria = New ReportParameter("periode", "Periode : " & obj_bulan.Text & " " & obj_tahun.Text)
            ' paramCriteria is never assigned after being set to empty, so the department
            ' parameter is blank.
            ReportParameter4 = New ReportParameter("department", paramCriteria)
            objReportViewer.LocalReport.SetParameters(New ReportParameter() {ReportParameter2})
            objReportViewer.LocalReport.SetParameters(New ReportParameter() {ReportParameterCriteria})
            objReportViewer.LocalReport.SetParameters(New ReportParameter() {ReportParameter4})

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally

            fLoadingIndicator.Hide()
        End Try
        ' If an error was shown, this returns only the rows added before the error, or none.
        Return ArrData
    End Function

    ''' <summary>
    ''' Sets mdataset, which RetrieveReport reads for its rows, and the flags that end its wait
    ''' loop.
    ''' </summary>
    Public Sub ReceiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        mdataset = mds
        finish = mfinish
        worker = mworker
    End Sub

    ''' <summary>
    ''' Sets the public dataset instead of mdataset, so RetrieveReport does not build rows from it.
    ''' </summary>
    Public Sub ReceiveThreadByte(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        dataset = mds
        finish = mfinish
        worker = mworker
    End Sub

    Private Sub Condition()
    End Sub

    Private Sub LoadYears(ByVal years As Integer, ByVal cmb As ComboBox)
        Dim now As Date = Date.Now
        ' Counts down from the current year plus years to the current year minus years. With years
        ' = 2 this adds five entries, newest first.
        For i As Integer = Year(Date.Now) + years To Year(Date.Now) - years Step -1
            cmb.Items.Add(i)
        Next
    End Sub
    Private Sub uiRptRekapComplete_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        rptRdlcName = "HRDSLIPRPTWS.rptRekapHOComplete.rdlc"
        DataSourceName = "HRDSLIPRPTWS_Datasource_clsRekapHOComplete"
        wsDataset.Url = ServiceUrl

        LoadYears(2, obj_tahun)
        ' And binds tighter than Or, so months load when there is a Browser and the form is named
        ' MainControl, or when there is no Browser and the product name differs from the one
        ' tested.
        If Not Browser Is Nothing And Me.Name = "MainControl" Or Browser Is Nothing And Not Application.ProductName = "TransBrowser" Then
            DataFillFromCache(tbl_MstMonth, "gcMstGeneral_Select", "general_type = 'Month_name'", "")
            ComboLink(obj_bulan, "general_code", "general_name", tbl_MstMonth, True)

        End If
    End Sub
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox(DLLServer & "images\" & _CHANNEL & ".jpg")
    End Sub
End Class
