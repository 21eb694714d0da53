' Turns the grid rows selected in the inherited print form into a contract report, which is either
' sent straight to a printer or shown in a modal preview window. Both event handlers follow the
' same path. ProcessSelectedData takes the welviren_id2 key from each selected row.
' ProcessFromQuery runs the welviren2_SelectPrint query once per key, merges the results into the
' shared tbl_Trnpkwtdetail table and maps each row to a clsRptpkwtnewsp object. That list becomes
' the only data source of an embedded RDLC report; printing and preview load different report
' files. The three shared functions only build empty table schemas with default values.
Imports Microsoft.Reporting.WinForms
Imports System.Reflection
Imports System.Data.SqlClient
Imports RENROVEX.clsUtil


Public Class Prnnew
    Inherits clsPrintForm

    Friend tbl_Trnpkwt As DataTable = clsDataset.CreateTblkkuwt
    ''' <summary>
    ''' Holds the merged query results for all selected keys. ProcessFromQuery clears it at the
    ''' start, so its rows last only until the next print or preview.
    ''' </summary>
    Friend tbl_Trnpkwtdetail As DataTable = clsDataset.CreateTblOvertimedetail

    ''' <summary>
    ''' Builds the empty header table: text columns default to an empty string and date columns to a
    ''' timestamp.
    ''' </summary>
    Public Shared Function CreateTblPkwt() As DataTable
        Dim tmp As New DataTable
        tmp.Columns.Clear()
        'pkwt_id, pkwt_date, pkwt_desc, department_id, pkwt_createdate, pkwt_createby, pkwt_modifydate, pkwt_modifyby
        tmp.Columns.Add(New DataColumn("pkwt_id", GetType(String)))
        tmp.Columns.Add(New DataColumn("pkwt_date", GetType(DateTime)))
        tmp.Columns.Add(New DataColumn("pkwt_desc", GetType(String)))
        tmp.Columns.Add(New DataColumn("department_id", GetType(String)))
        tmp.Columns.Add(New DataColumn("pkwt_createdate", GetType(DateTime)))
        tmp.Columns.Add(New DataColumn("pkwt_createby", GetType(String)))
        tmp.Columns.Add(New DataColumn("pkwt_modifydate", GetType(DateTime)))
        tmp.Columns.Add(New DataColumn("pkwt_modifyby", GetType(String)))

        tmp.Columns("pkwt_id").DefaultValue = ""
        ' Now is read once, when the table is built, so every row added later without a value gets
        ' that same creation time, not its own insert time.
        tmp.Columns("pkwt_date").DefaultValue = Now
        tmp.Columns("pkwt_desc").DefaultValue = ""
        tmp.Columns("department_id").DefaultValue = ""
        tmp.Columns("pkwt_createdate").DefaultValue = Now
        tmp.Columns("pkwt_createby").DefaultValue = ""
        tmp.Columns("pkwt_modifydate").DefaultValue = Now
        tmp.Columns("pkwt_modifyby").DefaultValue = ""

        Return tmp
    End Function

    ''' <summary>
    ''' Working table that ProcessFromQuery fills once per key; datecreate is held as text, while
    ''' the other date columns are DateTime.
    ''' </summary>
    Public Shared Function CreateTblPkwtdetail() As Data.DataTable
        Dim tmp As New DataTable
        tmp.Columns.Clear()
        tmp.Columns.Add(New DataColumn("welviren_id2", GetType(String)))
        tmp.Columns.Add(New DataColumn("datecreate", GetType(String)))
        tmp.Columns.Add(New DataColumn("welviren_id", GetType(String)))
        tmp.Columns.Add(New DataColumn("date_in", GetType(DateTime)))
        tmp.Columns.Add(New DataColumn("date_out", GetType(DateTime)))
        tmp.Columns.Add(New DataColumn("welviren_createby", GetType(String)))
        tmp.Columns.Add(New DataColumn("welviren_createdate", GetType(DateTime)))
        tmp.Columns.Add(New DataColumn("welviren_modifyby", GetType(String)))
        tmp.Columns.Add(New DataColumn("welviren_modifydate", GetType(DateTime)))
        tmp.Columns("welviren_id2").DefaultValue = ""
        tmp.Columns("datecreate").DefaultValue = ""
        tmp.Columns("welviren_id").DefaultValue = ""
        tmp.Columns("date_in").DefaultValue = Now
        tmp.Columns("date_out").DefaultValue = Now
        tmp.Columns("welviren_createby").DefaultValue = ""
        tmp.Columns("welviren_createdate").DefaultValue = Now
        tmp.Columns("welviren_modifyby").DefaultValue = ""
        tmp.Columns("welviren_modifydate").DefaultValue = Now
        Return tmp
    End Function
    ''' <summary>
    ''' Ten-column schema in which every text column defaults to an empty string and both status
    ''' dates default to the table's creation time.
    ''' </summary>
    Public Shared Function CreateTblPkwtdetailsp() As Data.DataTable
        Dim tmp As New DataTable
        tmp.Columns.Clear()
        tmp.Columns.Add(New DataColumn("pkwtdetail_line", GetType(String)))
        tmp.Columns.Add(New DataColumn("employee_id", GetType(String)))
        tmp.Columns.Add(New DataColumn("employee_name", GetType(String)))
        tmp.Columns.Add(New DataColumn("position_name", GetType(String)))
        tmp.Columns.Add(New DataColumn("department_name", GetType(String)))
        tmp.Columns.Add(New DataColumn("employeesp_id", GetType(String)))
        tmp.Columns.Add(New DataColumn("employeesp_name", GetType(String)))
        tmp.Columns.Add(New DataColumn("sts_descr", GetType(String)))
        tmp.Columns.Add(New DataColumn("stsdate_in", GetType(DateTime)))
        tmp.Columns.Add(New DataColumn("stsdate_out", GetType(DateTime)))

        tmp.Columns("pkwtdetail_line").DefaultValue = ""
        tmp.Columns("employee_id").DefaultValue = ""
        ' Column lookup by name falls back to a case-insensitive match, so "employee_Name"
        ' resolves to the employee_name column added above.
        tmp.Columns("employee_Name").DefaultValue = ""
        tmp.Columns("position_Name").DefaultValue = ""
        tmp.Columns("department_Name").DefaultValue = ""
        tmp.Columns("employeesp_id").DefaultValue = ""
        tmp.Columns("employeesp_Name").DefaultValue = ""
        tmp.Columns("sts_descr").DefaultValue = ""
        tmp.Columns("stsdate_in").DefaultValue = Now
        tmp.Columns("stsdate_out").DefaultValue = Now
        Return tmp
    End Function
    ''' <summary>
    ''' Direct-print handler: it builds the data list, loads the rptpkwt definition into a
    ''' LocalReport with no viewer, and hands it to clsDirectPrinting.
    ''' </summary>
    Sub uiTrnpkwtdetail_Print(ByVal sender As Object) Handles Me.Print
        Dim report As New LocalReport
        Dim datasources As New ReportDataSource
        Dim assembly As Assembly = Me.GetType().Assembly
        Dim reportpath As String = ""
        Dim printer As New clsDirectPrinting
        'membuat sample data source
        Dim PrintCollection As New Collection
        Dim arrDatasource As New ArrayList
        Dim arrDatasource1 As New ArrayList
        ' memproses data yang diselect
        PrintCollection = ProcessSelectedData(DataRows)
        ' eksekusi query ke database berdasarkan parameter
        arrDatasource = ProcessFromQuery(PrintCollection)
        ' ProcessFromQuery returns Nothing only after it has shown its own error box, so the
        ' handler stops without printing.
        If arrDatasource Is Nothing Then Exit Sub

        ' Manifest resource names include the root namespace. If the name does not match,
        ' GetManifestResourceStream returns Nothing and loading the definition fails.
        reportpath = "ZALTEBEX.rptpkwt.rdlc"
        ' This name must equal the dataset name inside the RDLC; the preview uses the same name
        ' with a different report file.
        datasources.Name = "ZALTEBEX_Datasource_clsRptpkwtnewsp"
        datasources.Value = arrDatasource

        report.LoadReportDefinition(assembly.GetManifestResourceStream(reportpath))
        report.EnableExternalImages = True
        report.EnableHyperlinks = True
        Dim paramCol As New ReportParameterCollection
        ' An empty collection is passed, so the report gets no parameter values and any parameters
        ' it declares keep their defaults.
        report.SetParameters(paramCol)
        report.DataSources.Clear()
        report.DataSources.Add(datasources)
        printer.GenerateReport(report)
    End Sub

    ''' <summary>
    ''' Preview handler: it fills a ReportViewer with the rptpkwtnew definition and shows it in a
    ''' new 800×600 dialog centered on screen.
    ''' </summary>
    Sub uiTrnpkwtdetail_Preview(ByVal sender As Object) Handles Me.PrintPreview
        Dim report As New LocalReport
        Dim datasources As New ReportDataSource
        Dim assembly As Assembly = Me.GetType().Assembly
        Dim reportpath As String = ""
        Dim form As New Form
        Dim frm As ReportViewer = New ReportViewer
        'membuat sample data source
        Dim PrintCollection As New Collection
        Dim arrDatasource As New ArrayList
        Dim arrDatasource1 As New ArrayList
        ' memproses data yang diselect
        PrintCollection = ProcessSelectedData(DataRows)
        ' eksekusi query ke database berdasarkan parameter
        arrDatasource = ProcessFromQuery(PrintCollection)
        If arrDatasource Is Nothing Then Exit Sub
        reportpath = "ZALTEBEX.rptpkwtnew.rdlc"
        datasources.Name = "ZALTEBEX_Datasource_clsRptpkwtnewsp"
        datasources.Value = arrDatasource
        frm.LocalReport.LoadReportDefinition(assembly.GetManifestResourceStream(reportpath))

        frm.LocalReport.EnableExternalImages = True
        frm.LocalReport.EnableHyperlinks = True

        frm.LocalReport.DataSources.Clear()
        frm.LocalReport.DataSources.Add(datasources)

        ' The report is refreshed before the viewer is placed on the form, so it is already
        ' rendering when the dialog opens.
        frm.RefreshReport()
        form.SuspendLayout()
        form.Controls.Remove(frm) ' pengaman kalo dua kali tampil.
        form.ResumeLayout()
        form.Controls.Add(frm)
        frm.Dock = DockStyle.Fill
        form.Width = 800
        form.Height = 600
        form.StartPosition = FormStartPosition.CenterScreen
        form.ShowInTaskbar = False
        ' ShowDialog blocks until the window closes, with FRMui as its owner. A form shown this
        ' way is not disposed on close, hence the explicit Dispose.
        form.ShowDialog(FRMui)
        form.Dispose()
    End Sub


    ''' <summary>
    ''' Collects the welviren_id2 cell of each row in the inherited DataRows selection into a
    ''' 1-based VB Collection, in that collection's order.
    ''' </summary>
    Public Function ProcessSelectedData(ByVal rows As DataGridViewSelectedRowCollection) As Collection
        Dim i As Integer
        Dim result As New Collection
        Dim id As String

        For i = 0 To DataRows.Count - 1
            id = CType(DataRows(i).Cells("welviren_id2").Value, String)
            result.Add(id)
        Next
        Return result
    End Function

    ''' <summary>
    ''' Builds one clsRptpkwtnewsp per detail row for the report. Any failure shows a message box
    ''' instead of throwing and returns Nothing, so no partial list is printed.
    ''' </summary>
    Public Function ProcessFromQuery(ByVal ids As Collection) As ArrayList
        Dim datasets As New ArrayList
        Dim tblTmp As DataTable = CreateTblPkwtdetail()
        Dim temp As DataTable = CreateTblPkwtdetail()
        Dim idx As Integer
        Dim urut As Integer
        Dim temp_id As String = ""
        Dim i As Integer
        Try
            tbl_Trnpkwtdetail.Clear()
            ' A VB Collection is 1-based, hence 1 To Count. The same tblTmp is refilled for each
            ' key and merged in. Columns read below, such as employee_id and tglkkuwt2, are not in
            ' the CreateTblPkwtdetail schema, and Merge by default adds any columns the target
            ' lacks.
            For idx = 1 To ids.Count
                Call DataFill(tblTmp, "welviren2_SelectPrint", ids(idx), "")
                tbl_Trnpkwtdetail.Merge(tblTmp)
            Next
            For idx = 0 To tbl_Trnpkwtdetail.Rows.Count - 1
                Dim it As New Datasource.clsRptpkwtnewsp
                ' temp_id holds the previous row's employee_id and urut starts at 0. A row keeps
                ' the previous urut when its employee matches, and otherwise gets 2. For employees
                ' A, A, B this gives 2, 2, 2. Leading rows with an empty or null employee_id match
                ' the initial "" and stay 0.
                If temp_id = clsUtil.IsDbNull(tbl_Trnpkwtdetail.Rows(idx)("employee_id"), "") Then
                    urut = urut

                Else
                    urut = 2
                End If
                With it
                    .urut = urut
                    ' Unlike the other columns, this cast has no IsDbNull guard, so a null
                    ' employee_id raises here and is reported by the Catch.
                    .employee_id = CType(tbl_Trnpkwtdetail.Rows(idx)("employee_id"), String)
                    .employee_Name = CType(clsUtil.IsDbNull(tbl_Trnpkwtdetail.Rows(idx)("employee_name"), ""), String)
                    .welviren_id2 = CType(clsUtil.IsDbNull(tbl_Trnpkwtdetail.Rows(idx)("welviren_id2"), ""), String)
                    .welviren_id = CType(clsUtil.IsDbNull(tbl_Trnpkwtdetail.Rows(idx)("welviren_id"), ""), String)
                    ' A NULL column comes back as Nothing, which casts to the default Date, and its
                    ' text is left empty.
                    .tglkkuwt2 = CType(clsUtil.IsDbNull(tbl_Trnpkwtdetail.Rows(idx)("tglkkuwt2"), Nothing), Date)
                    ' Renders the date as day, two spaces, the month text from month2bulan, two
                    ' spaces, then the year. For 5 March 2024 that is "5  " & month2bulan(3) & "
                    ' 2024".
                    .tglkkuwt21 = If(.tglkkuwt2 = Date.MinValue, "", .tglkkuwt2.Day & "  " & clsUtil.month2bulan(.tglkkuwt2.Month) & "  " & .tglkkuwt2.Year)
                    .tglkontrak1 = CType(clsUtil.IsDbNull(tbl_Trnpkwtdetail.Rows(idx)("tglkontrak1"), Nothing), Date)
                    .tglktrk1 = If(.tglkontrak1 = Date.MinValue, "", .tglkontrak1.Day & "  " & clsUtil.month2bulan(.tglkontrak1.Month) & "  " & .tglkontrak1.Year)
                    .startdate = CType(clsUtil.IsDbNull(tbl_Trnpkwtdetail.Rows(idx)("startdate"), Nothing), Date)
                    .startdate1 = If(.startdate = Date.MinValue, "", .startdate.Day & "  " & clsUtil.month2bulan(.startdate.Month) & "  " & .startdate.Year)
                    .enddate = CType(clsUtil.IsDbNull(tbl_Trnpkwtdetail.Rows(idx)("enddate"), Nothing), Date)
                    .enddate1 = If(.enddate = Date.MinValue, "", .enddate.Day & "  " & clsUtil.month2bulan(.enddate.Month) & "  " & .enddate.Year)

                End With
                ' Remembered after the row is built, so the comparison above always looks at the
                ' row just before.
                temp_id = CType(clsUtil.IsDbNull(tbl_Trnpkwtdetail.Rows(idx)("employee_id"), ""), String)
                datasets.Add(it)
            Next

            i = 1

        Catch ex As Exception
            ' Any failure, whether in the query, a cast or formatting, ends here. The message is
            ' shown and Nothing is returned, so the callers print or preview nothing.
            MessageBox.Show(ex.Message, "Print pkwt ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return Nothing

        End Try
        Return datasets

    End Function

End Class
