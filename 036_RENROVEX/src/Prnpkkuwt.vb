' Prints or previews the records selected in a grid through RDLC local reports embedded in this
' assembly. Both event handlers take the welviren_id of each selected row and run the
' "pkkuwt_SelectPrint" query once per id. They merge every result into the shared
' tbl_Trnpkwtdetail table and then map each merged row to a clspkkuwt object, writing its dates as
' day, month-name and year text. The resulting ArrayList is the only data source the report gets.
' Print passes the LocalReport to clsDirectPrinting, while preview shows it in a modal
' ReportViewer window.
Imports Microsoft.Reporting.WinForms
Imports System
Imports RENROVEX.Datasource
Imports RENROVEX.clsUtil

Public Class Prnpkkuwt
    Inherits clsPrintForm

    Friend tbl_Trnpkwt As DataTable 'pkwt
    ''' <summary>
    ''' ProcessFromQuery clears this table and refills it on every print or preview, so it holds
    ''' only the rows for the current selection.
    ''' </summary>
    Friend tbl_Trnpkwtdetail As DataTable ' pkwt detail
    Sub New()

        tbl_Trnpkwt = clsDataset.CreateTblkkuwt()

        tbl_Trnpkwtdetail = clsDataset.CreateTblOvertimedetail()

    End Sub

    ''' <summary>
    ''' Builds an empty schema with no rows. ProcessFromQuery uses it as the buffer that each query
    ''' result is filled into before the merge.
    ''' </summary>
    Public Shared Function CreateTblpkkuwt() As DataTable
        Dim prv_table As New DataTable

        prv_table.Columns.Clear()
        prv_table.Columns.Add(New DataColumn("welviren_id", GetType(String)))
        prv_table.Columns.Add(New DataColumn("pkwt_id", GetType(String)))
        prv_table.Columns.Add(New DataColumn("employee_id", GetType(String)))
        prv_table.Columns.Add(New DataColumn("employee_personalid", GetType(String)))
        prv_table.Columns.Add(New DataColumn("employee_name", GetType(String)))
        prv_table.Columns.Add(New DataColumn("start_date", GetType(Date)))
        prv_table.Columns.Add(New DataColumn("end_date", GetType(Date)))
        prv_table.Columns.Add(New DataColumn("welviren_createby", GetType(String)))
        prv_table.Columns.Add(New DataColumn("welviren_createdate", GetType(Date)))
        prv_table.Columns.Add(New DataColumn("welviren_modifyby", GetType(String)))
        prv_table.Columns.Add(New DataColumn("welviren_modifydate", GetType(Date)))

        prv_table.Columns("welviren_id").DefaultValue = ""
        prv_table.Columns("pkwt_id").DefaultValue = ""
        prv_table.Columns("employee_id").DefaultValue = ""
        prv_table.Columns("employee_personalid").DefaultValue = ""
        prv_table.Columns("employee_name").DefaultValue = ""
        ' Now is evaluated once here, so any row added later without a date gets the time the
        ' table was built, not the time the row was added.
        prv_table.Columns("start_date").DefaultValue = Now
        prv_table.Columns("end_date").DefaultValue = Now
        prv_table.Columns("welviren_createby").DefaultValue = ""
        prv_table.Columns("welviren_createdate").DefaultValue = Now
        prv_table.Columns("welviren_modifyby").DefaultValue = ""
        prv_table.Columns("welviren_modifydate").DefaultValue = Now

        Return prv_table
    End Function

    Public Shared Function CreateTblPkwtdetailsp() As DataTable
        Dim prv_table As New DataTable

        prv_table.Columns.Clear()
        prv_table.Columns.Add(New DataColumn("pkwtdetail_line", GetType(String)))
        prv_table.Columns.Add(New DataColumn("employee_id", GetType(String)))
        prv_table.Columns.Add(New DataColumn("employee_name", GetType(String)))
        prv_table.Columns.Add(New DataColumn("position_name", GetType(String)))
        prv_table.Columns.Add(New DataColumn("department_name", GetType(String)))
        prv_table.Columns.Add(New DataColumn("employeesp_id", GetType(String)))
        prv_table.Columns.Add(New DataColumn("employeesp_name", GetType(String)))
        prv_table.Columns.Add(New DataColumn("sts_descr", GetType(String)))
        prv_table.Columns.Add(New DataColumn("stsdate_in", GetType(Date)))
        prv_table.Columns.Add(New DataColumn("stsdate_out", GetType(Date)))

        prv_table.Columns("pkwtdetail_line").DefaultValue = ""
        prv_table.Columns("employee_id").DefaultValue = ""
        ' DataColumnCollection falls back to a case-insensitive name match, so "employee_Name"
        ' still resolves to the "employee_name" column added above.
        prv_table.Columns("employee_Name").DefaultValue = ""
        prv_table.Columns("position_Name").DefaultValue = ""
        prv_table.Columns("department_Name").DefaultValue = ""
        prv_table.Columns("employeesp_id").DefaultValue = ""
        prv_table.Columns("employeesp_Name").DefaultValue = ""
        prv_table.Columns("sts_descr").DefaultValue = ""
        prv_table.Columns("stsdate_in").DefaultValue = Now
        prv_table.Columns("stsdate_out").DefaultValue = Now

        Return prv_table
    End Function
    Sub uiTrnpkwtdetail_Print(ByVal sender As System.Object) Handles Me.Print
        Dim dataSource As New ArrayList
        Dim ChangeBuff As New ArrayList
        Dim PrintHR As New clsDirectPrinting
        Dim asm As Reflection.Assembly
        Dim ids As New Collection
        Dim rpt As New LocalReport
        Dim reportds As New ReportDataSource
        Dim rptname As String = ""

        ' The report definition is a manifest resource of this assembly, so rptname must match the
        ' resource name exactly. GetManifestResourceStream returns Nothing for an unknown name.
        asm = Me.GetType.Assembly
        ids = ProcessSelectedData(DataRows)
        ChangeBuff = ProcessFromQuery(ids)
        If ChangeBuff Is Nothing Then Exit Sub

        rptname = "ZALTEBEX.rptpkwt.rdlc"
        ' A LocalReport binds data by name, so this name must equal the dataset name declared
        ' inside the .rdlc file.
        reportds.Name = "ZALTEBEX_Datasource_clsRptpkwtnewsp"
        reportds.Value = ChangeBuff

        rpt.LoadReportDefinition(asm.GetManifestResourceStream(rptname))
        rpt.EnableExternalImages = True
        rpt.EnableHyperlinks = True
        ' The print path passes an empty parameter array, while the preview path supplies two
        ' values read through getSetting.
        rpt.SetParameters(New ReportParameter() {})
        ' Clearing first leaves exactly one data source, the freshly built list.
        rpt.DataSources.Clear()
        rpt.DataSources.Add(reportds)

        PrintHR.GenerateReport(rpt)
    End Sub

    Sub uiTrnpkwtdetail_Preview(ByVal sender As System.Object) Handles Me.PrintPreview
        Dim frm As New Form
        Dim rptView As New Microsoft.Reporting.WinForms.ReportViewer
        Dim ChangeBuff As New ArrayList
        Dim asm As Reflection.Assembly
        Dim ids As New Collection
        Dim reportds As New ReportDataSource
        ' Each parameter name here is also the key passed to getSetting, so the report parameter
        ' and the stored setting share one name.
        Dim pkkuwt_by_name_left As New ReportParameter("PKKUWT_BY_NAME_LEFT", getSetting("PKKUWT_BY_NAME_LEFT"))
        Dim pkkuwt_position_left As New ReportParameter("PKKUWT_POSITION_LEFT", getSetting("PKKUWT_POSITION_LEFT"))
        Dim rptname As String = ""
        Dim dataSource As New ArrayList

        asm = Me.GetType.Assembly
        ids = ProcessSelectedData(DataRows)
        ChangeBuff = ProcessFromQuery(ids)
        If ChangeBuff Is Nothing Then Exit Sub

        rptname = "PKWTCONTRACT.rptpkwtnew.rdlc"
        reportds.Name = "PKWTCONTRACT_Datasource_clspkkuwt"
        reportds.Value = ChangeBuff

        rptView.LocalReport.LoadReportDefinition(asm.GetManifestResourceStream(rptname))
        rptView.LocalReport.EnableExternalImages = True
        rptView.LocalReport.EnableHyperlinks = True
        rptView.LocalReport.SetParameters(New ReportParameter() {pkkuwt_by_name_left, pkkuwt_position_left})
        rptView.LocalReport.DataSources.Clear()
        rptView.LocalReport.DataSources.Add(reportds)
        ' Renders the viewer with the definition, parameters and data set above. All three must be
        ' in place before this call.
        rptView.RefreshReport()

        frm.SuspendLayout()
        frm.Controls.Remove(rptView)
        frm.ResumeLayout()
        frm.Controls.Add(rptView)
        rptView.Dock = DockStyle.Fill
        frm.Width = 800
        frm.Height = 600
        frm.StartPosition = FormStartPosition.CenterScreen
        frm.ShowInTaskbar = False
        ' Opens the window as a modal dialog owned by FRMui, so execution stops here until the
        ' user closes it. The form is disposed right after, which also releases the viewer.
        frm.ShowDialog(FRMui)
        frm.Dispose()

    End Sub

    ''' <summary>
    ''' Returns the welviren_id of each selected row in selection order. Collection is 1-based, and an
    ''' empty selection gives an empty collection.
    ''' </summary>
    Function ProcessSelectedData(ByVal rows As DataGridViewSelectedRowCollection) As Collection
        Dim col As New Collection
        Dim prv_id As String
        Dim i As Integer

        ' The grid rows are indexed from 0, but the Collection built here is read from index 1 in
        ' ProcessFromQuery.
        For i = 0 To DataRows.Count - 1
            ' Reads the cell by column name, so the grid must expose a column named welviren_id.
            prv_id = CType(DataRows(i).Cells("welviren_id").Value, String)
            col.Add(prv_id)
        Next
        Return col
    End Function
    ''' <summary>
    ''' Any exception stops the loop, shows the message and returns Nothing, so no partial list
    ''' is printed.
    ''' </summary>
    Function ProcessFromQuery(ByVal ids As Collection) As ArrayList
        Dim pkwt_datasource As ArrayList = New ArrayList
        Dim prv_pkwt_datasource As clspkkuwt
        Dim i As Integer 'loop
        Dim test As Integer

        'pkwt
        Dim prv_table As DataTable = CreateTblpkkuwt()
        Dim prv_pkwtdetailsp As DataTable = CreateTblpkkuwt()


        Dim prv_dom As String = ""

        Try
            ' Clearing first stops rows from an earlier print or preview from showing up again in
            ' this run.
            tbl_Trnpkwtdetail.Clear()
            ' VB Collection indexes run from 1 to Count. With two selected ids this loop runs for
            ' i = 1 and i = 2.
            For i = 1 To ids.Count
                DataFill(prv_table, "pkkuwt_SelectPrint", CStr(ids.Item(i)), "")

                ' Merge appends the buffer's rows to the shared table. Under the default schema
                ' action it also adds any column the target lacks, such as pkwt_date, which is
                ' read below.
                tbl_Trnpkwtdetail.Merge(prv_table)
            Next
            'pkwt
            For i = 0 To tbl_Trnpkwtdetail.Rows.Count - 1
                prv_pkwt_datasource = New clspkkuwt
                With prv_pkwt_datasource
                    .employee_id = tbl_Trnpkwtdetail.Rows(i).Item("employee_id")
                    .pkwt_id = tbl_Trnpkwtdetail.Rows(i).Item("pkwt_id")
                    .employee_name = IsDbNull(tbl_Trnpkwtdetail.Rows(i).Item("employee_name"), "")
                    .welviren_id = IsDbNull(tbl_Trnpkwtdetail.Rows(i).Item("welviren_id"), "")
                    .start_date = IsDbNull(tbl_Trnpkwtdetail.Rows(i).Item("start_date"), Nothing)
                    .end_date = IsDbNull(tbl_Trnpkwtdetail.Rows(i).Item("end_date"), Nothing)
                    ' A Date given Nothing becomes Date.MinValue, and that case yields empty text.
                    ' For 5 March 2020 the result is "5  " & month2bulan(3) & "  2020", with two
                    ' spaces between the parts.
                    .tglkkuwt1 = If(.start_date = Date.MinValue, "", .start_date.Day & "  " & month2bulan(.start_date.Month) & "  " & .start_date.Year)
                    .end_date = IsDbNull(tbl_Trnpkwtdetail.Rows(i).Item("end_date"), Nothing)
                    .tglkkuwt2 = If(.end_date = Date.MinValue, "", .end_date.Day & "  " & month2bulan(.end_date.Month) & "  " & .end_date.Year)
                    .pkwt_date = IsDbNull(tbl_Trnpkwtdetail.Rows(i).Item("pkwt_date"), Nothing)
                    .tglpkwt = If(.pkwt_date = Date.MinValue, "", .pkwt_date.Day & "  " & month2bulan(.pkwt_date.Month) & "  " & .pkwt_date.Year)
                End With

                prv_dom = IsDbNull(tbl_Trnpkwtdetail.Rows(i).Item("employee_id"), "")

                pkwt_datasource.Add(prv_pkwt_datasource)

            Next
            test = 1
        Catch ex As Exception
            ' The caption identifies the failing report to the user. Both event handlers then exit
            ' on the Nothing result.
            MessageBox.Show(ex.Message, "Print pkwt ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return Nothing
        End Try
        ' The list follows the merged table's row order, so report rows appear in the order the
        ' ids were selected.
        Return pkwt_datasource
    End Function
End Class
