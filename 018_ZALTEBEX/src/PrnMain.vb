Imports Microsoft.Reporting.WinForms
Imports ZALTEBEX.Datasource
Imports ZALTEBEX.clsUtil

''' <summary>
''' Prints or previews the PKWT contracts of the rows selected in uiTrnpkwt's list: one report line
''' per contract line, loaded by pkwt_id from pkwt_SelectPrint.
''' </summary>
Public Class PrnMain
    Inherits clsPrintForm

    ''' <summary>
    ''' Builds the report off screen and passes it to clsDirectPrinting, so no viewer opens. The
    ''' definition comes from the embedded resource ZALTEBEX.rptpkwt.rdlc, and
    ''' GetManifestResourceStream returns Nothing if that name stops matching.
    ''' </summary>
    Sub uiTrnpkwt_Print(ByVal sender As System.Object) Handles Me.Print
        Dim rpt As New LocalReport
        Dim PrintHR As New clsDirectPrinting

        rpt.LoadReportDefinition(Me.GetType.Assembly.GetManifestResourceStream("ZALTEBEX.rptpkwt.rdlc"))
        ' The ReportDataSource name must equal the dataset name inside the .rdlc, or the report
        ' finds no data.
        rpt.DataSources.Clear()
        ' ProcessFromQuery runs anew on each print, so every selected contract is queried again.
        rpt.DataSources.Add(New ReportDataSource("ZALTEBEX_Datasource_clsRptpkwtnewsp", ProcessFromQuery()))
        PrintHR.GenerateReport(rpt)
    End Sub

    ''' <summary>
    ''' Shows the same report in a modal 800 by 600 window owned by FRMui, and the call does not
    ''' return until that window closes.
    ''' </summary>
    Sub uiTrnpkwt_Preview(ByVal sender As System.Object) Handles Me.PrintPreview
        Dim frm As New Form
        Dim rptView As New ReportViewer

        rptView.LocalReport.LoadReportDefinition(Me.GetType.Assembly.GetManifestResourceStream("ZALTEBEX.rptpkwt.rdlc"))
        rptView.LocalReport.DataSources.Clear()
        rptView.LocalReport.DataSources.Add(New ReportDataSource("ZALTEBEX_Datasource_clsRptpkwtnewsp", ProcessFromQuery()))
        ' The viewer renders only after RefreshReport, so the source must be bound first.
        rptView.RefreshReport()

        frm.Controls.Add(rptView)
        rptView.Dock = DockStyle.Fill
        frm.Width = 800
        frm.Height = 600
        frm.StartPosition = FormStartPosition.CenterScreen
        frm.ShowInTaskbar = False
        frm.ShowDialog(FRMui)
    End Sub

    ''' <summary>
    ''' The lines of each selected contract, as report rows with their dates also spelled out.
    ''' </summary>
    Function ProcessFromQuery() As ArrayList
        Dim rows As New ArrayList
        Dim row As clspkkuwt
        Dim tbl As DataTable

        Try
            ' With no rows in DataRows the loop is skipped and an empty list comes back.
            For i As Integer = 0 To DataRows.Count - 1
                tbl = New DataTable
                ' Single quotes in the id are doubled so it stays one literal: O'B becomes 'O''B'.
                DataFill(tbl, "pkwt_SelectPrint", "pkwt_id='" & Replace(CStr(DataRows(i).Cells("pkwt_id").Value), "'", "''") & "'", "")
                For Each r As DataRow In tbl.Rows
                    row = New clspkkuwt
                    With row
                        .pkwt_id = IsDbNull(r("pkwt_id"), "")
                        .employee_personalid = IsDbNull(r("employee_personalid"), "")
                        .employee_name = IsDbNull(r("employee_name"), "")
                        .start_date = IsDbNull(r("start_date"), Now)
                        .end_date = IsDbNull(r("end_date"), Now)
                        .pkwt_date = IsDbNull(r("pkwt_date"), Now)
                        ' Day 5 of month 3 gives 5, two spaces, month2bulan(3), two spaces, then
                        ' the year. The day gets no leading zero.
                        .tglkkuwt1 = .start_date.Day & "  " & month2bulan(.start_date.Month) & "  " & .start_date.Year
                        .tglkkuwt2 = .end_date.Day & "  " & month2bulan(.end_date.Month) & "  " & .end_date.Year
                        .tglpkwt = .pkwt_date.Day & "  " & month2bulan(.pkwt_date.Month) & "  " & .pkwt_date.Year
                    End With
                    rows.Add(row)
                Next
            Next
        Catch ex As Exception
            ' The message ends the loop, yet rows gathered before the error are still returned and
            ' printed.
            MessageBox.Show(ex.Message, "Print pkwt ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return rows
    End Function
End Class
