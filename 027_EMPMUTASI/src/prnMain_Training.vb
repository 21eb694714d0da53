' Prints or previews a training report for the employees whose rows are selected in a grid, using
' an RDLC definition embedded in this assembly. The Print and PrintPreview handlers follow the
' same path: ProcessSelectedData collects the employee_id of each selected row, and
' ProcessFromQuery fetches their training rows into tbl_MstEmployeetraining and turns each row
' into a clsMstEmployeeTraining object. That list becomes the report's data source. Print hands
' the report to clsDirectPrinting, while Preview renders it in a ReportViewer on a modal 800x600
' form.
Imports Microsoft.Reporting.WinForms
Imports System.Reflection

Public Class PrnMain_Training
    Inherits clsPrintForm
    ''' <summary>
    ''' Holds the merged training rows of every employee in the current print or preview, and is
    ''' cleared at the start of each ProcessFromQuery call.
    ''' </summary>
    Friend tbl_MstEmployeetraining As DataTable

    Public Sub New()
        MyBase.New()
        tbl_MstEmployeetraining = CreateTblMstEmployeetraining()
    End Sub

    ''' <summary>
    ''' Shared so that the constructor and ProcessFromQuery build tables with an identical schema.
    ''' The Today and Now defaults are read when this function runs, so they do not advance later
    ''' for rows added to an older table.
    ''' </summary>
    Public Shared Function CreateTblMstEmployeetraining() As DataTable

        Dim dt As New DataTable

        dt.Columns.Clear()

        dt.Columns.Add(New DataColumn("employeetraining_id", GetType(String)))
        dt.Columns.Add(New DataColumn("employee_id", GetType(String)))
        dt.Columns.Add(New DataColumn("employeetraining_name", GetType(String)))
        dt.Columns.Add(New DataColumn("employeetraining_hour", GetType(Int64)))
        dt.Columns.Add(New DataColumn("employeetraining_vendor", GetType(String)))
        dt.Columns.Add(New DataColumn("employeetraining_trainer", GetType(String)))
        dt.Columns.Add(New DataColumn("employeetraining_materitraining", GetType(String)))
        dt.Columns.Add(New DataColumn("employeetraining_place", GetType(String)))
        dt.Columns.Add(New DataColumn("employeetraining_location", GetType(String)))
        dt.Columns.Add(New DataColumn("employeetraining_startdate", GetType(Date)))
        dt.Columns.Add(New DataColumn("employeetraining_enddate", GetType(Date)))
        dt.Columns.Add(New DataColumn("employeetraining_point", GetType(String)))
        dt.Columns.Add(New DataColumn("employeetraining_description", GetType(String)))
        dt.Columns.Add(New DataColumn("employeetraining_createdate", GetType(DateTime)))
        dt.Columns.Add(New DataColumn("employeetraining_createby", GetType(String)))
        dt.Columns.Add(New DataColumn("employeetraining_modifydate", GetType(DateTime)))
        dt.Columns.Add(New DataColumn("employeetraining_modifyby", GetType(String)))

        dt.Columns("employeetraining_id").DefaultValue = ""
        dt.Columns("employee_id").DefaultValue = ""
        dt.Columns("employeetraining_name").DefaultValue = ""
        dt.Columns("employeetraining_hour").DefaultValue = 0
        dt.Columns("employeetraining_vendor").DefaultValue = ""
        dt.Columns("employeetraining_trainer").DefaultValue = ""
        dt.Columns("employeetraining_materitraining").DefaultValue = ""
        dt.Columns("employeetraining_place").DefaultValue = ""
        dt.Columns("employeetraining_location").DefaultValue = ""
        dt.Columns("employeetraining_startdate").DefaultValue = Today
        dt.Columns("employeetraining_enddate").DefaultValue = Today
        dt.Columns("employeetraining_point").DefaultValue = ""
        dt.Columns("employeetraining_description").DefaultValue = ""
        dt.Columns("employeetraining_createdate").DefaultValue = Now
        dt.Columns("employeetraining_createby").DefaultValue = ""
        dt.Columns("employeetraining_modifydate").DefaultValue = Now
        dt.Columns("employeetraining_modifyby").DefaultValue = ""

        Return dt

    End Function

    ''' <summary>
    ''' Raised by the base form's Print event; the report goes straight to clsDirectPrinting and is
    ''' never shown on screen.
    ''' </summary>
    Sub uiMstEmployeeTraining_Print(ByVal sender As Object) Handles MyBase.Print
        Dim printreport As New clsDirectPrinting
        Dim localreport As New LocalReport

        Dim dtsources As New ArrayList
        Dim a As Assembly = Me.GetType.Assembly
        Dim rptdatasources As New ReportDataSource
        Dim rptname As String = ""
        Dim ids As New Collection
        ' The ids come back in a 1-based Collection in grid selection order, and ProcessFromQuery
        ' relies on that 1-based indexing.
        ids = ProcessSelectedData(DataRows)
        dtsources = ProcessFromQuery(ids)


        ' This must equal the manifest resource name of the embedded .rdlc exactly, or no report
        ' definition stream is found.
        rptname = "EMP01HR.rptEmployeeTraining.rdlc"

        ' ReportViewer binds data by name, so this must match the dataset name declared inside the
        ' .rdlc file.
        rptdatasources.Name = "EMP01HR_Datasource_clsMstEmployeeTraining"
        rptdatasources.Value = dtsources

        localreport.LoadReportDefinition(a.GetManifestResourceStream(rptname))

        localreport.EnableExternalImages = True
        localreport.EnableHyperlinks = True

        localreport.SetParameters(New ReportParameter() {})

        localreport.DataSources.Clear()
        localreport.DataSources.Add(rptdatasources)

        printreport.GenerateReport(localreport)
    End Sub
    ''' <summary>
    ''' Raised by the base form's PrintPreview event; the data preparation is identical to the print
    ''' handler.
    ''' </summary>
    Sub uiMstEmployeeTraining_Preview(ByVal sender As Object) Handles MyBase.PrintPreview
        Dim frm As New Form
        Dim reportviewer As New ReportViewer

        Dim dtsources As New ArrayList
        Dim a As Assembly = Me.GetType.Assembly
        Dim rptdatasources As New ReportDataSource
        Dim rptname As String = ""
        Dim ids As New Collection
        ids = ProcessSelectedData(DataRows)
        dtsources = ProcessFromQuery(ids)

        rptname = "EMP01HR.rptEmployeeTraining.rdlc"

        rptdatasources.Name = "EMP01HR_Datasource_clsMstEmployeeTraining"
        rptdatasources.Value = dtsources

        reportviewer.LocalReport.LoadReportDefinition(a.GetManifestResourceStream(rptname))

        reportviewer.LocalReport.EnableExternalImages = True
        reportviewer.LocalReport.EnableHyperlinks = True

        reportviewer.LocalReport.DataSources.Clear()
        reportviewer.LocalReport.DataSources.Add(rptdatasources)

        reportviewer.RefreshReport()

        frm.SuspendLayout()
        frm.Controls.Remove(reportviewer)
        frm.ResumeLayout()
        frm.Controls.Add(reportviewer)
        reportviewer.Dock = DockStyle.Fill
        frm.Width = 800
        frm.Height = 600
        frm.StartPosition = FormStartPosition.CenterScreen
        frm.ShowInTaskbar = False
        ' Shown modally with FRMui as owner. Dispose runs only after the dialog closes, which
        ' frees both the form and its viewer.
        frm.ShowDialog(FRMui)
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Copies the employee_id cell of each selected row into a Collection. Keys are not used, so
    ''' duplicate ids are kept and each one is queried separately.
    ''' </summary>
    Function ProcessSelectedData(ByVal rows As DataGridViewSelectedRowCollection) As Collection

        Dim col As New Collection
        Dim key As String
        For i As Integer = 0 To (DataRows.Count - 1)
            key = DataRows(i).Cells("employee_id").Value
            col.Add(key)
        Next
        Return col
    End Function
    Function ProcessFromQuery(ByVal ids As Collection) As ArrayList
        Dim dtsources As New ArrayList
        Dim i As Integer
        Dim rptdtsource As EMPMUTASI.Datasource.clsMstEmployeeTraining
        ' Built with the same schema as the shared table so that Merge lines its columns up with
        ' tbl_MstEmployeetraining.
        Dim tblTmp As DataTable = CreateTblMstEmployeetraining()
        Dim no As Integer
        Dim id As String = ""
        Dim intRes As Integer
        Try
            ' Without this clear, repeated prints or previews would keep rows from earlier runs.
            tbl_MstEmployeetraining.Clear()
            For i = 1 To ids.Count
                ' Runs one stored-procedure call per selected employee; ids(i) is 1-based, which
                ' matches the loop bounds.
                DataFill(tblTmp, "MstEmployeetraining_Select_Form", ids(i), "")
                tbl_MstEmployeetraining.Merge(tblTmp)
            Next
            For i = 0 To (tbl_MstEmployeetraining.Rows.Count - 1)
                rptdtsource = New EMPMUTASI.Datasource.clsMstEmployeeTraining

                ' Counts rows within a run of consecutive rows that share the same employee_id.
                ' For rows A, A, B: the first A differs from the initial "" so the count is 1, the
                ' second A gives 2, and B resets it to 1.
                If (id = clsUtil.IsDbNull(tbl_MstEmployeetraining.Rows(i).Item("employee_id"), "")) Then
                    no = no + 1
                Else
                    no = 1
                End If

                With rptdtsource
                    .employee_id = tbl_MstEmployeetraining.Rows(i).Item("employee_id")
                    .employeetraining_id = clsUtil.IsDbNull(tbl_MstEmployeetraining.Rows(i).Item("employeetraining_id"), "")
                    .employeetraining_name = clsUtil.IsDbNull(tbl_MstEmployeetraining.Rows(i).Item("employeetraining_name"), "")
                    .employeetraining_hour = clsUtil.IsDbNull(tbl_MstEmployeetraining.Rows(i).Item("employeetraining_hour"), "")
                    .employeetraining_materitraining = clsUtil.IsDbNull(tbl_MstEmployeetraining.Rows(i).Item("employeetraining_materitraining"), "")
                    .employeetraining_location = clsUtil.IsDbNull(tbl_MstEmployeetraining.Rows(i).Item("employeetraining_location"), "")
                End With

                ' Stores this row's employee_id so the next iteration can tell whether the
                ' employee changed.
                id = clsUtil.IsDbNull(tbl_MstEmployeetraining.Rows(i).Item("employee_id"), "")
                dtsources.Add(rptdtsource)
            Next
            intRes = 1
        Catch ex As Exception
            ' On any failure the partial list is discarded and the error is shown, so the caller
            ' receives an empty list and the report has no rows.
            dtsources.Clear()
            MessageBox.Show(ex.Message, "Print Employee training", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return dtsources
    End Function

End Class
