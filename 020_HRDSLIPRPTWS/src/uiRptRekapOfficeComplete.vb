' Builds a WinForms local report that summarises payroll amounts and employee counts per office
' and component for a chosen month and year. RetrieveReport starts a background thread running
' clsThreadRekapOfficeComplete and pumps the UI message loop until the worker and finish flags say
' it is done. ReceiveThread or ReceiveThreadByte set those flags and store the result.
' RetrieveReport then maps the first table's rows into clsRekapHOComplete objects and sets the
' report parameters. The load handler sets up the report file, the data source name, the year list
' and the month list.
Imports Microsoft.Reporting.WinForms
Imports System.Threading
Imports System.Data.Sql
Imports System.Data.SqlClient

Public Class uiRptRekapOfficeComplete
    Inherits HRDSLIPRPTWS.uiRptBase

    ''' <summary>
    ''' Web service proxy. Only its Url is used here: it is set from ServiceUrl at load and handed
    ''' to the thread class.
    ''' </summary>
    Dim wsDataset As New HRDSALRPTWS.wsSalsummary.wsSalsummary
    Public dataset As DataSet
    Dim mdataset As DataSet
    ''' <summary>
    ''' worker and finish form a handshake with the receive methods. The wait loop runs while worker
    ''' is True, and finish turning True ends it on the next pass.
    ''' </summary>
    Public worker As Boolean = True
    Public finish As Boolean = False
    Dim criteria As String
    Dim procedure As String

    Private WithEvents fLoadingIndicator As New frmLoading

    Private tbl_MstMonth As DataTable = New DataTable
    Private tbl_department As DataTable = New DataTable
    Private tbl_unit As DataTable = New DataTable

    Public Overrides Function RetrieveReport() As ArrayList

        Dim arl As New ArrayList
        Dim param As ReportParameter
        Dim paramPrint As String

        Dim i As Integer
        Dim tmp As New DataSet
        Dim dv As DataView
        Dim filter As String
        Dim v_bulan As Integer
        Dim mx As New Datasource.clsRekapHOComplete
        Dim param1 As New ReportParameter
        Dim param2 As New ReportParameter
        Dim param3 As New ReportParameter
        Dim dtable As New DataTable
        filter = ""
        criteria = ""
        paramPrint = ""
        ' The loading form stays visible through the wait, and the Finally block hides it even
        ' when an error is shown.
        fLoadingIndicator.Show()
        fLoadingIndicator.SetMessage("")
        fLoadingIndicator.Refresh()
        Try
            If Not dataset Is Nothing Then
                dataset.Clear()
            End If
            Dim mThread As Thread
            Dim mClsThread As New clsThreadRekapOfficeComplete(tmp, wsDataset.Url, CInt(obj_bulan.SelectedValue), CInt(obj_tahun.Text), criteria, Me, "", "", 0, proxy, proxyip, proxyport, UserNameweb, UserPassword)
            mThread = New Thread(AddressOf mClsThread.RetrieveReport)
            mThread.IsBackground = True
            mThread.Start()
            ' DoEvents keeps the form responsive while waiting. The only shown code that sets
            ' finish is the two receive methods, so the loop ends only once one of them runs.
            While worker
                System.Windows.Forms.Application.DoEvents()
                If finish = True Then
                    worker = False
                End If
            End While
            ' Resets the flags so the next RetrieveReport call waits again rather than exiting at
            ' once.
            worker = True
            finish = False

            Try
                ' If no dataset arrived, dtable stays the empty new table, so the loop below adds
                ' nothing and an empty list is returned.
                If mdataset IsNot Nothing Then
                    dtable = mdataset.Tables(0)
                End If
                dtable.DefaultView.RowFilter = filter
            Catch ex As Exception
                Throw New Exception(ex.Message)
            Finally
            End Try
            dv = dtable.DefaultView

            ' Rows are numbered from 1. A DBNull becomes "" for text fields and 0 for amount and
            ' employee count.
            For i = 0 To dv.Count - 1
                mx = New Datasource.clsRekapHOComplete
                With mx
                    .no = i + 1
                    .office_name = clsUtil.IsDbNull(dv.Item(i)("office_name"), "")
                    .component_name = clsUtil.IsDbNull(dv.Item(i)("component_name"), "")
                    .payroll_amount = clsUtil.IsDbNull(dv.Item(i)("payrollhistory_amount"), 0)
                    .component_id = clsUtil.IsDbNull(dv.Item(i)("component_id"), "")
                    .payroll_id = clsUtil.IsDbNull(dv.Item(i)("payroll_id"), "")
                    .jumlah_employee = clsUtil.IsDbNull(dv.Item(i)("jumlah_employee"), 0)
                End With
                arl.Add(mx)
            Next
            param = New ReportParameter("ReportTitle", "SUMMARY Office")
            param1 = New ReportParameter("periode", "Periode : " & CStr(obj_bulan.Text) & " " & CStr(obj_tahun.Text))
            param2 = New ReportParameter("department", paramPrint)

            objReportViewer.LocalReport.SetParameters(New ReportParameter() {param})
            objReportViewer.LocalReport.SetParameters(New ReportParameter() {param1})
            objReportViewer.LocalReport.SetParameters(New ReportParameter() {param2})

        Catch ex As Exception
            ' Any failure is shown in a message box, and the rows gathered so far are still
            ' returned.
            MsgBox(ex.Message)
        Finally
            fLoadingIndicator.Hide()

        End Try

        Return arl
    End Function

    Public Sub ReceiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        mdataset = mds
        finish = mfinish
        worker = mworker
    End Sub
    ''' <summary>
    ''' Stores into the public dataset field, not mdataset, so RetrieveReport builds its rows from
    ''' whatever mdataset already holds.
    ''' </summary>
    Public Sub ReceiveThreadByte(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        dataset = mds
        finish = mfinish
        worker = mworker
    End Sub

    Private Sub Condition()

    End Sub

    ''' <summary>
    ''' Adds years in descending order. With years = 2 and a current year Y, the items run Y+2, Y+1,
    ''' Y, Y-1, Y-2.
    ''' </summary>
    Private Sub LoadYears(ByVal years As Integer, ByVal cmb As ComboBox)
        Dim dt As DateTime = DateTime.Now
        Dim mlast As Integer = DateAndTime.Year(Date.Now) + years
        Dim mfirst As Integer = DateAndTime.Year(Date.Now) - years
        For i As Integer = mlast To mfirst Step -1
            cmb.Items.Add(i)
        Next
    End Sub

    Private Sub uiRptRekapComplete_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.rptRdlcName = "HRDSLIPRPTWS.rptRekapOfficeComplete.rdlc"
        Me.DataSourceName = "HRDSLIPRPTWS_Datasource_clsRekapHOComplete"
        Me.wsDataset.Url = Me.ServiceUrl
        Me.LoadYears(2, obj_tahun)
        ' And binds tighter than Or, and neither short-circuits. The month list loads when a
        ' browser exists and the control is named MainControl, or when there is no browser and the
        ' product isn't TransBrowser.
        If Not Me.Browser Is Nothing And Me.Name = "MainControl" Or Me.Browser Is Nothing And Application.ProductName <> "TransBrowser" Then
            Me.DataFillFromCache(Me.tbl_MstMonth, "gcMstGeneral_Select", "general_type = 'Month_name'", "")
            Me.ComboLink(Me.obj_bulan, "general_code", "general_name", Me.tbl_MstMonth, True)
        End If
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Shows the image path built from DLLServer, the images folder and _CHANNEL with a .jpg
        ' extension.
        MsgBox(Me.DLLServer & "images\" & Me._CHANNEL & ".jpg")
    End Sub


End Class
