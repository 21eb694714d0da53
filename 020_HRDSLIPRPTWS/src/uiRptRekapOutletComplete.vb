' Builds an outlet payroll summary report from data fetched on a background thread. On load, the
' form fills the year combo and, for certain hosts, the month combo. RetrieveReport starts a
' clsThreadRekapOutletComplete thread and pumps UI messages until ReceiveThread or
' ReceiveThreadByte changes the shared finish or worker flag. It then maps the first received
' table into clsRekapHOComplete rows and sets the title, period and department report parameters.
Imports HRDSLIPRPTWS.clsUtil
Imports System.Data.SqlClient
Imports Microsoft.Reporting.WinForms
Public Class uiRptRekapOutletComplete
    Inherits uiRptBase
    Dim wsDataset As New HRDSALRPTWS.wsSalsummary.wsSalsummary
    Public dataset As DataSet
    Dim mdataset As DataSet
    ''' <summary>
    ''' While True, RetrieveReport keeps waiting; the receive methods can set it False to end the
    ''' wait.
    ''' </summary>
    Public worker As Boolean = True
    ''' <summary>
    ''' Set True by a receive method to signal that the thread's result is ready.
    ''' </summary>
    Public finish As Boolean = False
    Dim criteria As String
    Dim procedure As String

    Dim WithEvents fLoadingIndicator As New frmLoading
    Dim tbl_MstMonth As New DataTable
    Dim tbl_department As New DataTable
    Dim tbl_unit As New DataTable

    Public Overrides Function RetrieveReport() As System.Collections.ArrayList
        Dim mArl As New ArrayList
        Dim mrp_title As New ReportParameter
        Dim rptDs As New DataSet
        Dim dv As DataView
        Dim i As Integer
        Dim rp As New Datasource.clsRekapHOComplete
        Dim mrp_periode As New ReportParameter
        Dim mrp_department As New ReportParameter
        Dim tblDtl As New DataTable
        Dim fil As String = ""
        criteria = ""
        Dim department As String = ""

        fLoadingIndicator.Show()
        fLoadingIndicator.SetMessage("")
        fLoadingIndicator.Refresh()
        Try
            Condition()
            Try
                If Not dataset Is Nothing Then
                    dataset.Clear()
                End If
                ' The thread object gets the dataset, the service URL set on load, the selected
                ' month value, the year text, the criteria, this form, and the proxy and
                ' credential settings.
                Dim mThread As New Threading.Thread(AddressOf (New clsThreadRekapOutletComplete(rptDs, wsDataset.Url, obj_bulan.SelectedValue, obj_tahun.Text, criteria, Me, "", "", 0, proxy, proxyip, proxyport, UserNameweb, UserPassword)).RetrieveReport)
                mThread.IsBackground = True
                mThread.Start()

                ' DoEvents keeps the form responsive while waiting; the loop exits once finish is
                ' True or worker is False.
                Do While worker
                    Application.DoEvents()
                    If finish = True Then
                        worker = False
                    End If
                Loop

                ' Restoring the flags makes the next RetrieveReport call wait again instead of
                ' returning at once.
                worker = True
                finish = False

                ' If ReceiveThread stored nothing, tblDtl stays the empty new table and the report
                ' gets zero rows.
                If Not mdataset Is Nothing Then
                    tblDtl = mdataset.Tables(0)
                End If

                tblDtl.DefaultView.RowFilter = fil
            Catch ex As Exception
                ' Only the message is kept; the outer Catch shows it and the Finally hides the
                ' loading form.
                Throw New Exception(ex.Message)
            Finally

            End Try

            dv = tblDtl.DefaultView
            For i = 0 To dv.Count - 1
                rp = New Datasource.clsRekapHOComplete
                With rp
                    ' Row numbers are 1-based, so view row 0 becomes no = 1.
                    .no = i + 1
                    ' Each column is read with a fallback: an empty string for text fields and 0
                    ' for the amount and employee count.
                    .unit_name = IsDbNull(dv(i).Item("unit_name"), "")
                    .department_name = IsDbNull(dv(i).Item("department_name"), "")
                    .division_name = IsDbNull(dv(i).Item("division_name"), "")
                    .office_name = IsDbNull(dv(i).Item("office_name"), "")
                    .component_name = IsDbNull(dv(i).Item("component_name"), "")
                    .payroll_amount = IsDbNull(dv(i).Item("payrollhistory_amount"), 0)
                    .component_id = IsDbNull(dv(i).Item("component_id"), "")
                    .payroll_id = IsDbNull(dv(i).Item("payroll_id"), "")
                    .jumlah_employee = IsDbNull(dv(i).Item("jumlah_employee"), 0)
                End With
                mArl.Add(rp)
            Next

            mrp_title = New ReportParameter("ReportTitle", "SUMMARY OUTLET")
            mrp_periode = New ReportParameter("periode", "Periode : " & obj_bulan.Text & " " & obj_tahun.Text)
            ' department is never assigned above, so this parameter is always empty.
            mrp_department = New ReportParameter("department", department)

            objReportViewer.LocalReport.SetParameters(New ReportParameter() {mrp_title})
            objReportViewer.LocalReport.SetParameters(New ReportParameter() {mrp_periode})
            objReportViewer.LocalReport.SetParameters(New ReportParameter() {mrp_department})
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            fLoadingIndicator.Hide()
        End Try
        Return mArl
    End Function

    ''' <summary>
    ''' Stores the dataset the report reads. ReceiveThreadByte instead fills the public dataset,
    ''' which the next retrieval clears.
    ''' </summary>
    Public Sub ReceiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        mdataset = mds
        finish = mfinish
        worker = mworker
    End Sub

    Public Sub ReceiveThreadByte(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        dataset = mds
        finish = mfinish
        worker = mworker
    End Sub

    Private Sub Condition()
    End Sub

    ''' <summary>
    ''' For years = 2 and current year Y, this adds Y+2 down to Y-2, giving five entries with the
    ''' newest first.
    ''' </summary>
    Private Sub LoadYears(ByVal years As Integer, ByVal cmb As ComboBox)
        Dim mDate As Date = Date.Now
        Dim MaxYear As Integer = Year(Date.Now) + years
        Dim minYear As Integer = Year(Date.Now) - years
        Dim i As Integer
        For i = MaxYear To minYear Step -1
            cmb.Items.Add(i)
        Next i
    End Sub

    Private Sub uiRptRekapComplete_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        rptRdlcName = "HRDSLIPRPTWS.rptRekapOutletComplete.rdlc"
        DataSourceName = "HRDSLIPRPTWS_Datasource_clsRekapHOComplete"
        wsDataset.Url = ServiceUrl

        LoadYears(2, obj_tahun)
        ' In VB, And binds tighter than Or, so this reads (Browser set and named MainControl) or
        ' (no Browser and product not TransBrowser). Both operands of each operator are evaluated.
        If Browser IsNot Nothing And Me.Name = "MainControl" Or Browser Is Nothing And Not Application.ProductName = "TransBrowser" Then
            Call DataFillFromCache(tbl_MstMonth, "gcMstGeneral_Select", "general_type = 'Month_name'", "")
            ComboLink(obj_bulan, "general_code", "general_name", tbl_MstMonth, True)
        End If
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Shows the composed image path in a message box; the method has no Handles clause.
        MsgBox(DLLServer + "images\" + _CHANNEL + ".jpg")
    End Sub

End Class
