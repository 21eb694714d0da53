Imports System.Drawing.Printing
Imports Microsoft.Reporting.WinForms
''' <summary>
''' Prints or previews the attendance month rows of the employees selected on the absen screen.
''' Prepare reads each selected employee's rows through the service; the preview shows them in a
''' report viewer, the print sends them as text lines to the default printer.
''' </summary>
Public Class PrnMain_Training
    Friend FRMui As uiBase
    Friend DataRows As DataGridViewSelectedRowCollection
    Friend tbl_Print As DataTable

    ''' <summary>The service call and the DataSet table that hold one employee's rows.</summary>
    Protected Overridable Function FillEmployee(ByVal ws As wsHRMS.wsDalvoRio, ByVal ds As DataSet, ByVal employee_id As String) As DataTable
        ws.uiMstAbsen_OpenRowDetil(ds, employee_id)
        Return ds.Tables("tbl_MstAbsen")
    End Function

    Public Function Prepare(ByVal sender As Object, ByVal rows As DataGridViewSelectedRowCollection) As Boolean
        FRMui = sender
        DataRows = rows
        tbl_Print = New DataTable("tbl_Print")
        Dim ws As New wsHRMS.wsDalvoRio
        ws.Url = FRMui.ServiceUrl
        For i As Integer = 0 To rows.Count - 1
            Dim ds As New DataSet
            Dim dt As DataTable = FillEmployee(ws, ds, CStr(rows(i).Cells("employee_id").Value))
            If dt IsNot Nothing Then tbl_Print.Merge(dt, False, MissingSchemaAction.Add)
        Next
        Return True
    End Function

    Public Function PreviewDocuments() As Boolean
        Dim form1 As New Form
        Dim report_viewer As New ReportViewer
        report_viewer.LocalReport.DataSources.Add(New ReportDataSource(FRMui.Text, tbl_Print))
        report_viewer.RefreshReport()
        report_viewer.Dock = DockStyle.Fill
        form1.Controls.Add(report_viewer)
        form1.Width = 800
        form1.Height = 600
        form1.StartPosition = FormStartPosition.CenterScreen
        form1.ShowInTaskbar = False
        form1.ShowDialog(FRMui)
        Return True
    End Function

    Public Function PrintDocuments() As Boolean
        Dim doc As New PrintDocument
        Dim row As Integer = 0
        AddHandler doc.PrintPage, Sub(s As Object, e As PrintPageEventArgs)
                                      Dim y As Single = e.MarginBounds.Top
                                      Using f As New Font("Arial", 8)
                                          While row < tbl_Print.Rows.Count AndAlso y < e.MarginBounds.Bottom
                                              e.Graphics.DrawString(String.Join("  ", tbl_Print.Rows(row).ItemArray), f, Brushes.Black, e.MarginBounds.Left, y)
                                              y += f.GetHeight(e.Graphics)
                                              row += 1
                                          End While
                                      End Using
                                      e.HasMorePages = row < tbl_Print.Rows.Count
                                  End Sub
        doc.Print()
        Return True
    End Function
End Class

''' <summary>The same print for the incentive rows of the insentif screen.</summary>
Public Class PrnMain_insentif
    Inherits PrnMain_Training

    Protected Overrides Function FillEmployee(ByVal ws As wsHRMS.wsDalvoRio, ByVal ds As DataSet, ByVal employee_id As String) As DataTable
        ws.uiMstinsentif_OpenRowDetil(ds, employee_id)
        Return ds.Tables("tbl_Insentif")
    End Function
End Class
