' Builds the contract-employee report. RetrieveReport starts a background fetch and keeps the UI
' thread pumping messages until the fetch reports back. It then turns each returned row into a
' clsEmployeeContract object for the report viewer. The result comes back through ReceiveThread,
' which sets the shared dataset, finish and worker fields that end the wait loop. The Load handler
' sets the report file, data source name and service URL, and fills the month, employee type and
' year selectors whose values RetrieveReport passes on.
Imports System.Threading

Public Class uiRptEmployeeContract
    Private wsDataset As New wsReport.wsPegawai()
    Private WithEvents fLoadingIndicator As New frmLoading()
    Private dataset As DataSet
    Private criteria As String
    ''' <summary>
    ''' worker and finish are shared with the background fetch: the wait loop in RetrieveReport runs
    ''' while worker is True and stops once finish is True or worker is cleared.
    ''' </summary>
    Public worker As Boolean = True
    Public finish As Boolean = False

    Private tbl_MstMonth As New DataTable
    Private tbl_Employeedetail As New DataTable
    ''' <summary>
    ''' After RetrieveReport runs, this refers to the same table the report rows were built from.
    ''' </summary>
    Private tbl_Export As New DataTable

    ''' <summary>
    ''' Returns one clsEmployeeContract per row of the fetched table. On any error the message is
    ''' shown, and the list returned holds only the rows added before the failure, possibly none.
    ''' </summary>
    Public Overrides Function RetrieveReport() As ArrayList
        Dim collection As New ArrayList()
        Dim mds As New DataSet()
        Dim mdvBody As DataView
        Dim filter As String

        Dim obj As New Datasource.clsEmployeeContract() 'Isi nama class
        'Penambahan ReportParameter()
        Dim RptParam As New Microsoft.Reporting.WinForms.ReportParameter()
        Dim RptParam02 As New Microsoft.Reporting.WinForms.ReportParameter()

        Dim dtBody As New DataTable()

        filter = ""

        '<<<<<< Add to set the loading wait
        fLoadingIndicator.Show()
        fLoadingIndicator.SetMessage("")
        fLoadingIndicator.Refresh()
        '>>>>>>

        Try
            Try
                ' Clearing removes the previous rows but keeps the tables, so a run that brings no
                ' new dataset yields an empty report rather than stale data.
                If Not dataset Is Nothing Then
                    dataset.Clear()
                End If

                ' The selected employee type, month and year text are passed along with the
                ' service URL, this form and the proxy and credential settings.
                Dim ThreadEmployeeContract As New clsThreadEmployeeContract(mds, wsDataset.Url, Me, _
                                                                            obj_employeedetail.SelectedValue, obj_Month.SelectedValue, _
                                                                            obj_Year.Text, _CHANNEL, 0, proxy, proxyip, proxyport, UserNameweb, UserPassword)
                Dim thead As New Thread(AddressOf ThreadEmployeeContract.RetrieveReport)
                ' As a background thread it does not keep the process alive if the application
                ' exits while the call is pending.
                thead.IsBackground = True
                thead.Start()

                ' DoEvents keeps the loading form responsive while polling. The loop ends when
                ' worker is set False, or when finish is set True so the next pass clears worker.
                While worker
                    System.Windows.Forms.Application.DoEvents()
                    If finish Then
                        worker = False
                    End If
                End While

                ' Resetting both flags lets the next RetrieveReport call wait again.
                worker = True
                finish = False

                ' If no dataset arrived, dtBody stays the new empty table and the report gets no
                ' rows.
                If Not dataset Is Nothing Then
                    dtBody = dataset.Tables(0)
                End If

                ' An empty filter keeps every row in the view.
                dtBody.DefaultView.RowFilter = filter
            Catch ex As Exception
                ' Only the message is carried over; the outer handler shows it.
                Throw New Exception(ex.Message)
            End Try

            mdvBody = dtBody.DefaultView
            tbl_Export = dtBody

            For i As Integer = 0 To mdvBody.Count - 1


                obj = New Datasource.clsEmployeeContract()

                With obj
                    .employee_name = IsDbNull(mdvBody.Item(i)("employee_name"), "")
                    .employee_personalid = IsDbNull(mdvBody.Item(i)("employee_personalid"), "")
                    ' For each date column, DBNull gets an empty string directly, and other values
                    ' go through the IsDbNull helper with the same default.
                    If mdvBody.Item(i)("employee_entrydate") IsNot DBNull.Value Then

                        .employee_entrydate = IsDbNull(mdvBody.Item(i)("employee_entrydate"), "")
                    Else
                        .employee_entrydate = ""
                    End If

                    If mdvBody.Item(i)("employee_dateofbirth") IsNot DBNull.Value Then

                        .employee_dateofbirth = IsDbNull(mdvBody.Item(i)("employee_dateofbirth"), "")
                    Else
                        .employee_dateofbirth = ""
                    End If
                    .employee_gender = IsDbNull(mdvBody.Item(i)("employee_gender"), "")

                    If mdvBody.Item(i)("employeecontract_startdate") IsNot DBNull.Value Then

                        .employeecontract_startdate = IsDbNull(mdvBody.Item(i)("employeecontract_startdate"), "")
                    Else
                        .employeecontract_startdate = ""
                    End If

                    If mdvBody.Item(i)("employeecontract_enddate") IsNot DBNull.Value Then

                        .employeecontract_enddate = IsDbNull(mdvBody.Item(i)("employeecontract_enddate"), "")
                    Else
                        .employeecontract_enddate = ""
                    End If

                    If mdvBody.Item(i)("employee_outdate") IsNot DBNull.Value Then

                        .employee_outdate = IsDbNull(mdvBody.Item(i)("employee_outdate"), "")
                    Else
                        .employee_outdate = ""
                    End If
                    .employeecontract_description = IsDbNull(mdvBody.Item(i)("employeecontract_description"), "")
                    .employeecontract_no = IsDbNull(mdvBody.Item(i)("employeecontract_no"), "")

                    .employeetypedetail_name = IsDbNull(mdvBody.Item(i)("employeetypedetail_name"), "")
                    .division_name = IsDbNull(mdvBody.Item(i)("division_name"), "")
                    .departemen_name = IsDbNull(mdvBody.Item(i)("department_name"), "")
                    .unit_name = IsDbNull(mdvBody.Item(i)("unit_name"), "")
                End With

                collection.Add(obj)
            Next

            'penambahan parameter pada laporan
            RptParam = New Microsoft.Reporting.WinForms.ReportParameter("ReportTitle", "LAPORAN DATA KARYAWAN KONTRAK")
            ' The period parameter is always sent empty.
            RptParam02 = New Microsoft.Reporting.WinForms.ReportParameter("periode", "")

            ' Each call sets a single parameter, so title and period are set in two calls.
            objReportViewer.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter() {RptParam})
            objReportViewer.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter() {RptParam02})
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        Finally
            ' Runs on both success and failure, so the loading form is hidden either way.
            fLoadingIndicator.Hide()
        End Try

        Return collection

    End Function

    ''' <summary>
    ''' Overwrites the dataset and both flags together, so a call with mworker False ends the wait
    ''' even when mfinish is False.
    ''' </summary>
    Public Sub ReceiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        dataset = mds
        finish = mfinish
        worker = mworker
    End Sub

    Private Sub uiRptEmployeeContract_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        rptRdlcName = "HRDPEGAWAIRPTWS.RptEmployeeContract.rdlc"
        DataSourceName = "HRDPEGAWAIRPTWS_Datasource_clsEmployeeContract"
        wsDataset.Url = ServiceUrl

        ' And binds tighter than Or, so the selectors are filled either when a browser is present
        ' and this control is named MainControl, or when there is no browser and the product name
        ' differs from the literal.
        If Browser IsNot Nothing And Me.Name = "MainControl" Or Browser Is Nothing And Application.ProductName <> "TransBrowser" Then

            DataFillFromCache(tbl_MstMonth, "gcMstGeneral_Select", "general_type = 'Month_name'")
            DataFillFromCache(tbl_Employeedetail, "gcMstEmployeetypedetail_Select", "")

            ComboLink(obj_Month, "general_code", "general_name", tbl_MstMonth, True)
            ComboLink(obj_employeedetail, "employeetypedetail_id", "employeetypedetail_name", tbl_Employeedetail, True)

        End If


        obj_Year.Items.Clear()
        ' Years run from 2012 through next year, so a current year N gives N − 2010 entries.
        For x As Integer = 2012 To Date.Now.Year + 1
            obj_Year.Items.Add(x)
        Next
    End Sub
End Class
