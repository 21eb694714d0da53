' Shows a print preview of employee training records in a ReportViewer that replaces the form's
' designer viewer at load time. Callers create the dialog with a connection string, then call
' SetIDCriteria before the form loads, because the Load handler walks the stored id collection.
' Load opens and closes a connection, then calls GenerateReport, which builds the viewer and hooks
' SubreportProcessing. When the report asks for subreport data, that handler loads the training
' master list, turns each row of the module-level training table into a clsMstEmployeeTraining
' with a running line number, and returns them under the report's data source name.
Imports ESSADM_employee.Datasource
Imports Microsoft.Reporting.WinForms

Public Class dlgMstEmployeeTrainingPrint

    ' VARIABLE DSN UNTUK MENGISI NAMA DATABASE PADA LOCAL MODE
    Private DSN As String

    Private channel_id As String
    Private ids As Collection
    Private SptServer As String
    Private Limit As Integer
    ''' <summary>
    ''' Each row of this table becomes one detail line in the subreport; the rows are read in table
    ''' order.
    ''' </summary>
    Dim tbl_MstEmployeeTraining As DataTable = clsDataset.CreateTblMstEmployeetraining

    Dim TOTALGRID As Decimal

    Public Sub New(ByVal dsn As String)
        InitializeComponent()
        'PARAMETER DSN UNTUK MENGISI NAMA DATABASE YANG AKAN DIGUNAKAN
        Me.DSN = dsn
    End Sub

    ''' <summary>
    ''' Stores the print criteria for Load and GenerateReport, so it must be called before the form
    ''' is shown.
    ''' </summary>
    Public Function SetIDCriteria(ByVal channel_id As String, ByVal idscol As Collection, ByVal SptServer As String, ByVal Limit As Integer) As Boolean
        Me.channel_id = channel_id
        Me.ids = idscol
        Me.SptServer = SptServer
        Me.Limit = Limit
    End Function

    ''' <summary>
    ''' Builds a new viewer, binds an empty header list, registers SubreportProcessing so detail
    ''' rows are supplied on request, then swaps the new viewer into the form and docks it to fill.
    ''' </summary>
    Private Function GenerateReport() As Boolean

        Dim DtlReportDataSource As New ReportDataSource
        Dim DtlReportDataSource2 As ReportDataSource
        Dim DhdReportDataSource As New ReportDataSource
        Dim LocalReport1 As New LocalReport
        Dim LocalReport2 As New LocalReport
        Dim DtlReportData As ArrayList
        Dim DhdReportData As New ArrayList
        Dim DhdParameter As ReportParameter
        Dim ReportViewer1 As New ReportViewer
        Dim DtlFiller As New clsDataFiller(DSN, "", "", "", "", "", "")
        Dim channelID As String

        Dim DtlTable As DataTable = New DataTable
        channelID = channel_id
        DtlTable.Clear()
        ' Builds the image path from the server and channel, e.g. server "srv" and channel "01"
        ' give "srv/Solutions/images/01.jpg".
        DhdParameter = New ReportParameter("imageURL", SptServer & "/Solutions/images/" & channel_id & ".jpg")
        DhdReportDataSource.Value = DhdReportData
        LocalReport1.DataSources.Add(DhdReportDataSource)
        ' The handler must be attached before RefreshReport, because the viewer requests subreport
        ' data while it processes the report.
        AddHandler ReportViewer1.LocalReport.SubreportProcessing, AddressOf SubreportProcessing
        ReportViewer1.LocalReport.ReportEmbeddedResource = LocalReport1.ReportEmbeddedResource
        ReportViewer1.Name = "ReportViewer1"
        ReportViewer1.LocalReport.EnableExternalImages = True
        ReportViewer1.LocalReport.EnableHyperlinks = True
        ReportViewer1.LocalReport.DataSources.Clear()
        ReportViewer1.LocalReport.DataSources.Add(DhdReportDataSource)
        ReportViewer1.RefreshReport()

        ' Suspending layout lets the remove, replace and add below be laid out once instead of
        ' after each change.
        Me.SuspendLayout()
        ' The local viewer has the same name as the designer field, so Me. is needed to reach the
        ' field: the old viewer is removed from Controls and the field is repointed to the new
        ' one.
        Me.Controls.Remove(Me.ReportViewer1)
        Me.ReportViewer1 = Nothing
        Me.ReportViewer1 = ReportViewer1
        Me.Controls.Add(Me.ReportViewer1)
        Me.ResumeLayout()
        Me.ReportViewer1.Dock = DockStyle.Fill
    End Function

    ''' <summary>
    ''' Runs once each time the report requests subreport data and fills that request with one
    ''' clsMstEmployeeTraining per row of tbl_MstEmployeeTraining.
    ''' </summary>
    Sub SubreportProcessing(ByVal sender As Object, ByVal e As SubreportProcessingEventArgs)


        Dim ObjFiller As New clsDataFiller(DSN, "", "", "", "", "", "")
        Dim Filler As clsDataFiller
        Dim FillerEmployeetraining As clsDataFiller
        Dim FilterEmployeetraining As clsDataFiller
        Dim FilterEmployee As String
        Dim FilterPosition As String
        Dim i, I2 As Integer
        Dim EmployeetrainingId As String
        Dim EmployeetrainingName As String
        Dim DtlReportData As New ArrayList
        Dim MyDataObject As clsMstEmployeeTraining
        Dim Employeetraining As New DataTable
        Dim Table As New DataTable
        Dim tblemployeetraining As New DataTable

        FillerEmployeetraining = New clsDataFiller(DSN, "", "", "", "", "", "")
        Filler = New clsDataFiller(DSN, "", "", "", "", "", "")
        FilterEmployeetraining = New clsDataFiller(DSN, "", "", "", "", "", "")
        FilterEmployee = ""

        ' The full training master list is loaded once, before the loop, so each row's name is
        ' looked up in memory.
        FilterEmployeetraining.DataFill(tblemployeetraining, "empMstEmployeetraining_Select", "", "", "")

        For i = 0 To tbl_MstEmployeeTraining.Rows.Count - 1

            EmployeetrainingId = tbl_MstEmployeeTraining.Rows(i)("employeetraining_id").ToString()
            EmployeetrainingName = clsUtil.GetDataFromDatatable(tblemployeetraining, "employeetraining_id", "employeetraining_name", EmployeetrainingId)

            ' The counter restarts whenever the id differs from the previous row's, so ids A, A, B
            ' give "1.", "2.", "1."; only adjacent rows share a count, so A, B, A give "1.", "1.",
            ' "1.".
            If tbl_MstEmployeeTraining.Rows(i)("employeetraining_id").ToString <> FilterEmployee Then
                I2 = 0
            End If
            I2 = I2 + 1
            MyDataObject = New clsMstEmployeeTraining
            With MyDataObject
                .employee_id = I2 & "."
                .employeetraining_hour = tbl_MstEmployeeTraining.Rows(i)("employeetraining_hour").ToString()
                .employeetraining_id = EmployeetrainingId
                .employeetraining_name = EmployeetrainingName
                .employeetraining_materitraining = tbl_MstEmployeeTraining.Rows(i)("employeetraining_materitraining").ToString()
                .employeetraining_place = tbl_MstEmployeeTraining.Rows(i)("employeetraining_place").ToString()
                .employeetraining_point = tbl_MstEmployeeTraining.Rows(i)("employeetraining_point").ToString()
            End With
            FilterEmployee = tbl_MstEmployeeTraining.Rows(i)("employeetraining_id").ToString()
            DtlReportData.Add(MyDataObject)
        Next
        ' The viewer matches subreport data by data source name, so this string must equal the
        ' dataset name in the report definition.
        e.DataSources.Add(New ReportDataSource("EMP01HR_DataSource_clsMstEmployeeTraining", DtlReportData))
    End Sub

    ''' <summary>
    ''' Releases the viewer and the form when the dialog closes.
    ''' </summary>
    Private Sub dlgTrnMaterialRequestPrint_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Me.ReportViewer1.Dispose()
        Me.ReportViewer1 = Nothing
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' An exception while opening the connection or reading ids is shown in a message box, and the
    ''' report is still generated afterwards, because GenerateReport runs after the Try block.
    ''' </summary>
    Private Sub dlgTrnMaterialRequestPrint_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cnAcc As New OleDb.OleDbConnection(DSN)
        Dim FilterDtl As String
        Dim FilterDtl2 As String
        Dim k As Integer
        Dim ObjFiller As New clsDataFiller(DSN, "", "", "", "", "", "")
        Try
            cnAcc.Open()
            ' Collection is 1-based, so k runs from 1 to Count; an empty collection skips the
            ' loop.
            For k = 1 To ids.Count Step 1
                FilterDtl = String.Format("employeetraining_id='{0}'", ids.Item(k))
                FilterDtl2 = String.Format("employeetraining_id='{0}'", ids.Item(k))
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Print Material Request", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs on both success and failure; closing a connection that never opened has no
            ' effect.
            cnAcc.Close()
        End Try
        GenerateReport()
        ReportViewer1.RefreshReport()

    End Sub
End Class
